' Fills the balance-sheet grids of frmITR6_19 from an XML document. ImportPARTA_IndBS finds one
' root element, walks its EquityAndLiablities and Assets branches by element name, and writes each
' recognised figure into a fixed row of column 6 on sprBSLiability_Sheet1 or sprBSAsset_Sheet1.
' Itemised "other" entries are not written as single cells; each one is appended as a new row of
' sprIASDetails_Sheet1, carrying the Tag of the main-sheet row that holds their total. One row
' counter, RNum, is shared by every branch, so detail rows stack in document order. Only after
' both branches are read are sprBSAsset_Change and sprBSLiability_Change invoked, so they run
' against the imported figures.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the element named strVar &amp; RootNodeName and copies its balance-sheet figures into
    ''' the grids. strVar is used in two places. It is the prefix in the XPath query, resolved
    ''' through nsmgr. It is also removed from every child name before the Select Case match, so the
    ''' case labels are written without it. For example, with strVar "x:" a child named "x:Assets"
    ''' is matched as "Assets". Replace removes the text wherever it occurs in a name, not only at
    ''' the start. XmlDoc and nsmgr are passed ByRef, but neither is reassigned here.
    ''' </summary>
    Private Sub ImportPARTA_IndBS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Each failing statement is skipped and execution continues with the next one, and the
        ' method relies on this throughout. ChildNodes(i) past the end of a node list yields
        ' Nothing, and reading InnerText from Nothing raises an error. The assignment that needed
        ' that value is then simply not made, so that cell keeps whatever it held before the
        ' import. No error reaches the caller. A partly malformed document imports whatever parts
        ' can be read.
        On Error Resume Next
        ' Counter for the fourth-level loops in the liability branch and the second-level loops in
        ' the asset branch.
        Dim j As Integer
        ' Counter for the loop over the root's direct children.
        Dim k As Integer
        ' Counters reused at different depths in the two branches. m first holds the root's last
        ' child index and is later reused as an inner loop counter. This does not disturb the root
        ' loop, because a VB For loop evaluates its upper bound once, when the loop starts.
        Dim g As Integer, h As Integer, m As Integer, n As Integer
        ' Node variables for successive levels of the tree: LoopNode is a child of the root,
        ' subloopnode its child, then GroupNode, SectionNode and ItemNode further down. The depth
        ' these names stand for differs by branch. Under Equity, ItemNode sits four levels below
        ' the root, while under Liabilities it sits five levels below.
        Dim RootSubnNode, LoopNode, subloopnode, GroupNode, SectionNode, ItemNode As XmlNode
        ' Every main-sheet figure goes into column 6 of its row. The column is fixed here rather
        ' than passed in, so importing into another column means changing this value. Detail rows,
        ' by contrast, read their Tag from column 5 of the matching row.
        Dim CurYear As Integer = 6
        ' Finds the first element anywhere in the document whose qualified name is strVar followed
        ' by RootNodeName. The // axis means it need not be a direct child of the document
        ' element. If the query itself raises an error, the handler skips the assignment and
        ' RootSubnNode stays Nothing.
        RootSubnNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no root element nothing is imported. The method leaves without touching any grid,
        ' and the two Change handlers at the end are not called either.
        If RootSubnNode Is Nothing Then Exit Sub
        ' Detail rows are appended from this index, which is the count sprIASDetails_Sheet1
        ' reports as non-empty, so entries already in the sheet are not overwritten. RNum is read
        ' once and every detail case advances it, so all sections share one running position.
        ' Example: the sheet reports 4 non-empty rows, and the document holds two OtherResrvDtls
        ' entries followed by one OthersProvisions entry. These land in rows 4, 5 and 6, in
        ' document order.
        Dim RNum As Integer = sprIASDetails_Sheet1.NonEmptyRowCount
        ' A root element with no children imports nothing. Unlike the missing-root case, execution
        ' still reaches the Change handler calls at the end.
        If RootSubnNode.HasChildNodes = True Then
            ' Upper bound for the root loop; a root with three children gives m = 2 and three
            ' passes. m is reused as an inner counter further down. That is harmless, because this
            ' bound was captured when the For loop started.
            m = RootSubnNode.ChildNodes.Count - 1
            For k = 0 To m
                ' ChildNodes returns every node type, so text or comment nodes between elements
                ' are visited too. Their names, such as "#text", match no case label and fall
                ' through without effect.
                LoopNode = RootSubnNode.ChildNodes(k)
                ' Evaluated as (LoopNode Is Nothing) = False, so only nodes that exist are
                ' dispatched.
                If LoopNode Is Nothing = False Then
                    ' Top-level dispatch. Only EquityAndLiablities and Assets are recognised, and
                    ' any other child of the root is ignored. Matching uses the name after strVar
                    ' has been removed. The labels here and below must match the element names
                    ' character for character as they are written, including EquityAndLiablities,
                    ' Provosions and OtherCuurLiabilities.
                    Select Case LoopNode.Name.Replace(strVar, "")
                        ' Liability side. Its expected children are Equity and Liabilities, and
                        ' every figure found under it goes to sprBSLiability_Sheet1, in rows 2 to
                        ' 84 of column 6.
                        Case "EquityAndLiablities"
                            'BS LIABILITY
                            If LoopNode.HasChildNodes Then
                                ' Several Equity or Liabilities children are processed in turn.
                                ' Where two of them write the same cell, the later one wins, while
                                ' detail entries from both are appended.
                                For g = 0 To LoopNode.ChildNodes.Count - 1
                                    subloopnode = LoopNode.ChildNodes(g)
                                    Select Case subloopnode.Name.Replace(strVar, "")
                                        ' Equity holds EquityShareCapital, read by position, and
                                        ' OtherEquityReserv, read by name. Other child names are
                                        ' ignored.
                                        Case "Equity"
                                            If subloopnode.HasChildNodes Then
                                                For h = 0 To subloopnode.ChildNodes.Count - 1
                                                    Select Case subloopnode.ChildNodes(h).Name.Replace(strVar, "")
                                                        ' EquityShareCapital is read by position, not by
                                                        ' name: its first four child nodes go to rows 2 to 5
                                                        ' in that order. With only three children,
                                                        ' ChildNodes(3) is Nothing and the error on
                                                        ' InnerText is skipped, so row 5 keeps its earlier
                                                        ' value. Because positions count every child node,
                                                        ' an XML comment among them would shift the figures
                                                        ' down one row.
                                                        Case "EquityShareCapital"
                                                            ' Val reads digits until it meets a character it
                                                            ' cannot use, and it ignores spaces. So "1,500"
                                                            ' yields 1, " 15 00" yields 1500, and text with no
                                                            ' leading number yields 0. CDbl then makes the
                                                            ' result the Double stored in the cell.
                                                            sprBSLiability_Sheet1.Cells(2, CurYear).Value = CDbl(Val(subloopnode.ChildNodes(h).ChildNodes(0).InnerText))
                                                            ' Val always treats a period as the decimal point,
                                                            ' whatever the regional settings, so "12.50" is read
                                                            ' as 12.5 on any machine.
                                                            sprBSLiability_Sheet1.Cells(3, CurYear).Value = CDbl(Val(subloopnode.ChildNodes(h).ChildNodes(1).InnerText))
                                                            sprBSLiability_Sheet1.Cells(4, CurYear).Value = CDbl(Val(subloopnode.ChildNodes(h).ChildNodes(2).InnerText))
                                                            sprBSLiability_Sheet1.Cells(5, CurYear).Value = CDbl(Val(subloopnode.ChildNodes(h).ChildNodes(3).InnerText))
                                                        ' Unlike EquityShareCapital, these children are
                                                        ' matched by name, so their order in the XML does
                                                        ' not matter and unknown names are skipped. Figures
                                                        ' go to rows 8 to 15. OthersTotal fills row 11,
                                                        ' which is also the row whose column-5 Tag is copied
                                                        ' onto each OtherResrvDtls detail row.
                                                        Case "OtherEquityReserv"
                                                            If subloopnode.ChildNodes(h).HasChildNodes Then
                                                                ' m, which held the root loop's bound, is reused
                                                                ' here as the counter; the root loop is unaffected.
                                                                For m = 0 To subloopnode.ChildNodes(h).ChildNodes.Count - 1
                                                                    ItemNode = subloopnode.ChildNodes(h).ChildNodes(m)
                                                                    Select Case ItemNode.Name.Replace(strVar, "")
                                                                        ' Each named reserve maps to one fixed row. If an
                                                                        ' element name occurs twice, the second occurrence
                                                                        ' overwrites the first.
                                                                        Case "CapRedempResr"
                                                                            sprBSLiability_Sheet1.Cells(8, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                        Case "DebunRedResr"
                                                                            sprBSLiability_Sheet1.Cells(9, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                        Case "ShareOptOSAmount"
                                                                            sprBSLiability_Sheet1.Cells(10, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                        ' Each OtherResrvDtls element becomes one new row of
                                                                        ' sprIASDetails_Sheet1 rather than a cell value, so
                                                                        ' any number of them can be imported. Each one is
                                                                        ' expected to hold a description as its first child
                                                                        ' and an amount as its second.
                                                                        Case "OtherResrvDtls"
                                                                            ' Keeps at least one spare row below the row about
                                                                            ' to be written. The sheet grows by one when RNum
                                                                            ' has reached the last row index. With RowCount 10
                                                                            ' and RNum 9, 9 >= 9, so RowCount becomes 11, row 9
                                                                            ' is filled and row 10 stays empty. With RNum 7
                                                                            ' nothing changes. The check runs before every
                                                                            ' detail write, so a long list grows the sheet one
                                                                            ' row at a time.
                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                            End If
                                                                            ' Column 0 takes the description text exactly as
                                                                            ' written. If the first child is missing, the error
                                                                            ' is skipped and column 0 is left as it was.
                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = ItemNode.ChildNodes(0).InnerText
                                                                            ' Column 1 takes the amount parsed by Val, so a
                                                                            ' non-numeric amount becomes 0 and a missing second
                                                                            ' child leaves the column unwritten. The Double is
                                                                            ' assigned to Text through an implicit conversion,
                                                                            ' which compiles only because Option Strict is Off.
                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(ItemNode.ChildNodes(1).InnerText)
                                                                            ' Column 2 receives the Tag of column 5 of liability
                                                                            ' row 11, the same row that OthersTotal fills, which
                                                                            ' ties each detail row to its total. Tag is an
                                                                            ' Object, converted to the cell text implicitly.
                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSLiability_Sheet1.Cells(11, 5).Tag
                                                                            ' Every detail row written by this method carries
                                                                            ' the literal "IASBS" in column 3, the same marker
                                                                            ' in all of its detail cases.
                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                            ' Advanced even if one of the writes above failed
                                                                            ' and was skipped, so a malformed entry still takes
                                                                            ' up a row in the detail sheet.
                                                                            RNum = RNum + 1
                                                                        ' OthersTotal occurs in several sections. Only the
                                                                        ' enclosing element decides its row, which here is
                                                                        ' 11.
                                                                        Case "OthersTotal"
                                                                            sprBSLiability_Sheet1.Cells(11, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                        Case "TotalOtherResrv"
                                                                            ' Totals are copied from the document as given.
                                                                            ' Nothing here adds up the items or checks them
                                                                            ' against the stated totals.
                                                                            sprBSLiability_Sheet1.Cells(12, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                        Case "RetainedEarngs"
                                                                            sprBSLiability_Sheet1.Cells(13, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                        Case "TotResrNRetEar"
                                                                            sprBSLiability_Sheet1.Cells(14, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                        Case "TotalEquity"
                                                                            ' TotalEquity is the last Equity figure, row 15.
                                                                            ' Rows 16 to 20 are not written by this method.
                                                                            sprBSLiability_Sheet1.Cells(15, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                    End Select
                                                                Next
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                        ' Liabilities holds NonCurrLiabilities and
                                        ' CurrentLiabilities. Each is walked child by child and
                                        ' matched by section name before its items are read.
                                        Case "Liabilities"
                                            If subloopnode.HasChildNodes Then
                                                For m = 0 To subloopnode.ChildNodes.Count - 1
                                                    GroupNode = subloopnode.ChildNodes(m)
                                                    Select Case GroupNode.Name.Replace(strVar, "")
                                                        ' Non-current liabilities fill rows 21 to 49. Some
                                                        ' sections contain items, and some are single
                                                        ' figures read straight from the section element.
                                                        Case "NonCurrLiabilities"
                                                            If GroupNode.HasChildNodes Then
                                                                For h = 0 To GroupNode.ChildNodes.Count - 1
                                                                    SectionNode = GroupNode.ChildNodes(h)
                                                                    Select Case SectionNode.Name.Replace(strVar, "")
                                                                        ' FinancialLiabilities mixes positional groups
                                                                        ' (BondsDebentures, TermLoans) with items matched by
                                                                        ' name.
                                                                        Case "FinancialLiabilities"
                                                                            If SectionNode.HasChildNodes Then
                                                                                For j = 0 To SectionNode.ChildNodes.Count - 1
                                                                                    ItemNode = SectionNode.ChildNodes(j)
                                                                                    Select Case ItemNode.Name.Replace(strVar, "")
                                                                                        ' BondsDebentures is positional: its first three
                                                                                        ' children go to rows 21, 22 and 23.
                                                                                        Case "BondsDebentures"
                                                                                            sprBSLiability_Sheet1.Cells(21, CurYear).Value = CDbl(Val(ItemNode.ChildNodes(0).InnerText))
                                                                                            sprBSLiability_Sheet1.Cells(22, CurYear).Value = CDbl(Val(ItemNode.ChildNodes(1).InnerText))
                                                                                            sprBSLiability_Sheet1.Cells(23, CurYear).Value = CDbl(Val(ItemNode.ChildNodes(2).InnerText))
                                                                                        ' TermLoans spans two levels. Its first child goes
                                                                                        ' to row 25, the three children of its second child
                                                                                        ' go to rows 27, 28 and 29, and its third child goes
                                                                                        ' to row 30; row 26 is not written. All of these
                                                                                        ' reads are positional, so the XML must keep this
                                                                                        ' order.
                                                                                        Case "TermLoans"
                                                                                            sprBSLiability_Sheet1.Cells(25, CurYear).Value = CDbl(Val(ItemNode.ChildNodes(0).InnerText))
                                                                                            sprBSLiability_Sheet1.Cells(27, CurYear).Value = CDbl(Val(ItemNode.ChildNodes(1).ChildNodes(0).InnerText))
                                                                                            sprBSLiability_Sheet1.Cells(28, CurYear).Value = CDbl(Val(ItemNode.ChildNodes(1).ChildNodes(1).InnerText))
                                                                                            sprBSLiability_Sheet1.Cells(29, CurYear).Value = CDbl(Val(ItemNode.ChildNodes(1).ChildNodes(2).InnerText))
                                                                                            sprBSLiability_Sheet1.Cells(30, CurYear).Value = CDbl(Val(ItemNode.ChildNodes(2).InnerText))
                                                                                        ' For these single-value items, InnerText is the
                                                                                        ' element's whole text content. If such an element
                                                                                        ' had child elements, their texts would be joined
                                                                                        ' before Val reads them; children holding 12 and 34
                                                                                        ' would give "1234", read as 1234.
                                                                                        Case "DeferredPymtLiabilities"
                                                                                            sprBSLiability_Sheet1.Cells(31, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        ' Deposits also occurs under the current-liability
                                                                                        ' borrowings, where it goes to row 58. Here, under
                                                                                        ' the non-current financial liabilities, it goes to
                                                                                        ' row 32.
                                                                                        Case "Deposits"
                                                                                            sprBSLiability_Sheet1.Cells(32, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "LoansReltdParties"
                                                                                            sprBSLiability_Sheet1.Cells(33, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "LongTermMaturities"
                                                                                            sprBSLiability_Sheet1.Cells(34, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "LiabilityComp"
                                                                                            sprBSLiability_Sheet1.Cells(35, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "OtherLoans"
                                                                                            sprBSLiability_Sheet1.Cells(36, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "TotalLTBorrowings"
                                                                                            sprBSLiability_Sheet1.Cells(37, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        ' TradePayables here fills row 38. The element of
                                                                                        ' the same name under FinancialLiabBorrowings fills
                                                                                        ' row 61.
                                                                                        Case "TradePayables"
                                                                                            sprBSLiability_Sheet1.Cells(38, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "OtherFinancialLiab"
                                                                                            sprBSLiability_Sheet1.Cells(39, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' Non-current provisions fill rows 41 to 43. The
                                                                        ' current side has its own section, Provosions, with
                                                                        ' the same OthersProvisions item. Because each
                                                                        ' Select Case sits inside its parent's case, the two
                                                                        ' never mix: entries here take their Tag from row
                                                                        ' 42, those there from row 80.
                                                                        Case "Provisions"
                                                                            If SectionNode.HasChildNodes Then
                                                                                For j = 0 To SectionNode.ChildNodes.Count - 1
                                                                                    ItemNode = SectionNode.ChildNodes(j)
                                                                                    Select Case ItemNode.Name.Replace(strVar, "")
                                                                                        Case "ProvEmpBenefits"
                                                                                            sprBSLiability_Sheet1.Cells(41, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "OthersProvisions"
                                                                                            ' Same growth rule as for the other detail entries:
                                                                                            ' the sheet is extended only when RNum has reached
                                                                                            ' its last row index.
                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = ItemNode.ChildNodes(0).InnerText
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(ItemNode.ChildNodes(1).InnerText)
                                                                                            ' The Tag comes from liability row 42, the row that
                                                                                            ' the OthersTotal in this section fills.
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSLiability_Sheet1.Cells(42, 5).Tag
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                            RNum = RNum + 1
                                                                                        Case "OthersTotal"
                                                                                            sprBSLiability_Sheet1.Cells(42, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "TotalProvisions"
                                                                                            sprBSLiability_Sheet1.Cells(43, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' A single figure read from the section element
                                                                        ' itself. GroupNode.ChildNodes(h) is the same node
                                                                        ' as SectionNode.
                                                                        Case "DefrdTaxCurrLiabilites"
                                                                            sprBSLiability_Sheet1.Cells(44, CurYear).Value = CDbl(Val(GroupNode.ChildNodes(h).InnerText))

                                                                        ' Other non-current liabilities fill rows 46 to 48.
                                                                        ' Advances has its own row, and OthersNonCurrLiab
                                                                        ' entries become detail rows tagged from row 47.
                                                                        Case "OtherNonCurLiabilites"
                                                                            If SectionNode.HasChildNodes Then
                                                                                For j = 0 To SectionNode.ChildNodes.Count - 1
                                                                                    ItemNode = SectionNode.ChildNodes(j)
                                                                                    Select Case ItemNode.Name.Replace(strVar, "")
                                                                                        Case "Advances"
                                                                                            sprBSLiability_Sheet1.Cells(46, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "OthersNonCurrLiab"
                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = ItemNode.ChildNodes(0).InnerText
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(ItemNode.ChildNodes(1).InnerText)
                                                                                            ' The Tag comes from liability row 47, matching the
                                                                                            ' OthersTotal of this section.
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSLiability_Sheet1.Cells(47, 5).Tag
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                            RNum = RNum + 1
                                                                                        Case "OthersTotal"
                                                                                            sprBSLiability_Sheet1.Cells(47, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "TotalOthNonCurrLiab"
                                                                                            sprBSLiability_Sheet1.Cells(48, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' The non-current total is a sibling of the
                                                                        ' sections, read as stated into row 49 rather than
                                                                        ' computed from them.
                                                                        Case "TotalNonCurrLiab"
                                                                            sprBSLiability_Sheet1.Cells(49, CurYear).Value = CDbl(Val(GroupNode.ChildNodes(h).InnerText))

                                                                    End Select
                                                                Next
                                                            End If
                                                        ' Current liabilities fill rows 54 to 84.
                                                        ' TotalEquityLiab is also expected among these
                                                        ' children.
                                                        Case "CurrentLiabilities"
                                                            If GroupNode.HasChildNodes Then
                                                                For h = 0 To GroupNode.ChildNodes.Count - 1
                                                                    SectionNode = GroupNode.ChildNodes(h)
                                                                    Select Case SectionNode.Name.Replace(strVar, "")
                                                                        ' Current borrowings fill rows 54 to 61, including
                                                                        ' TradePayables at row 61.
                                                                        Case "FinancialLiabBorrowings"
                                                                            If SectionNode.HasChildNodes Then
                                                                                For j = 0 To SectionNode.ChildNodes.Count - 1
                                                                                    ItemNode = SectionNode.ChildNodes(j)
                                                                                    Select Case ItemNode.Name.Replace(strVar, "")
                                                                                        ' LoansRepaybleOnDemand is positional: its first
                                                                                        ' three children go to rows 54, 55 and 56.
                                                                                        Case "LoansRepaybleOnDemand"
                                                                                            sprBSLiability_Sheet1.Cells(54, CurYear).Value = CDbl(Val(ItemNode.ChildNodes(0).InnerText))
                                                                                            sprBSLiability_Sheet1.Cells(55, CurYear).Value = CDbl(Val(ItemNode.ChildNodes(1).InnerText))
                                                                                            sprBSLiability_Sheet1.Cells(56, CurYear).Value = CDbl(Val(ItemNode.ChildNodes(2).InnerText))
                                                                                        Case "LoansFrmRelatedParties"
                                                                                            sprBSLiability_Sheet1.Cells(57, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "Deposits"
                                                                                            sprBSLiability_Sheet1.Cells(58, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        ' BrwngOtherLoans entries are appended as detail
                                                                                        ' rows tagged from row 59, where this section's
                                                                                        ' OthersTotal goes.
                                                                                        Case "BrwngOtherLoans"
                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = ItemNode.ChildNodes(0).InnerText
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(ItemNode.ChildNodes(1).InnerText)
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSLiability_Sheet1.Cells(59, 5).Tag
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                            RNum = RNum + 1
                                                                                        Case "OthersTotal"
                                                                                            sprBSLiability_Sheet1.Cells(59, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "TotalBorrowings"
                                                                                            sprBSLiability_Sheet1.Cells(60, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        ' TradePayables is expected inside
                                                                                        ' FinancialLiabBorrowings on the current side, which
                                                                                        ' places it at row 61.
                                                                                        Case "TradePayables"
                                                                                            sprBSLiability_Sheet1.Cells(61, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' Other current financial liabilities fill rows 63
                                                                        ' to 71. OthPayables entries become detail rows
                                                                        ' tagged from row 70.
                                                                        Case "OthFinancialLiabilities"
                                                                            If SectionNode.HasChildNodes Then
                                                                                For j = 0 To SectionNode.ChildNodes.Count - 1
                                                                                    ItemNode = SectionNode.ChildNodes(j)
                                                                                    Select Case ItemNode.Name.Replace(strVar, "")
                                                                                        Case "CurrMatOnLTDebt"
                                                                                            sprBSLiability_Sheet1.Cells(63, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "CurrMatFinanceOblg"
                                                                                            sprBSLiability_Sheet1.Cells(64, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "AccrInterest"
                                                                                            sprBSLiability_Sheet1.Cells(65, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "UnpaidDividend"
                                                                                            sprBSLiability_Sheet1.Cells(66, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "AppMonyRecvdAllotSecurities"
                                                                                            sprBSLiability_Sheet1.Cells(67, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "UnpaidMatDeposits"
                                                                                            sprBSLiability_Sheet1.Cells(68, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "UnpaidMatureDebenture"
                                                                                            sprBSLiability_Sheet1.Cells(69, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "OthPayables"
                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = ItemNode.ChildNodes(0).InnerText
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(ItemNode.ChildNodes(1).InnerText)
                                                                                            ' The Tag comes from liability row 70, the row this
                                                                                            ' section's OthersTotal fills.
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSLiability_Sheet1.Cells(70, 5).Tag
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                            RNum = RNum + 1
                                                                                        Case "OthersTotal"
                                                                                            sprBSLiability_Sheet1.Cells(70, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "TotOthFinancialLiab"
                                                                                            sprBSLiability_Sheet1.Cells(71, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' The total of current financial liabilities is a
                                                                        ' sibling of the sections, read from the
                                                                        ' section-level node into row 72.
                                                                        Case "TottalFinancialLiab"
                                                                            sprBSLiability_Sheet1.Cells(72, CurYear).Value = CDbl(Val(GroupNode.ChildNodes(h).InnerText))

                                                                        ' This section holds two separate detail lists.
                                                                        ' OtherAdvance entries are tagged from row 75, whose
                                                                        ' figure comes from OthersAdvTotal. Others entries
                                                                        ' are tagged from row 76, whose figure comes from
                                                                        ' OthersTotal.
                                                                        Case "OtherCuurLiabilities"
                                                                            If SectionNode.HasChildNodes Then
                                                                                For j = 0 To SectionNode.ChildNodes.Count - 1
                                                                                    ItemNode = SectionNode.ChildNodes(j)
                                                                                    Select Case ItemNode.Name.Replace(strVar, "")
                                                                                        Case "RevenueRecvdAdvance"
                                                                                            sprBSLiability_Sheet1.Cells(74, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "OtherAdvance"
                                                                                            ' OtherAdvance rows share the running RNum with
                                                                                            ' every other section, so they interleave with other
                                                                                            ' detail rows in document order.
                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = ItemNode.ChildNodes(0).InnerText
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(ItemNode.ChildNodes(1).InnerText)
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSLiability_Sheet1.Cells(75, 5).Tag
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                            RNum = RNum + 1
                                                                                        Case "OthersAdvTotal"
                                                                                            sprBSLiability_Sheet1.Cells(75, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        ' Others is handled like OtherAdvance, but its
                                                                                        ' detail rows point at row 76 instead of row 75.
                                                                                        Case "Others"
                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = ItemNode.ChildNodes(0).InnerText
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(ItemNode.ChildNodes(1).InnerText)
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSLiability_Sheet1.Cells(76, 5).Tag
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                            RNum = RNum + 1
                                                                                        Case "OthersTotal"
                                                                                            sprBSLiability_Sheet1.Cells(76, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "TotalOthCurrLiab"
                                                                                            sprBSLiability_Sheet1.Cells(77, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' The current provisions section is matched under
                                                                        ' the name Provosions. It fills rows 79 to 81, and
                                                                        ' its OthersProvisions detail rows are tagged from
                                                                        ' row 80.
                                                                        Case "Provosions"
                                                                            If SectionNode.HasChildNodes Then
                                                                                For j = 0 To SectionNode.ChildNodes.Count - 1
                                                                                    ItemNode = SectionNode.ChildNodes(j)
                                                                                    Select Case ItemNode.Name.Replace(strVar, "")
                                                                                        Case "ProvosionEmpBenft"
                                                                                            sprBSLiability_Sheet1.Cells(79, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "OthersProvisions"
                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = ItemNode.ChildNodes(0).InnerText
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(ItemNode.ChildNodes(1).InnerText)
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSLiability_Sheet1.Cells(80, 5).Tag
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                            RNum = RNum + 1
                                                                                        Case "OthersTotal"
                                                                                            sprBSLiability_Sheet1.Cells(80, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                        Case "TotalProvosions"
                                                                                            sprBSLiability_Sheet1.Cells(81, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' Current tax, the current-liability total and the
                                                                        ' overall equity-and-liability total are single
                                                                        ' figures read from children of CurrentLiabilities,
                                                                        ' into rows 82, 83 and 84.
                                                                        Case "CurrTaxLiabilities"
                                                                            sprBSLiability_Sheet1.Cells(82, CurYear).Value = CDbl(Val(GroupNode.ChildNodes(h).InnerText))
                                                                        Case "TotalCurrentLiab"
                                                                            sprBSLiability_Sheet1.Cells(83, CurYear).Value = CDbl(Val(GroupNode.ChildNodes(h).InnerText))
                                                                        ' TotalEquityLiab is taken from inside
                                                                        ' CurrentLiabilities, so it is imported only when
                                                                        ' the document places it there.
                                                                        Case "TotalEquityLiab"
                                                                            sprBSLiability_Sheet1.Cells(84, CurYear).Value = CDbl(Val(GroupNode.ChildNodes(h).InnerText))
                                                                    End Select
                                                                Next
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        ' Asset side. Its expected children are NonCurrAssets and CurrentAssets,
                        ' and every figure found under it goes to sprBSAsset_Sheet1, in rows 2 to
                        ' 116 of column 6.
                        Case "Assets"
                            'BS ASSET
                            If LoopNode.HasChildNodes Then
                                For g = 0 To LoopNode.ChildNodes.Count - 1
                                    subloopnode = LoopNode.ChildNodes(g)
                                    Select Case subloopnode.Name.Replace(strVar, "")
                                        ' NonCurrAssets is expected to hold PropertyPlantEquip.
                                        ' Every non-current asset figure, rows 2 to 64, is read
                                        ' from within that element.
                                        Case "NonCurrAssets"
                                            If subloopnode.HasChildNodes Then
                                                For j = 0 To subloopnode.ChildNodes.Count - 1
                                                    GroupNode = subloopnode.ChildNodes(j)
                                                    Select Case GroupNode.Name.Replace(strVar, "")
                                                        ' subloopnode.ChildNodes(j) is the same node as
                                                        ' GroupNode. All block figures and the nested
                                                        ' FinancialAssets section are matched among its
                                                        ' children. Non-current financial assets are
                                                        ' therefore read only when their element is a child
                                                        ' of PropertyPlantEquip.
                                                        Case "PropertyPlantEquip"
                                                            If subloopnode.ChildNodes(j).HasChildNodes Then
                                                                For h = 0 To subloopnode.ChildNodes(j).ChildNodes.Count - 1
                                                                    SectionNode = subloopnode.ChildNodes(j).ChildNodes(h)
                                                                    Select Case SectionNode.Name.Replace(strVar, "")
                                                                        ' Block figures are matched by name into rows 2 to
                                                                        ' 25, in groups of gross, reduction and net values.
                                                                        ' Rows 7, 12, 16 and 22 are not written here.
                                                                        Case "GrossBlock"
                                                                            sprBSAsset_Sheet1.Cells(2, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "Depreciation"
                                                                            sprBSAsset_Sheet1.Cells(3, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "ImpairmentLosses"
                                                                            sprBSAsset_Sheet1.Cells(4, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "NetBlock"
                                                                            sprBSAsset_Sheet1.Cells(5, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "CapWrkProg"
                                                                            sprBSAsset_Sheet1.Cells(6, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "InvstPropGrossBlock"
                                                                            sprBSAsset_Sheet1.Cells(8, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "InvstPropDepreciation"
                                                                            sprBSAsset_Sheet1.Cells(9, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "InvstPropImprLosses"
                                                                            sprBSAsset_Sheet1.Cells(10, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "InvstPropNetBlock"
                                                                            sprBSAsset_Sheet1.Cells(11, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "GoodWlGrossBlock"
                                                                            sprBSAsset_Sheet1.Cells(13, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "GoodWlImprLosses"
                                                                            sprBSAsset_Sheet1.Cells(14, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "GoodWlNetBlock"
                                                                            sprBSAsset_Sheet1.Cells(15, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "OthIntAstGrossBlock"
                                                                            sprBSAsset_Sheet1.Cells(17, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "OthIntAstAmortisation"
                                                                            sprBSAsset_Sheet1.Cells(18, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "OthIntAstImprLosses"
                                                                            sprBSAsset_Sheet1.Cells(19, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "OthIntAstNetBlock"
                                                                            sprBSAsset_Sheet1.Cells(20, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "IntAstUndrDevlpmnt"
                                                                            sprBSAsset_Sheet1.Cells(21, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "BioAstGrossBlock"
                                                                            sprBSAsset_Sheet1.Cells(23, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "BioAstImprLosses"
                                                                            sprBSAsset_Sheet1.Cells(24, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "BioAstNetBlock"
                                                                            sprBSAsset_Sheet1.Cells(25, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        ' Non-current financial assets, rows 29 to 64. The
                                                                        ' sub-sections are matched by name with counters m
                                                                        ' and n. Investments, Loans and
                                                                        ' OtherNonCurrentAssets read their items by name,
                                                                        ' while TradeReceivables and OtherFinacialAssets
                                                                        ' read theirs by position.
                                                                        Case "FinancialAssets"
                                                                            If SectionNode.HasChildNodes Then
                                                                                For m = 0 To SectionNode.ChildNodes.Count - 1
                                                                                    Select Case SectionNode.ChildNodes(m).Name.Replace(strVar, "")
                                                                                        ' Non-current investments fill rows 29 to 38, all
                                                                                        ' matched by name, so their order in the XML does
                                                                                        ' not matter.
                                                                                        Case "Investments"
                                                                                            If SectionNode.ChildNodes(m).HasChildNodes Then
                                                                                                For n = 0 To SectionNode.ChildNodes(m).ChildNodes.Count - 1
                                                                                                    ItemNode = SectionNode.ChildNodes(m).ChildNodes(n)
                                                                                                    Select Case ItemNode.Name.Replace(strVar, "")
                                                                                                        Case "ListedEquities"
                                                                                                            sprBSAsset_Sheet1.Cells(29, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "UnListedEquities"
                                                                                                            sprBSAsset_Sheet1.Cells(30, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        ' "Total" fills row 31, between the unlisted
                                                                                                        ' equities and preference-share figures. It is a
                                                                                                        ' different element from OthersTotal (row 37) and
                                                                                                        ' TotalNonCurrentInvst (row 38).
                                                                                                        Case "Total"
                                                                                                            sprBSAsset_Sheet1.Cells(31, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "InvstPrfShares"
                                                                                                            sprBSAsset_Sheet1.Cells(32, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "InvstGovtTrust"
                                                                                                            sprBSAsset_Sheet1.Cells(33, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "InvstInDebenture"
                                                                                                            sprBSAsset_Sheet1.Cells(34, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "InvstInMutualFunds"
                                                                                                            sprBSAsset_Sheet1.Cells(35, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "InvstInPartnershpFirm"
                                                                                                            sprBSAsset_Sheet1.Cells(36, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        ' OtherInvestment entries are appended as detail
                                                                                                        ' rows tagged from asset row 37, the OthersTotal row
                                                                                                        ' of this section.
                                                                                                        Case "OtherInvestment"
                                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                                            End If
                                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = ItemNode.ChildNodes(0).InnerText
                                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(ItemNode.ChildNodes(1).InnerText)
                                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSAsset_Sheet1.Cells(37, 5).Tag
                                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                                            RNum = RNum + 1
                                                                                                        Case "OthersTotal"
                                                                                                            sprBSAsset_Sheet1.Cells(37, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "TotalNonCurrentInvst"
                                                                                                            sprBSAsset_Sheet1.Cells(38, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                    End Select
                                                                                                Next
                                                                                            End If
                                                                                        ' TradeReceivables is positional: its first four
                                                                                        ' children go to rows 40 to 43. A missing child
                                                                                        ' leaves its row unchanged.
                                                                                        Case "TradeReceivables"
                                                                                            sprBSAsset_Sheet1.Cells(40, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(m).ChildNodes(0).InnerText))
                                                                                            sprBSAsset_Sheet1.Cells(41, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(m).ChildNodes(1).InnerText))
                                                                                            sprBSAsset_Sheet1.Cells(42, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(m).ChildNodes(2).InnerText))
                                                                                            sprBSAsset_Sheet1.Cells(43, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(m).ChildNodes(3).InnerText))
                                                                                        ' Non-current loans fill rows 45 to 52; row 49 is
                                                                                        ' not written. The three loan classifications follow
                                                                                        ' TotalLoans in rows 50 to 52.
                                                                                        Case "Loans"
                                                                                            If SectionNode.ChildNodes(m).HasChildNodes Then
                                                                                                For n = 0 To SectionNode.ChildNodes(m).ChildNodes.Count - 1
                                                                                                    ItemNode = SectionNode.ChildNodes(m).ChildNodes(n)
                                                                                                    Select Case ItemNode.Name.Replace(strVar, "")
                                                                                                        Case "SecurityDepsts"
                                                                                                            sprBSAsset_Sheet1.Cells(45, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "LoansRltdParties"
                                                                                                            sprBSAsset_Sheet1.Cells(46, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        ' OtherLoans also occurs under the current Loans
                                                                                                        ' section. Here its detail rows are tagged from
                                                                                                        ' asset row 47, and there from row 103.
                                                                                                        Case "OtherLoans"
                                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                                            End If
                                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = ItemNode.ChildNodes(0).InnerText
                                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(ItemNode.ChildNodes(1).InnerText)
                                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSAsset_Sheet1.Cells(47, 5).Tag
                                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                                            RNum = RNum + 1
                                                                                                        Case "OthersTotal"
                                                                                                            sprBSAsset_Sheet1.Cells(47, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "TotalLoans"
                                                                                                            sprBSAsset_Sheet1.Cells(48, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        ' These three figures are matched by name like the
                                                                                                        ' rest, so they may appear anywhere among the Loans
                                                                                                        ' children.
                                                                                                        Case "LoansBPPurpose"
                                                                                                            sprBSAsset_Sheet1.Cells(50, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "LoansNotBPPurpose"
                                                                                                            sprBSAsset_Sheet1.Cells(51, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "LoansToShrHolders"
                                                                                                            sprBSAsset_Sheet1.Cells(52, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                    End Select
                                                                                                Next
                                                                                            End If
                                                                                        ' OtherFinacialAssets is positional: its first four
                                                                                        ' children go to rows 54 to 57.
                                                                                        Case "OtherFinacialAssets"
                                                                                            sprBSAsset_Sheet1.Cells(54, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(m).ChildNodes(0).InnerText))
                                                                                            sprBSAsset_Sheet1.Cells(55, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(m).ChildNodes(1).InnerText))
                                                                                            sprBSAsset_Sheet1.Cells(56, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(m).ChildNodes(2).InnerText))
                                                                                            sprBSAsset_Sheet1.Cells(57, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(m).ChildNodes(3).InnerText))
                                                                                        ' Other non-current assets fill rows 59 to 63.
                                                                                        ' OtherNonCurrAsst entries become detail rows tagged
                                                                                        ' from row 61.
                                                                                        Case "OtherNonCurrentAssets"
                                                                                            If SectionNode.ChildNodes(m).HasChildNodes Then
                                                                                                For n = 0 To SectionNode.ChildNodes(m).ChildNodes.Count - 1
                                                                                                    ItemNode = SectionNode.ChildNodes(m).ChildNodes(n)
                                                                                                    Select Case ItemNode.Name.Replace(strVar, "")
                                                                                                        Case "CapitalAdvanc"
                                                                                                            sprBSAsset_Sheet1.Cells(59, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "AdvancOthCapital"
                                                                                                            sprBSAsset_Sheet1.Cells(60, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "OtherNonCurrAsst"
                                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                                            End If
                                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = ItemNode.ChildNodes(0).InnerText
                                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(ItemNode.ChildNodes(1).InnerText)
                                                                                                            ' The Tag comes from asset row 61, the row this
                                                                                                            ' section's OthersTotal fills.
                                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSAsset_Sheet1.Cells(61, 5).Tag
                                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                                            RNum = RNum + 1
                                                                                                        Case "OthersTotal"
                                                                                                            sprBSAsset_Sheet1.Cells(61, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "TotalNonCurrAsst"
                                                                                                            sprBSAsset_Sheet1.Cells(62, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                        Case "NonCurrAsstDueShrHldr"
                                                                                                            sprBSAsset_Sheet1.Cells(63, CurYear).Value = CDbl(Val(ItemNode.InnerText))
                                                                                                    End Select
                                                                                                Next
                                                                                            End If
                                                                                        ' The non-current asset total is expected as a child
                                                                                        ' of FinancialAssets and goes to row 64.
                                                                                        Case "TotalNonCurrntAsst"
                                                                                            sprBSAsset_Sheet1.Cells(64, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(m).InnerText))
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                    End Select
                                                                Next
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                        ' Current assets fill rows 67 to 116. Inventories is read
                                        ' directly; the remaining figures come from the sections
                                        ' under FinancialAssets.
                                        Case "CurrentAssets"
                                            If subloopnode.HasChildNodes Then
                                                For j = 0 To subloopnode.ChildNodes.Count - 1
                                                    GroupNode = subloopnode.ChildNodes(j)
                                                    Select Case GroupNode.Name.Replace(strVar, "")
                                                        ' Inventories is positional: its first eight
                                                        ' children go to rows 67 to 74. A shorter list
                                                        ' leaves the trailing rows unwritten, and extra
                                                        ' children are ignored.
                                                        Case "Inventories"
                                                            sprBSAsset_Sheet1.Cells(67, CurYear).Value = CDbl(Val(subloopnode.ChildNodes(j).ChildNodes(0).InnerText))
                                                            sprBSAsset_Sheet1.Cells(68, CurYear).Value = CDbl(Val(subloopnode.ChildNodes(j).ChildNodes(1).InnerText))
                                                            sprBSAsset_Sheet1.Cells(69, CurYear).Value = CDbl(Val(subloopnode.ChildNodes(j).ChildNodes(2).InnerText))
                                                            sprBSAsset_Sheet1.Cells(70, CurYear).Value = CDbl(Val(subloopnode.ChildNodes(j).ChildNodes(3).InnerText))
                                                            sprBSAsset_Sheet1.Cells(71, CurYear).Value = CDbl(Val(subloopnode.ChildNodes(j).ChildNodes(4).InnerText))
                                                            sprBSAsset_Sheet1.Cells(72, CurYear).Value = CDbl(Val(subloopnode.ChildNodes(j).ChildNodes(5).InnerText))
                                                            sprBSAsset_Sheet1.Cells(73, CurYear).Value = CDbl(Val(subloopnode.ChildNodes(j).ChildNodes(6).InnerText))
                                                            sprBSAsset_Sheet1.Cells(74, CurYear).Value = CDbl(Val(subloopnode.ChildNodes(j).ChildNodes(7).InnerText))

                                                        ' Current financial assets. Investments and
                                                        ' TradeReceivables are positional, while
                                                        ' CashEquivalents, Loans and OtherCurrentAssets are
                                                        ' matched by name. Single figures for rows 109 to
                                                        ' 111 also sit at this level.
                                                        Case "FinancialAssets"
                                                            If subloopnode.ChildNodes(j).HasChildNodes Then
                                                                For h = 0 To subloopnode.ChildNodes(j).ChildNodes.Count - 1
                                                                    SectionNode = subloopnode.ChildNodes(j).ChildNodes(h)
                                                                    Select Case SectionNode.Name.Replace(strVar, "")
                                                                        ' Current investments are read by position, ten
                                                                        ' children into rows 78 to 87. This differs from the
                                                                        ' non-current investments, which are matched by
                                                                        ' name.
                                                                        Case "Investments"
                                                                            sprBSAsset_Sheet1.Cells(78, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(0).InnerText))
                                                                            sprBSAsset_Sheet1.Cells(79, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(1).InnerText))
                                                                            sprBSAsset_Sheet1.Cells(80, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(2).InnerText))
                                                                            sprBSAsset_Sheet1.Cells(81, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(3).InnerText))
                                                                            sprBSAsset_Sheet1.Cells(82, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(4).InnerText))
                                                                            sprBSAsset_Sheet1.Cells(83, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(5).InnerText))
                                                                            sprBSAsset_Sheet1.Cells(84, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(6).InnerText))
                                                                            sprBSAsset_Sheet1.Cells(85, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(7).InnerText))
                                                                            sprBSAsset_Sheet1.Cells(86, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(8).InnerText))
                                                                            sprBSAsset_Sheet1.Cells(87, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(9).InnerText))

                                                                        ' Current TradeReceivables is positional: four
                                                                        ' children into rows 89 to 92.
                                                                        Case "TradeReceivables"
                                                                            sprBSAsset_Sheet1.Cells(89, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(0).InnerText))
                                                                            sprBSAsset_Sheet1.Cells(90, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(1).InnerText))
                                                                            sprBSAsset_Sheet1.Cells(91, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(2).InnerText))
                                                                            sprBSAsset_Sheet1.Cells(92, CurYear).Value = CDbl(Val(SectionNode.ChildNodes(3).InnerText))

                                                                        ' Cash figures fill rows 94 to 99. Unlike most other
                                                                        ' cells, they receive the element text without
                                                                        ' passing through Val.
                                                                        Case "CashEquivalents"
                                                                            If SectionNode.HasChildNodes Then
                                                                                For n = 0 To SectionNode.ChildNodes.Count - 1
                                                                                    Select Case SectionNode.ChildNodes(n).Name.Replace(strVar, "")
                                                                                        Case "BalancesWithBanks"
                                                                                            ' The cell receives the element text itself, so
                                                                                            ' "1,500" is stored as that text rather than as the
                                                                                            ' number 1. These rows therefore hold strings where
                                                                                            ' Val-parsed rows hold Doubles.
                                                                                            sprBSAsset_Sheet1.Cells(94, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        Case "ChequeDraftsInHand"
                                                                                            sprBSAsset_Sheet1.Cells(95, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        Case "CashOnHand"
                                                                                            sprBSAsset_Sheet1.Cells(96, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        ' OtherCashDtls entries are appended as detail rows
                                                                                        ' tagged from asset row 97, the row this section's
                                                                                        ' OthersTotal fills.
                                                                                        Case "OtherCashDtls"
                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = SectionNode.ChildNodes(n).ChildNodes(0).InnerText
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(SectionNode.ChildNodes(n).ChildNodes(1).InnerText)
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSAsset_Sheet1.Cells(97, 5).Tag
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                            RNum = RNum + 1
                                                                                        Case "OthersTotal"
                                                                                            sprBSAsset_Sheet1.Cells(97, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        Case "TotalCashEquivalents"
                                                                                            sprBSAsset_Sheet1.Cells(98, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        ' BankBalanceOther follows the cash total and goes
                                                                                        ' to row 99.
                                                                                        Case "BankBalanceOther"
                                                                                            sprBSAsset_Sheet1.Cells(99, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' Current loans fill rows 101 to 108; row 105 is not
                                                                        ' written. As in the cash section, figures are
                                                                        ' stored as raw element text.
                                                                        Case "Loans"
                                                                            If SectionNode.HasChildNodes Then
                                                                                For n = 0 To SectionNode.ChildNodes.Count - 1
                                                                                    Select Case SectionNode.ChildNodes(n).Name.Replace(strVar, "")
                                                                                        Case "SecurityDepsts"
                                                                                            sprBSAsset_Sheet1.Cells(101, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        Case "LoansRltdParties"
                                                                                            sprBSAsset_Sheet1.Cells(102, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        ' Detail rows from this OtherLoans take their Tag
                                                                                        ' from asset row 103, not row 47 as on the
                                                                                        ' non-current side.
                                                                                        Case "OtherLoans"
                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = SectionNode.ChildNodes(n).ChildNodes(0).InnerText
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(SectionNode.ChildNodes(n).ChildNodes(1).InnerText)
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSAsset_Sheet1.Cells(103, 5).Tag
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                            RNum = RNum + 1
                                                                                        Case "OthersTotal"
                                                                                            sprBSAsset_Sheet1.Cells(103, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        Case "TotalLoans"
                                                                                            sprBSAsset_Sheet1.Cells(104, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        Case "LoansBPPurpose"
                                                                                            sprBSAsset_Sheet1.Cells(106, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        Case "LoansNotBPPurpose"
                                                                                            sprBSAsset_Sheet1.Cells(107, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        Case "LoansToShrHolders"
                                                                                            sprBSAsset_Sheet1.Cells(108, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' These three single figures go back to Val parsing
                                                                        ' and fill rows 109, 110 and 111.
                                                                        Case "OtherFinancialAsst"
                                                                            sprBSAsset_Sheet1.Cells(109, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "TotalFinancialAsst"
                                                                            sprBSAsset_Sheet1.Cells(110, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        Case "CurrentTaxAsst"
                                                                            sprBSAsset_Sheet1.Cells(111, CurYear).Value = CDbl(Val(SectionNode.InnerText))
                                                                        ' Other current assets fill rows 113 to 116 as raw
                                                                        ' element text. TotalCurrAsst is expected inside
                                                                        ' this section.
                                                                        Case "OtherCurrentAssets"
                                                                            If SectionNode.HasChildNodes Then
                                                                                For n = 0 To SectionNode.ChildNodes.Count - 1
                                                                                    Select Case SectionNode.ChildNodes(n).Name.Replace(strVar, "")
                                                                                        Case "AdvancOthCapital"
                                                                                            sprBSAsset_Sheet1.Cells(113, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        ' OthersCurrentAssts entries are appended as detail
                                                                                        ' rows tagged from asset row 114.
                                                                                        Case "OthersCurrentAssts"
                                                                                            If RNum >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 0).Text = SectionNode.ChildNodes(n).ChildNodes(0).InnerText
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 1).Text = Val(SectionNode.ChildNodes(n).ChildNodes(1).InnerText)
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 2).Text = sprBSAsset_Sheet1.Cells(114, 5).Tag
                                                                                            sprIASDetails_Sheet1.Cells(RNum, 3).Text = "IASBS"
                                                                                            RNum = RNum + 1
                                                                                        Case "OthersTotal"
                                                                                            sprBSAsset_Sheet1.Cells(114, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        Case "TotalOthCurrentAsst"
                                                                                            sprBSAsset_Sheet1.Cells(115, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                        ' The current-asset total is read from inside
                                                                                        ' OtherCurrentAssets into row 116, the last asset
                                                                                        ' row written.
                                                                                        Case "TotalCurrAsst"
                                                                                            sprBSAsset_Sheet1.Cells(116, CurYear).Value = SectionNode.ChildNodes(n).InnerText
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                    End Select
                                                                Next
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If

                    End Select
                End If
            Next
        End If
        ' Runs only after both branches are imported, and not at all when the root element is
        ' missing. Both handlers are called directly with Nothing as sender and event arguments.
        ' If either one reads them and raises an error that it does not handle, the error comes
        ' back here and is skipped.
        sprBSAsset_Change(Nothing, Nothing)
        ' Called after the asset handler. An error inside sprBSAsset_Change that is not handled
        ' there does not stop this call.
        sprBSLiability_Change(Nothing, Nothing)
    End Sub

End Class
