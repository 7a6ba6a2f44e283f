' Imports the balance-sheet section of an XML return into the form's grids. ImportPARTA_IndBS
' finds one root element by XPath and walks its fixed nesting of equity, liability and asset
' groups by element name. It writes each amount into a fixed row of column 6 on
' sprBSLiability_Sheet1 or sprBSAsset_Sheet1. Itemised "other" entries go instead to
' sprIASDetails_Sheet1, one row each, labelled with the Tag in column 5 of the balance-sheet row
' that holds their total; all these appends share one running row index. The asset and liability
' change handlers run last, after every grid is filled.
Imports System.Xml

Partial Public Class frmITR6
    Inherits Form

    ''' <summary>
    ''' Fills the balance-sheet grids from XmlDoc and returns nothing; its result is the set of cell
    ''' values it leaves behind. The root is found with the XPath "//" &amp; strVar &amp;
    ''' RootNodeName, resolved through nsmgr, so any prefix carried in strVar must be known to that
    ''' manager. The same strVar is removed from every child name before it is compared with the
    ''' Case labels, so the labels hold only the bare names. An element whose name matches no label
    ''' at its level is passed over with no error.
    ''' </summary>
    Private Sub ImportPARTA_IndBS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Every run-time error in the method is swallowed, and execution resumes at the following
        ' statement. XmlNodeList returns Nothing for an index past its end. So on a node with only
        ' three children, reading ChildNodes(3).InnerText throws, that one assignment is skipped,
        ' the cell keeps its earlier value, and the import carries on. No error ever reaches the
        ' caller, so a partly filled grid is a possible result.
        On Error Resume Next
        ' Column that receives every imported amount on both balance-sheet grids. Column 5 of the
        ' same rows is only read here, for its Tag, when an itemised entry is copied to the IAS
        ' grid. For example, row 11 of the liability sheet takes the other-reserves total in
        ' column 6 and supplies the item label from column 5.
        Dim iCol As Integer = 6
        Dim xRoot As XmlNode
        Dim intRow, intCol As Integer
        ' SelectSingleNode with a leading // searches the whole document and yields only the first
        ' matching element in document order. A second element with the same qualified name is
        ' never imported by this call.
        xRoot = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the root is absent the method returns before writing anything. It also skips the
        ' two change handlers at the end, so the grids stay exactly as they were.
        If xRoot Is Nothing Then
            Exit Sub
        End If
        intRow = 0
        intCol = 0
        Dim iIASRow As Integer = 0 'Row index for current Yr IAS Fetching
        Dim iPrevYrIASRow As Integer = 0 'Row index for prev Yr IAS Fetching

        Dim iIASCount As Integer = 0

        ' Starting write position for appended IAS rows, taken from the sheet's non-empty row
        ' count so earlier entries are not written over. Those entries are kept only while they
        ' occupy the top rows. Example: entries in rows 0, 1 and 2 give 3, so the first imported
        ' item lands in row 3. This one counter serves every itemised branch below and only ever
        ' increases.
        iIASCount = sprIASDetails_Sheet1.NonEmptyRowCount

        ' A root with no children writes nothing to the grids, but control still reaches the
        ' change handlers at the end.
        If xRoot.HasChildNodes Then
            Dim xChildNode As XmlNode
            ' Children of the root are dispatched by name, and only two names are handled: the
            ' equity-and-liabilities group and the assets group. Either may come first, because
            ' each writes its own fixed rows. Order matters only for the appended IAS rows, which
            ' follow the document order of the itemised elements.
            For k = 0 To xRoot.ChildNodes.Count - 1
                xChildNode = xRoot.ChildNodes(k)
                If Not xChildNode Is Nothing Then
                    ' Name is the qualified name, prefix included, and Replace removes strVar
                    ' wherever it occurs, leaving the bare name the labels expect. Every label in
                    ' this method is matched exactly as spelled here, so input element names must
                    ' use the same spelling.
                    Select Case xChildNode.Name.Replace(strVar, "")
                        ' Everything under this branch goes to sprBSLiability_Sheet1, rows 2 to
                        ' 84, column iCol.
                        Case "EquityAndLiablities"
                            If xChildNode.HasChildNodes Then
                                Dim xInnerChildNode As XmlNode
                                Dim xInnerChildNode_Inner As XmlNode

                                ' Each child here is either the equity group (rows 2 to 15) or the
                                ' liabilities group (rows 21 to 84); any other sibling is ignored.
                                For i = 0 To xChildNode.ChildNodes.Count - 1
                                    xInnerChildNode = xChildNode.ChildNodes(i)

                                    ' strVar is stripped again at this depth, as at every level
                                    ' below, because each node's Name carries its own prefix.
                                    Select Case xInnerChildNode.Name.Replace(strVar, "")
                                        Case "Equity"

                                            If xInnerChildNode.HasChildNodes Then
                                                ' Each child of Equity is visited once, in document
                                                ' order. If a fixed-row element appears twice, the
                                                ' second write replaces the first, so the last one
                                                ' wins.
                                                For j = 0 To xInnerChildNode.ChildNodes.Count - 1
                                                    xInnerChildNode_Inner = xInnerChildNode.ChildNodes(j)
                                                    Select Case xInnerChildNode_Inner.Name.Replace(strVar, "")
                                                        ' EquityShareCapital is read by position, not by
                                                        ' name: its first four children go to rows 2, 3, 4
                                                        ' and 5 in that order, whatever they are called.
                                                        ' Reordering those elements in the XML therefore
                                                        ' moves values between rows. Val reads leading
                                                        ' digits and an optional period: "2500.75" gives
                                                        ' 2500.75, "n/a" gives 0, and "1,000" gives 1
                                                        ' because the comma ends the number.
                                                        Case "EquityShareCapital"
                                                            sprBSLiability_Sheet1.Cells(2, iCol).Value = Val(xInnerChildNode.ChildNodes(j).ChildNodes(0).InnerText)
                                                            sprBSLiability_Sheet1.Cells(3, iCol).Value = Val(xInnerChildNode.ChildNodes(j).ChildNodes(1).InnerText)
                                                            sprBSLiability_Sheet1.Cells(4, iCol).Value = Val(xInnerChildNode.ChildNodes(j).ChildNodes(2).InnerText)
                                                            ' Each of these four lines fails on its own. With
                                                            ' only three children, rows 2 to 4 are filled and
                                                            ' row 5 keeps its earlier value.
                                                            sprBSLiability_Sheet1.Cells(5, iCol).Value = Val(xInnerChildNode.ChildNodes(j).ChildNodes(3).InnerText)
                                                        ' OtherEquityReserv is read by name into rows 8 to
                                                        ' 15, so its children may come in any order. Row 11
                                                        ' has two roles: column iCol takes the OthersTotal
                                                        ' amount, and column 5 supplies the Tag that labels
                                                        ' each itemised OtherResrvDtls entry.
                                                        Case "OtherEquityReserv"
                                                            If xInnerChildNode.ChildNodes(j).HasChildNodes Then

                                                                For k1 = 0 To xInnerChildNode.ChildNodes(j).ChildNodes.Count - 1
                                                                    Dim xChildNode_Inner As XmlNode
                                                                    xChildNode_Inner = xInnerChildNode.ChildNodes(j).ChildNodes(k1)
                                                                    Select Case xChildNode_Inner.Name.Replace(strVar, "")
                                                                        Case "CapRedempResr"
                                                                            ' Reserve lines are single amount elements, and the
                                                                            ' whole InnerText of each is passed to Val.
                                                                            sprBSLiability_Sheet1.Cells(8, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "DebunRedResr"
                                                                            sprBSLiability_Sheet1.Cells(9, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "ShareOptOSAmount"
                                                                            sprBSLiability_Sheet1.Cells(10, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        ' Each OtherResrvDtls element is one itemised
                                                                        ' reserve. It is not written to the balance sheet;
                                                                        ' it becomes its own IAS row, so three such elements
                                                                        ' produce three rows.
                                                                        Case "OtherResrvDtls"
                                                                            ''Reading Other IAS Data.

                                                                            ''Adding New Row

                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                ' Adds one row whenever the write index has reached
                                                                                ' the last row, so the row about to be written
                                                                                ' exists. Trace: with RowCount 10 and iIASCount 9,
                                                                                ' the test 9 >= 9 holds, RowCount becomes 11, row 9
                                                                                ' is written and the index becomes 10. The next item
                                                                                ' sees 10 >= 10 and grows the sheet to 12. With
                                                                                ' iIASCount 4 and RowCount 10 nothing is added.
                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                            End If

                                                                            ' The four columns make one IAS record: description,
                                                                            ' amount, the label of the balance-sheet row it
                                                                            ' belongs to, and a source marker.
                                                                            With sprIASDetails_Sheet1
                                                                                ' Column 0 takes the first child's text unchanged,
                                                                                ' so the description must be the first child
                                                                                ' element. Column 1 takes the second child, parsed
                                                                                ' with Val and stored back as text: "1500" stays
                                                                                ' 1500, and "12abc" becomes 12.
                                                                                .Cells(iIASCount, 0).Text = xChildNode_Inner.ChildNodes(0).InnerText
                                                                                .Cells(iIASCount, 1).Text = Val(xChildNode_Inner.ChildNodes(1).InnerText)
                                                                                ' Column 2 copies the Tag of liability row 11,
                                                                                ' column 5, tying the item to the reserve line whose
                                                                                ' total arrives through OthersTotal.
                                                                                .Cells(iIASCount, 2).Text = sprBSLiability_Sheet1.Cells(11, 5).Tag
                                                                                ' Column 3 holds the fixed marker IASBS, the same in
                                                                                ' every record this method appends.
                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                            End With

                                                                            ' Moves the shared write index on after each record.
                                                                            ' Errors resume at the next statement, so a record
                                                                            ' missing its description or amount child still gets
                                                                            ' its other columns and still uses up a row.
                                                                            iIASCount += 1

                                                                        ' The reserve total is taken from the XML as given.
                                                                        ' Nothing here adds up the itemised entries, so the
                                                                        ' grid total and the IAS rows agree only if the
                                                                        ' input does.
                                                                        Case "OthersTotal"
                                                                            sprBSLiability_Sheet1.Cells(11, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        ' Rows 12 to 15 hold the reserve and equity totals
                                                                        ' exactly as supplied; none is recomputed from the
                                                                        ' lines above.
                                                                        Case "TotalOtherResrv"
                                                                            sprBSLiability_Sheet1.Cells(12, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "RetainedEarngs"
                                                                            sprBSLiability_Sheet1.Cells(13, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "TotResrNRetEar"
                                                                            sprBSLiability_Sheet1.Cells(14, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "TotalEquity"
                                                                            sprBSLiability_Sheet1.Cells(15, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                    End Select
                                                Next
                                            End If


                                        ' Liabilities holds two groups: non-current, in rows 21 to
                                        ' 49, and current, in rows 54 to 84, which includes the
                                        ' grand total in row 84.
                                        Case "Liabilities"
                                            If xInnerChildNode.HasChildNodes Then

                                                For i1 = 0 To xInnerChildNode.ChildNodes.Count - 1
                                                    ' The two groups are told apart by name; a child
                                                    ' that is neither is skipped.
                                                    Select Case xInnerChildNode.ChildNodes(i1).Name.Replace(strVar, "")
                                                        Case "NonCurrLiabilities"
                                                            If xInnerChildNode.ChildNodes(i1).HasChildNodes Then
                                                                Dim xInnerChildNode_Inner_Inner As XmlNode


                                                                ' Each child of the non-current group is either a
                                                                ' nested group walked by its own loop or a single
                                                                ' amount read from the node itself.
                                                                For j = 0 To xInnerChildNode.ChildNodes(i1).ChildNodes.Count - 1
                                                                    xInnerChildNode_Inner_Inner = xInnerChildNode.ChildNodes(i1).ChildNodes(j)
                                                                    Select Case xInnerChildNode_Inner_Inner.Name.Replace(strVar, "")
                                                                        ' Financial liabilities fill rows 21 to 39, mostly
                                                                        ' one element per row, matched by name in any order.
                                                                        Case "FinancialLiabilities"

                                                                            If xInnerChildNode.ChildNodes(i1).ChildNodes(j).HasChildNodes Then

                                                                                For k1 = 0 To xInnerChildNode.ChildNodes(i1).ChildNodes(j).ChildNodes.Count - 1
                                                                                    Dim xChildNode_Inner As XmlNode
                                                                                    xChildNode_Inner = xInnerChildNode.ChildNodes(i1).ChildNodes(j).ChildNodes(k1)
                                                                                    Select Case xChildNode_Inner.Name.Replace(strVar, "")
                                                                                        ' BondsDebentures supplies three amounts by
                                                                                        ' position: its first three children fill rows 21,
                                                                                        ' 22 and 23.
                                                                                        Case "BondsDebentures"
                                                                                            sprBSLiability_Sheet1.Cells(21, iCol).Value = Val(xChildNode_Inner.ChildNodes(0).InnerText)
                                                                                            sprBSLiability_Sheet1.Cells(22, iCol).Value = Val(xChildNode_Inner.ChildNodes(1).InnerText)
                                                                                            sprBSLiability_Sheet1.Cells(23, iCol).Value = Val(xChildNode_Inner.ChildNodes(2).InnerText)
                                                                                        ' TermLoans mixes levels. Child 0 goes to row 25,
                                                                                        ' the three children of child 1 go to rows 27, 28
                                                                                        ' and 29, and child 2 goes to row 30. Rows 24 and 26
                                                                                        ' are not written by any branch. If child 1 has
                                                                                        ' fewer than three sub-elements, the remaining rows
                                                                                        ' keep their earlier values.
                                                                                        Case "TermLoans"
                                                                                            sprBSLiability_Sheet1.Cells(25, iCol).Value = Val(xChildNode_Inner.ChildNodes(0).InnerText)
                                                                                            sprBSLiability_Sheet1.Cells(27, iCol).Value = Val(xChildNode_Inner.ChildNodes(1).ChildNodes(0).InnerText)
                                                                                            sprBSLiability_Sheet1.Cells(28, iCol).Value = Val(xChildNode_Inner.ChildNodes(1).ChildNodes(1).InnerText)
                                                                                            sprBSLiability_Sheet1.Cells(29, iCol).Value = Val(xChildNode_Inner.ChildNodes(1).ChildNodes(2).InnerText)
                                                                                            sprBSLiability_Sheet1.Cells(30, iCol).Value = Val(xChildNode_Inner.ChildNodes(2).InnerText)
                                                                                        Case "DeferredPymtLiabilities"
                                                                                            sprBSLiability_Sheet1.Cells(31, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        ' This Deposits (row 32) is separate from the
                                                                                        ' Deposits inside current borrowings, which goes to
                                                                                        ' row 58; the enclosing group decides the row.
                                                                                        Case "Deposits"
                                                                                            sprBSLiability_Sheet1.Cells(32, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "LoansReltdParties"
                                                                                            sprBSLiability_Sheet1.Cells(33, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "LongTermMaturities"
                                                                                            sprBSLiability_Sheet1.Cells(34, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "LiabilityComp"
                                                                                            sprBSLiability_Sheet1.Cells(35, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "OtherLoans"
                                                                                            sprBSLiability_Sheet1.Cells(36, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        ' TotalLTBorrowings is copied as supplied into row
                                                                                        ' 37, not computed from rows 21 to 36.
                                                                                        Case "TotalLTBorrowings"
                                                                                            sprBSLiability_Sheet1.Cells(37, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        ' Non-current TradePayables goes to row 38; a
                                                                                        ' TradePayables inside current borrowings goes to
                                                                                        ' row 61 instead.
                                                                                        Case "TradePayables"
                                                                                            sprBSLiability_Sheet1.Cells(38, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "OtherFinancialLiab"
                                                                                            sprBSLiability_Sheet1.Cells(39, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                    End Select
                                                                                Next

                                                                            End If


                                                                        ' Non-current provisions fill rows 41 to 43. Row 42
                                                                        ' takes the OthersTotal amount in column iCol and
                                                                        ' labels the itemised OthersProvisions records
                                                                        ' through its column 5 Tag.
                                                                        Case "Provisions"

                                                                            If xInnerChildNode.ChildNodes(i1).ChildNodes(j).HasChildNodes Then

                                                                                For k1 = 0 To xInnerChildNode.ChildNodes(i1).ChildNodes(j).ChildNodes.Count - 1
                                                                                    Dim xChildNode_Inner As XmlNode
                                                                                    xChildNode_Inner = xInnerChildNode.ChildNodes(i1).ChildNodes(j).ChildNodes(k1)
                                                                                    Select Case xChildNode_Inner.Name.Replace(strVar, "")
                                                                                        Case "ProvEmpBenefits"
                                                                                            sprBSLiability_Sheet1.Cells(41, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        ' The same name, OthersProvisions, also appears
                                                                                        ' under current provisions, where its records take
                                                                                        ' their label from row 80. Only the enclosing group
                                                                                        ' tells the two apart.
                                                                                        Case "OthersProvisions"

                                                                                            ''Reading Other IAS details

                                                                                            ''Adding New Row

                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                ' Same growth rule as for reserve items. Because
                                                                                                ' iIASCount is shared, if two reserve items were
                                                                                                ' appended first, this item takes the index right
                                                                                                ' after them.
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If

                                                                                            With sprIASDetails_Sheet1
                                                                                                .Cells(iIASCount, 0).Text = xChildNode_Inner.ChildNodes(0).InnerText
                                                                                                .Cells(iIASCount, 1).Text = Val(xChildNode_Inner.ChildNodes(1).InnerText)
                                                                                                ' Label for non-current provision items, from
                                                                                                ' liability row 42, column 5.
                                                                                                .Cells(iIASCount, 2).Text = sprBSLiability_Sheet1.Cells(42, 5).Tag
                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                            End With

                                                                                            ' The counter moves on whether or not every cell of
                                                                                            ' the record was filled.
                                                                                            iIASCount += 1


                                                                                        Case "OthersTotal"
                                                                                            ' This OthersTotal is the non-current provisions
                                                                                            ' total for row 42; OthersTotal under other groups
                                                                                            ' lands on other rows.
                                                                                            sprBSLiability_Sheet1.Cells(42, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "TotalProvisions"
                                                                                            sprBSLiability_Sheet1.Cells(43, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                    End Select
                                                                                Next
                                                                            End If

                                                                        ' Deferred tax is a single amount, so the text of
                                                                        ' the j-th child itself goes to row 44.
                                                                        Case "DefrdTaxCurrLiabilites"
                                                                            sprBSLiability_Sheet1.Cells(44, iCol).Value = Val(xInnerChildNode.ChildNodes(i1).ChildNodes(j).InnerText)
                                                                        ' Other non-current liabilities fill rows 46 to 48.
                                                                        ' Advances is a plain amount, while each
                                                                        ' OthersNonCurrLiab is an itemised record labelled
                                                                        ' from row 47.
                                                                        Case "OtherNonCurLiabilites"
                                                                            If xInnerChildNode.ChildNodes(i1).ChildNodes(j).HasChildNodes Then

                                                                                For k1 = 0 To xInnerChildNode.ChildNodes(i1).ChildNodes(j).ChildNodes.Count - 1
                                                                                    Dim xChildNode_Inner As XmlNode
                                                                                    xChildNode_Inner = xInnerChildNode.ChildNodes(i1).ChildNodes(j).ChildNodes(k1)
                                                                                    Select Case xChildNode_Inner.Name.Replace(strVar, "")
                                                                                        Case "Advances"
                                                                                            sprBSLiability_Sheet1.Cells(46, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "OthersNonCurrLiab"
                                                                                            ''Reading Other IAS details

                                                                                            ''Adding New Row

                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                ' Growth happens before the write, so the row at
                                                                                                ' iIASCount exists when the With block runs.
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If

                                                                                            With sprIASDetails_Sheet1
                                                                                                .Cells(iIASCount, 0).Text = xChildNode_Inner.ChildNodes(0).InnerText
                                                                                                .Cells(iIASCount, 1).Text = Val(xChildNode_Inner.ChildNodes(1).InnerText)
                                                                                                ' Label taken from liability row 47, the row that
                                                                                                ' also receives this group's OthersTotal.
                                                                                                .Cells(iIASCount, 2).Text = sprBSLiability_Sheet1.Cells(47, 5).Tag
                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                            End With

                                                                                            iIASCount += 1

                                                                                        Case "OthersTotal"
                                                                                            sprBSLiability_Sheet1.Cells(47, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "TotalOthNonCurrLiab"
                                                                                            sprBSLiability_Sheet1.Cells(48, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' Total non-current liabilities, row 49, copied as
                                                                        ' supplied.
                                                                        Case "TotalNonCurrLiab"
                                                                            sprBSLiability_Sheet1.Cells(49, iCol).Value = Val(xInnerChildNode.ChildNodes(i1).ChildNodes(j).InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        ' Current liabilities fill rows 54 to 84 through
                                                        ' their own set of groups, walked with index j1.
                                                        Case "CurrentLiabilities"
                                                            If xInnerChildNode.ChildNodes(i1).HasChildNodes Then
                                                                For j1 = 0 To xInnerChildNode.ChildNodes(i1).ChildNodes.Count - 1
                                                                    Select Case xInnerChildNode.ChildNodes(i1).ChildNodes(j1).Name.Replace(strVar, "")
                                                                        ' Current borrowings fill rows 54 to 61.
                                                                        ' LoansRepaybleOnDemand is positional: its first
                                                                        ' three children go to rows 54, 55 and 56.
                                                                        Case "FinancialLiabBorrowings"

                                                                            If xInnerChildNode.ChildNodes(i1).ChildNodes(j1).HasChildNodes Then
                                                                                Dim xChildNode_Inner As XmlNode
                                                                                For k2 = 0 To xInnerChildNode.ChildNodes(i1).ChildNodes(j1).ChildNodes.Count - 1
                                                                                    xChildNode_Inner = xInnerChildNode.ChildNodes(i1).ChildNodes(j1).ChildNodes(k2)
                                                                                    Select Case xChildNode_Inner.Name.Replace(strVar, "")
                                                                                        Case "LoansRepaybleOnDemand"
                                                                                            sprBSLiability_Sheet1.Cells(54, iCol).Value = Val(xChildNode_Inner.ChildNodes(0).InnerText)
                                                                                            sprBSLiability_Sheet1.Cells(55, iCol).Value = Val(xChildNode_Inner.ChildNodes(1).InnerText)
                                                                                            sprBSLiability_Sheet1.Cells(56, iCol).Value = Val(xChildNode_Inner.ChildNodes(2).InnerText)
                                                                                        Case "LoansFrmRelatedParties"
                                                                                            sprBSLiability_Sheet1.Cells(57, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "Deposits"
                                                                                            sprBSLiability_Sheet1.Cells(58, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        ' Each BrwngOtherLoans element is an itemised
                                                                                        ' borrowing appended to the IAS grid and labelled
                                                                                        ' from liability row 59, where OthersTotal lands.
                                                                                        Case "BrwngOtherLoans"
                                                                                            ''Reading Other IAS details

                                                                                            ''Adding New Row

                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                ' Only one row is added per item, which is enough
                                                                                                ' because the index also moves by exactly one per
                                                                                                ' item. From a full five-row sheet the first item
                                                                                                ' grows it to six rows and writes row 5.
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If

                                                                                            With sprIASDetails_Sheet1
                                                                                                .Cells(iIASCount, 0).Text = xChildNode_Inner.ChildNodes(0).InnerText
                                                                                                .Cells(iIASCount, 1).Text = Val(xChildNode_Inner.ChildNodes(1).InnerText)
                                                                                                ' Label from liability row 59, column 5.
                                                                                                .Cells(iIASCount, 2).Text = sprBSLiability_Sheet1.Cells(59, 5).Tag
                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                            End With

                                                                                            iIASCount += 1

                                                                                        Case "OthersTotal"
                                                                                            sprBSLiability_Sheet1.Cells(59, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "TotalBorrowings"
                                                                                            sprBSLiability_Sheet1.Cells(60, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        ' Trade payables here sit inside the borrowings
                                                                                        ' group and fill row 61, apart from the non-current
                                                                                        ' line in row 38.
                                                                                        Case "TradePayables"
                                                                                            sprBSLiability_Sheet1.Cells(61, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                    End Select
                                                                                Next
                                                                            End If

                                                                        ' Other financial liabilities fill rows 63 to 71 by
                                                                        ' name. OthPayables items are labelled from row 70,
                                                                        ' which also takes OthersTotal.
                                                                        Case "OthFinancialLiabilities"
                                                                            If xInnerChildNode.ChildNodes(i1).ChildNodes(j1).HasChildNodes Then
                                                                                For k1 = 0 To xInnerChildNode.ChildNodes(i1).ChildNodes(j1).ChildNodes.Count - 1
                                                                                    Dim xChildNode_Inner As XmlNode
                                                                                    xChildNode_Inner = xInnerChildNode.ChildNodes(i1).ChildNodes(j1).ChildNodes(k1)
                                                                                    Select Case xChildNode_Inner.Name.Replace(strVar, "")
                                                                                        Case "CurrMatOnLTDebt"
                                                                                            sprBSLiability_Sheet1.Cells(63, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "CurrMatFinanceOblg"
                                                                                            sprBSLiability_Sheet1.Cells(64, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "AccrInterest"
                                                                                            sprBSLiability_Sheet1.Cells(65, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "UnpaidDividend"
                                                                                            sprBSLiability_Sheet1.Cells(66, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "AppMonyRecvdAllotSecurities"
                                                                                            sprBSLiability_Sheet1.Cells(67, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "UnpaidMatDeposits"
                                                                                            sprBSLiability_Sheet1.Cells(68, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "UnpaidMatureDebenture"
                                                                                            sprBSLiability_Sheet1.Cells(69, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "OthPayables"
                                                                                            ''Reading Other IAS details

                                                                                            ''Adding New Row
                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                ' Same one-row growth; the record below always lands
                                                                                                ' on the current value of the shared index.
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If

                                                                                            With sprIASDetails_Sheet1
                                                                                                .Cells(iIASCount, 0).Text = xChildNode_Inner.ChildNodes(0).InnerText
                                                                                                .Cells(iIASCount, 1).Text = Val(xChildNode_Inner.ChildNodes(1).InnerText)
                                                                                                ' Label taken from liability row 70, column 5.
                                                                                                .Cells(iIASCount, 2).Text = sprBSLiability_Sheet1.Cells(70, 5).Tag
                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                            End With

                                                                                            iIASCount += 1

                                                                                        Case "OthersTotal"
                                                                                            sprBSLiability_Sheet1.Cells(70, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        ' The group's own total goes to row 71 as supplied.
                                                                                        Case "TotOthFinancialLiab"
                                                                                            sprBSLiability_Sheet1.Cells(71, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' Matched exactly as spelled; row 72 takes the
                                                                        ' financial-liabilities total.
                                                                        Case "TottalFinancialLiab"
                                                                            sprBSLiability_Sheet1.Cells(72, iCol).Value = Val(xInnerChildNode.ChildNodes(i1).ChildNodes(j1).InnerText)
                                                                        ' Other current liabilities fill rows 74 to 77 and
                                                                        ' hold two itemised kinds. OtherAdvance records are
                                                                        ' labelled from row 75, whose total arrives as
                                                                        ' OthersAdvTotal. Others records are labelled from
                                                                        ' row 76, whose total arrives as OthersTotal.
                                                                        Case "OtherCuurLiabilities"
                                                                            If xInnerChildNode.ChildNodes(i1).ChildNodes(j1).HasChildNodes Then
                                                                                For k1 = 0 To xInnerChildNode.ChildNodes(i1).ChildNodes(j1).ChildNodes.Count - 1
                                                                                    Dim xChildNode_Inner As XmlNode
                                                                                    xChildNode_Inner = xInnerChildNode.ChildNodes(i1).ChildNodes(j1).ChildNodes(k1)
                                                                                    Select Case xChildNode_Inner.Name.Replace(strVar, "")
                                                                                        Case "RevenueRecvdAdvance"
                                                                                            sprBSLiability_Sheet1.Cells(74, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "OtherAdvance"
                                                                                            ''Reading Other IAS details

                                                                                            ''Adding New Row

                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                ' Growth for an itemised advance, checked against
                                                                                                ' the shared index.
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If

                                                                                            With sprIASDetails_Sheet1
                                                                                                .Cells(iIASCount, 0).Text = xChildNode_Inner.ChildNodes(0).InnerText
                                                                                                .Cells(iIASCount, 1).Text = Val(xChildNode_Inner.ChildNodes(1).InnerText)
                                                                                                ' Advances are labelled from row 75, the same row
                                                                                                ' OthersAdvTotal fills below.
                                                                                                .Cells(iIASCount, 2).Text = sprBSLiability_Sheet1.Cells(75, 5).Tag
                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                            End With

                                                                                            iIASCount += 1

                                                                                        ' OthersAdvTotal, not OthersTotal, fills row 75;
                                                                                        ' OthersTotal in this group belongs to row 76.
                                                                                        Case "OthersAdvTotal"
                                                                                            sprBSLiability_Sheet1.Cells(75, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "Others"
                                                                                            ''Reading Other IAS details

                                                                                            ''Adding New Row

                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                ' Growth for an itemised Others entry; it follows
                                                                                                ' any advance records already written in this pass.
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If

                                                                                            With sprIASDetails_Sheet1
                                                                                                .Cells(iIASCount, 0).Text = xChildNode_Inner.ChildNodes(0).InnerText
                                                                                                .Cells(iIASCount, 1).Text = Val(xChildNode_Inner.ChildNodes(1).InnerText)
                                                                                                ' Label from liability row 76, column 5.
                                                                                                .Cells(iIASCount, 2).Text = sprBSLiability_Sheet1.Cells(76, 5).Tag
                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                            End With

                                                                                            iIASCount += 1

                                                                                        Case "OthersTotal"
                                                                                            sprBSLiability_Sheet1.Cells(76, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "TotalOthCurrLiab"
                                                                                            ' The other-current-liabilities total goes to row 77
                                                                                            ' as supplied.
                                                                                            sprBSLiability_Sheet1.Cells(77, iCol).Value = Val(xChildNode_Inner.InnerText)

                                                                                    End Select
                                                                                Next
                                                                            End If


                                                                        ' Current provisions fill rows 79 to 81, and
                                                                        ' OthersProvisions items here are labelled from row
                                                                        ' 80.
                                                                        Case "Provosions"
                                                                            If xInnerChildNode.ChildNodes(i1).ChildNodes(j1).HasChildNodes Then
                                                                                For k1 = 0 To xInnerChildNode.ChildNodes(i1).ChildNodes(j1).ChildNodes.Count - 1
                                                                                    Dim xChildNode_Inner As XmlNode
                                                                                    xChildNode_Inner = xInnerChildNode.ChildNodes(i1).ChildNodes(j1).ChildNodes(k1)
                                                                                    Select Case xChildNode_Inner.Name.Replace(strVar, "")
                                                                                        Case "ProvosionEmpBenft"
                                                                                            sprBSLiability_Sheet1.Cells(79, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "OthersProvisions"
                                                                                            ''Reading Other IAS details

                                                                                            ''Adding New Row

                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                ' Growth for a current provision item, same rule as
                                                                                                ' above.
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If

                                                                                            With sprIASDetails_Sheet1
                                                                                                .Cells(iIASCount, 0).Text = xChildNode_Inner.ChildNodes(0).InnerText
                                                                                                .Cells(iIASCount, 1).Text = Val(xChildNode_Inner.ChildNodes(1).InnerText)
                                                                                                ' Label from liability row 80, column 5, distinct
                                                                                                ' from the row 42 label used for non-current
                                                                                                ' provisions.
                                                                                                .Cells(iIASCount, 2).Text = sprBSLiability_Sheet1.Cells(80, 5).Tag
                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                            End With

                                                                                            iIASCount += 1

                                                                                        Case "OthersTotal"
                                                                                            sprBSLiability_Sheet1.Cells(80, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                        Case "TotalProvosions"
                                                                                            sprBSLiability_Sheet1.Cells(81, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' Rows 82 to 84 are single amounts read from the
                                                                        ' node itself. The overall equity-and-liabilities
                                                                        ' total for row 84 is expected inside the
                                                                        ' current-liabilities group.
                                                                        Case "CurrTaxLiabilities"
                                                                            sprBSLiability_Sheet1.Cells(82, iCol).Value = Val(xInnerChildNode.ChildNodes(i1).ChildNodes(j1).InnerText)
                                                                        Case "TotalCurrentLiab"
                                                                            sprBSLiability_Sheet1.Cells(83, iCol).Value = Val(xInnerChildNode.ChildNodes(i1).ChildNodes(j1).InnerText)
                                                                        Case "TotalEquityLiab"
                                                                            sprBSLiability_Sheet1.Cells(84, iCol).Value = Val(xInnerChildNode.ChildNodes(i1).ChildNodes(j1).InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        ' Everything under Assets goes to sprBSAsset_Sheet1, rows 2 to 116, column
                        ' iCol. Itemised records use the same column-5 Tag pairing as the
                        ' liability sheet.
                        Case "Assets"
                            If xChildNode.HasChildNodes Then
                                For kc = 0 To xChildNode.ChildNodes.Count - 1
                                    Dim xChildNodeInnerText As XmlNode
                                    xChildNodeInnerText = xChildNode.ChildNodes(kc)
                                    ' Asset groups are told apart by name, non-current or current;
                                    ' anything else at this level is ignored.
                                    Select Case xChildNodeInnerText.Name.Replace(strVar, "")
                                        ' Non-current assets fill rows 2 to 64.
                                        Case "NonCurrAssets"
                                            If xChildNodeInnerText.HasChildNodes Then
                                                For jc = 0 To xChildNodeInnerText.ChildNodes.Count - 1
                                                    Select Case xChildNodeInnerText.ChildNodes(jc).Name.Replace(strVar, "")
                                                        ' Plant, investment property, goodwill, other
                                                        ' intangible and biological lines are read by name
                                                        ' into rows 2 to 25. Rows 7, 12, 16 and 22 are not
                                                        ' written.
                                                        Case "PropertyPlantEquip"
                                                            If xChildNodeInnerText.ChildNodes(jc).HasChildNodes Then
                                                                ' Each child here is a single amount, except
                                                                ' FinancialAssets, which is a nested group walked
                                                                ' below.
                                                                For kcc = 0 To xChildNodeInnerText.ChildNodes(jc).ChildNodes.Count - 1
                                                                    Dim xChildNode_Inner As XmlNode
                                                                    xChildNode_Inner = xChildNodeInnerText.ChildNodes(jc).ChildNodes(kcc)
                                                                    Select Case xChildNode_Inner.Name.Replace(strVar, "")
                                                                        Case "GrossBlock"
                                                                            sprBSAsset_Sheet1.Cells(2, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "Depreciation"
                                                                            sprBSAsset_Sheet1.Cells(3, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "ImpairmentLosses"
                                                                            sprBSAsset_Sheet1.Cells(4, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "NetBlock"
                                                                            sprBSAsset_Sheet1.Cells(5, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "CapWrkProg"
                                                                            sprBSAsset_Sheet1.Cells(6, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "InvstPropGrossBlock"
                                                                            sprBSAsset_Sheet1.Cells(8, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "InvstPropDepreciation"
                                                                            sprBSAsset_Sheet1.Cells(9, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "InvstPropImprLosses"
                                                                            sprBSAsset_Sheet1.Cells(10, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "InvstPropNetBlock"
                                                                            sprBSAsset_Sheet1.Cells(11, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "GoodWlGrossBlock"
                                                                            sprBSAsset_Sheet1.Cells(13, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "GoodWlImprLosses"
                                                                            sprBSAsset_Sheet1.Cells(14, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "GoodWlNetBlock"
                                                                            sprBSAsset_Sheet1.Cells(15, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "OthIntAstGrossBlock"
                                                                            sprBSAsset_Sheet1.Cells(17, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "OthIntAstAmortisation"
                                                                            sprBSAsset_Sheet1.Cells(18, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "OthIntAstImprLosses"
                                                                            sprBSAsset_Sheet1.Cells(19, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "OthIntAstNetBlock"
                                                                            sprBSAsset_Sheet1.Cells(20, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "IntAstUndrDevlpmnt"
                                                                            sprBSAsset_Sheet1.Cells(21, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "BioAstGrossBlock"
                                                                            sprBSAsset_Sheet1.Cells(23, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "BioAstImprLosses"
                                                                            sprBSAsset_Sheet1.Cells(24, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        Case "BioAstNetBlock"
                                                                            sprBSAsset_Sheet1.Cells(25, iCol).Value = Val(xChildNode_Inner.InnerText)
                                                                        ' FinancialAssets is read as a child of
                                                                        ' PropertyPlantEquip. Non-current investments,
                                                                        ' receivables, loans, other assets and the total in
                                                                        ' rows 29 to 64 are imported only when nested there.
                                                                        Case "FinancialAssets"
                                                                            If xChildNode_Inner.HasChildNodes Then
                                                                                For kcz = 0 To xChildNode_Inner.ChildNodes.Count - 1
                                                                                    Select Case xChildNode_Inner.ChildNodes(kcz).Name.Replace(strVar, "")
                                                                                        ' Non-current investments fill rows 29 to 38 by
                                                                                        ' name, with OtherInvestment items labelled from row
                                                                                        ' 37.
                                                                                        Case "Investments"
                                                                                            If xChildNode_Inner.ChildNodes(kcz).HasChildNodes Then
                                                                                                For kczz = 0 To xChildNode_Inner.ChildNodes(kcz).ChildNodes.Count - 1
                                                                                                    Dim xFinAsstNode As XmlNode
                                                                                                    xFinAsstNode = xChildNode_Inner.ChildNodes(kcz).ChildNodes(kczz)
                                                                                                    Select Case xFinAsstNode.Name.Replace(strVar, "")
                                                                                                        Case "ListedEquities"
                                                                                                            sprBSAsset_Sheet1.Cells(29, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "UnListedEquities"
                                                                                                            sprBSAsset_Sheet1.Cells(30, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        ' A child named Total inside Investments goes to row
                                                                                                        ' 31.
                                                                                                        Case "Total"
                                                                                                            sprBSAsset_Sheet1.Cells(31, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "InvstPrfShares"
                                                                                                            sprBSAsset_Sheet1.Cells(32, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "InvstGovtTrust"
                                                                                                            sprBSAsset_Sheet1.Cells(33, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "InvstInDebenture"
                                                                                                            sprBSAsset_Sheet1.Cells(34, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "InvstInMutualFunds"
                                                                                                            sprBSAsset_Sheet1.Cells(35, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "InvstInPartnershpFirm"
                                                                                                            sprBSAsset_Sheet1.Cells(36, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "OtherInvestment"
                                                                                                            ''Reading Other IAS details

                                                                                                            ''Adding New Row

                                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                                ' Growth for an itemised investment; the shared
                                                                                                                ' index may already have moved past rows written for
                                                                                                                ' liability items.
                                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                                            End If

                                                                                                            With sprIASDetails_Sheet1
                                                                                                                .Cells(iIASCount, 0).Text = xFinAsstNode.ChildNodes(0).InnerText
                                                                                                                .Cells(iIASCount, 1).Text = Val(xFinAsstNode.ChildNodes(1).InnerText)
                                                                                                                ' Label from asset row 37, column 5, whose column
                                                                                                                ' iCol takes OthersTotal.
                                                                                                                .Cells(iIASCount, 2).Text = sprBSAsset_Sheet1.Cells(37, 5).Tag
                                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                                            End With

                                                                                                            iIASCount += 1


                                                                                                        Case "OthersTotal"
                                                                                                            sprBSAsset_Sheet1.Cells(37, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        ' Total non-current investments, row 38, as
                                                                                                        ' supplied.
                                                                                                        Case "TotalNonCurrentInvst"
                                                                                                            sprBSAsset_Sheet1.Cells(38, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                    End Select
                                                                                                Next
                                                                                            End If
                                                                                        ' Non-current trade receivables are positional: the
                                                                                        ' first four children fill rows 40 to 43.
                                                                                        Case "TradeReceivables"
                                                                                            sprBSAsset_Sheet1.Cells(40, iCol).Value = Val(xChildNode_Inner.ChildNodes(kcz).ChildNodes(0).InnerText)
                                                                                            sprBSAsset_Sheet1.Cells(41, iCol).Value = Val(xChildNode_Inner.ChildNodes(kcz).ChildNodes(1).InnerText)
                                                                                            sprBSAsset_Sheet1.Cells(42, iCol).Value = Val(xChildNode_Inner.ChildNodes(kcz).ChildNodes(2).InnerText)
                                                                                            sprBSAsset_Sheet1.Cells(43, iCol).Value = Val(xChildNode_Inner.ChildNodes(kcz).ChildNodes(3).InnerText)
                                                                                        ' Non-current loans fill rows 45 to 52, with row 49
                                                                                        ' not written. OtherLoans records are labelled from
                                                                                        ' row 47.
                                                                                        Case "Loans"
                                                                                            If xChildNode_Inner.ChildNodes(kcz).HasChildNodes Then
                                                                                                For kcn = 0 To xChildNode_Inner.ChildNodes(kcz).ChildNodes.Count - 1
                                                                                                    Dim xFinAsstNode As XmlNode
                                                                                                    xFinAsstNode = xChildNode_Inner.ChildNodes(kcz).ChildNodes(kcn)
                                                                                                    Select Case xFinAsstNode.Name.Replace(strVar, "")
                                                                                                        Case "SecurityDepsts"
                                                                                                            sprBSAsset_Sheet1.Cells(45, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "LoansRltdParties"
                                                                                                            sprBSAsset_Sheet1.Cells(46, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "OtherLoans"

                                                                                                            ''Reading Other IAS details

                                                                                                            ''Adding New Row

                                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                                ' Growth for an itemised non-current loan.
                                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                                            End If

                                                                                                            With sprIASDetails_Sheet1
                                                                                                                .Cells(iIASCount, 0).Text = xFinAsstNode.ChildNodes(0).InnerText
                                                                                                                .Cells(iIASCount, 1).Text = Val(xFinAsstNode.ChildNodes(1).InnerText)
                                                                                                                ' Label from asset row 47, column 5.
                                                                                                                .Cells(iIASCount, 2).Text = sprBSAsset_Sheet1.Cells(47, 5).Tag
                                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                                            End With

                                                                                                            iIASCount += 1

                                                                                                        Case "OthersTotal"
                                                                                                            sprBSAsset_Sheet1.Cells(47, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "TotalLoans"
                                                                                                            sprBSAsset_Sheet1.Cells(48, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "LoansBPPurpose"
                                                                                                            sprBSAsset_Sheet1.Cells(50, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "LoansNotBPPurpose"
                                                                                                            sprBSAsset_Sheet1.Cells(51, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "LoansToShrHolders"
                                                                                                            sprBSAsset_Sheet1.Cells(52, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                    End Select
                                                                                                Next
                                                                                            End If
                                                                                        ' Positional again: the first four children of
                                                                                        ' OtherFinacialAssets, matched as spelled, fill rows
                                                                                        ' 54 to 57.
                                                                                        Case "OtherFinacialAssets"
                                                                                            sprBSAsset_Sheet1.Cells(54, iCol).Value = Val(xChildNode_Inner.ChildNodes(kcz).ChildNodes(0).InnerText)
                                                                                            sprBSAsset_Sheet1.Cells(55, iCol).Value = Val(xChildNode_Inner.ChildNodes(kcz).ChildNodes(1).InnerText)
                                                                                            sprBSAsset_Sheet1.Cells(56, iCol).Value = Val(xChildNode_Inner.ChildNodes(kcz).ChildNodes(2).InnerText)
                                                                                            sprBSAsset_Sheet1.Cells(57, iCol).Value = Val(xChildNode_Inner.ChildNodes(kcz).ChildNodes(3).InnerText)
                                                                                        ' Other non-current assets fill rows 59 to 63, with
                                                                                        ' OtherNonCurrAsst items labelled from row 61.
                                                                                        Case "OtherNonCurrentAssets"
                                                                                            If xChildNode_Inner.ChildNodes(kcz).HasChildNodes Then
                                                                                                For kcnc = 0 To xChildNode_Inner.ChildNodes(kcz).ChildNodes.Count - 1
                                                                                                    Dim xFinAsstNode As XmlNode
                                                                                                    xFinAsstNode = xChildNode_Inner.ChildNodes(kcz).ChildNodes(kcnc)
                                                                                                    Select Case xFinAsstNode.Name.Replace(strVar, "")
                                                                                                        Case "CapitalAdvanc"
                                                                                                            sprBSAsset_Sheet1.Cells(59, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "AdvancOthCapital"
                                                                                                            sprBSAsset_Sheet1.Cells(60, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "OtherNonCurrAsst"

                                                                                                            ''Reading Other IAS details

                                                                                                            ''Adding New Row

                                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                                ' Growth for an itemised non-current asset.
                                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                                            End If

                                                                                                            With sprIASDetails_Sheet1
                                                                                                                .Cells(iIASCount, 0).Text = xFinAsstNode.ChildNodes(0).InnerText
                                                                                                                .Cells(iIASCount, 1).Text = Val(xFinAsstNode.ChildNodes(1).InnerText)
                                                                                                                ' Label from asset row 61, column 5.
                                                                                                                .Cells(iIASCount, 2).Text = sprBSAsset_Sheet1.Cells(61, 5).Tag
                                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                                            End With

                                                                                                            iIASCount += 1

                                                                                                        Case "OthersTotal"
                                                                                                            sprBSAsset_Sheet1.Cells(61, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "TotalNonCurrAsst"
                                                                                                            sprBSAsset_Sheet1.Cells(62, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                        Case "NonCurrAsstDueShrHldr"
                                                                                                            sprBSAsset_Sheet1.Cells(63, iCol).Value = Val(xFinAsstNode.InnerText)
                                                                                                    End Select
                                                                                                Next
                                                                                            End If
                                                                                        ' The non-current asset total for row 64 is read
                                                                                        ' from within the FinancialAssets group.
                                                                                        Case "TotalNonCurrntAsst"
                                                                                            sprBSAsset_Sheet1.Cells(64, iCol).Value = Val(xChildNode_Inner.ChildNodes(kcz).InnerText)
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                    End Select
                                                                Next
                                                            End If

                                                    End Select
                                                Next

                                            End If
                                        ' Current assets fill rows 67 to 116.
                                        Case "CurrentAssets"
                                            If xChildNodeInnerText.HasChildNodes Then
                                                For lcc = 0 To xChildNodeInnerText.ChildNodes.Count - 1
                                                    Select Case xChildNodeInnerText.ChildNodes(lcc).Name.Replace(strVar, "")
                                                        ' Inventories are positional: children 0 to 7 fill
                                                        ' rows 67 to 74 in order. A shorter list leaves the
                                                        ' trailing rows unchanged.
                                                        Case "Inventories"
                                                            sprBSAsset_Sheet1.Cells(67, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(0).InnerText)
                                                            sprBSAsset_Sheet1.Cells(68, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(1).InnerText)
                                                            sprBSAsset_Sheet1.Cells(69, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(2).InnerText)
                                                            sprBSAsset_Sheet1.Cells(70, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(3).InnerText)
                                                            sprBSAsset_Sheet1.Cells(71, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(4).InnerText)
                                                            sprBSAsset_Sheet1.Cells(72, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(5).InnerText)
                                                            sprBSAsset_Sheet1.Cells(73, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(6).InnerText)
                                                            sprBSAsset_Sheet1.Cells(74, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(7).InnerText)
                                                        ' Current financial assets fill rows 78 to 110 and
                                                        ' mix positional and named groups.
                                                        Case "FinancialAssets"

                                                            If xChildNodeInnerText.ChildNodes(lcc).HasChildNodes Then
                                                                For lkcc = 0 To xChildNodeInnerText.ChildNodes(lcc).ChildNodes.Count - 1
                                                                    Dim xChildNode_Inner As XmlNode
                                                                    xChildNode_Inner = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc)
                                                                    Select Case xChildNode_Inner.Name.Replace(strVar, "")
                                                                        ' Current investments are positional: ten children,
                                                                        ' 0 to 9, fill rows 78 to 87.
                                                                        Case "Investments"
                                                                            sprBSAsset_Sheet1.Cells(78, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(0).InnerText)
                                                                            sprBSAsset_Sheet1.Cells(79, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(1).InnerText)
                                                                            sprBSAsset_Sheet1.Cells(80, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(2).InnerText)
                                                                            sprBSAsset_Sheet1.Cells(81, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(3).InnerText)
                                                                            sprBSAsset_Sheet1.Cells(82, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(4).InnerText)
                                                                            sprBSAsset_Sheet1.Cells(83, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(5).InnerText)
                                                                            sprBSAsset_Sheet1.Cells(84, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(6).InnerText)
                                                                            sprBSAsset_Sheet1.Cells(85, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(7).InnerText)
                                                                            sprBSAsset_Sheet1.Cells(86, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(8).InnerText)
                                                                            sprBSAsset_Sheet1.Cells(87, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(9).InnerText)
                                                                        ' Current trade receivables: the first four children
                                                                        ' fill rows 89 to 92.
                                                                        Case "TradeReceivables"
                                                                            sprBSAsset_Sheet1.Cells(89, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(0).InnerText)
                                                                            sprBSAsset_Sheet1.Cells(90, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(1).InnerText)
                                                                            sprBSAsset_Sheet1.Cells(91, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(2).InnerText)
                                                                            sprBSAsset_Sheet1.Cells(92, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(3).InnerText)
                                                                        ' Cash and equivalents fill rows 94 to 99. Unlike
                                                                        ' most branches, these cells receive the element
                                                                        ' text as is, without Val, so "1,000" stays the
                                                                        ' string "1,000" instead of becoming 1.
                                                                        Case "CashEquivalents"
                                                                            If xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).HasChildNodes Then
                                                                                For lkccz = 0 To xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes.Count - 1
                                                                                    Select Case xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lkccz).Name.Replace(strVar, "")
                                                                                        Case "BalancesWithBanks"
                                                                                            sprBSAsset_Sheet1.Cells(94, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lkccz).InnerText
                                                                                        Case "ChequeDraftsInHand"
                                                                                            sprBSAsset_Sheet1.Cells(95, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lkccz).InnerText
                                                                                        Case "CashOnHand"
                                                                                            sprBSAsset_Sheet1.Cells(96, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lkccz).InnerText
                                                                                        ' OtherCashDtls items are appended and labelled from
                                                                                        ' asset row 97; their amount column is still parsed
                                                                                        ' with Val.
                                                                                        Case "OtherCashDtls"
                                                                                            ''Reading Other IAS details

                                                                                            ''Adding New Row

                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                ' Growth for an itemised cash entry.
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If

                                                                                            With sprIASDetails_Sheet1
                                                                                                ' As in every other itemised record, the description
                                                                                                ' is the first child and the amount the second.
                                                                                                .Cells(iIASCount, 0).Text = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lkccz).ChildNodes(0).InnerText
                                                                                                .Cells(iIASCount, 1).Text = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lkccz).ChildNodes(1).InnerText)
                                                                                                .Cells(iIASCount, 2).Text = sprBSAsset_Sheet1.Cells(97, 5).Tag
                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                            End With

                                                                                            iIASCount += 1

                                                                                        Case "OthersTotal"
                                                                                            sprBSAsset_Sheet1.Cells(97, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lkccz).InnerText
                                                                                        Case "TotalCashEquivalents"
                                                                                            sprBSAsset_Sheet1.Cells(98, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lkccz).InnerText
                                                                                        Case "BankBalanceOther"
                                                                                            sprBSAsset_Sheet1.Cells(99, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lkccz).InnerText
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' Current loans fill rows 101 to 108 as raw text,
                                                                        ' with row 105 not written. OtherLoans items are
                                                                        ' labelled from row 103.
                                                                        Case "Loans"
                                                                            If xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).HasChildNodes Then
                                                                                For lknc = 0 To xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes.Count - 1
                                                                                    Select Case xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknc).Name.Replace(strVar, "")
                                                                                        Case "SecurityDepsts"
                                                                                            sprBSAsset_Sheet1.Cells(101, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknc).InnerText
                                                                                        Case "LoansRltdParties"
                                                                                            sprBSAsset_Sheet1.Cells(102, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknc).InnerText
                                                                                        Case "OtherLoans"
                                                                                            ''Reading Other IAS details

                                                                                            ''Adding New Row

                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                ' Growth for an itemised current loan.
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If

                                                                                            With sprIASDetails_Sheet1
                                                                                                .Cells(iIASCount, 0).Text = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknc).ChildNodes(0).InnerText
                                                                                                .Cells(iIASCount, 1).Text = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknc).ChildNodes(1).InnerText)
                                                                                                ' Label from asset row 103, column 5.
                                                                                                .Cells(iIASCount, 2).Text = sprBSAsset_Sheet1.Cells(103, 5).Tag
                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                            End With

                                                                                            iIASCount += 1

                                                                                        Case "OthersTotal"
                                                                                            sprBSAsset_Sheet1.Cells(103, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknc).InnerText
                                                                                        Case "TotalLoans"
                                                                                            sprBSAsset_Sheet1.Cells(104, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknc).InnerText
                                                                                        Case "LoansBPPurpose"
                                                                                            sprBSAsset_Sheet1.Cells(106, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknc).InnerText
                                                                                        Case "LoansNotBPPurpose"
                                                                                            sprBSAsset_Sheet1.Cells(107, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknc).InnerText
                                                                                        Case "LoansToShrHolders"
                                                                                            sprBSAsset_Sheet1.Cells(108, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknc).InnerText
                                                                                    End Select
                                                                                Next
                                                                            End If
                                                                        ' These three single amounts, rows 109 to 111, are
                                                                        ' parsed with Val again.
                                                                        Case "OtherFinancialAsst"
                                                                            sprBSAsset_Sheet1.Cells(109, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).InnerText)
                                                                        Case "TotalFinancialAsst"
                                                                            sprBSAsset_Sheet1.Cells(110, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).InnerText)
                                                                        Case "CurrentTaxAsst"
                                                                            sprBSAsset_Sheet1.Cells(111, iCol).Value = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).InnerText)
                                                                        ' Other current assets fill rows 113 to 116 as raw
                                                                        ' text. OthersCurrentAssts items are labelled from
                                                                        ' row 114, and the current-assets total for row 116
                                                                        ' is expected inside this group.
                                                                        Case "OtherCurrentAssets"
                                                                            If xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).HasChildNodes Then
                                                                                For lknce = 0 To xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes.Count - 1
                                                                                    Select Case xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknce).Name.Replace(strVar, "")
                                                                                        Case "AdvancOthCapital"
                                                                                            sprBSAsset_Sheet1.Cells(113, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknce).InnerText
                                                                                        Case "OthersCurrentAssts"
                                                                                            ''Reading Other IAS details

                                                                                            ''Adding New Row

                                                                                            If iIASCount >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                                ' Growth for the last kind of itemised record
                                                                                                ' handled here.
                                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                                            End If

                                                                                            With sprIASDetails_Sheet1
                                                                                                .Cells(iIASCount, 0).Text = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknce).ChildNodes(0).InnerText
                                                                                                .Cells(iIASCount, 1).Text = Val(xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknce).ChildNodes(1).InnerText)
                                                                                                ' Label from asset row 114, column 5.
                                                                                                .Cells(iIASCount, 2).Text = sprBSAsset_Sheet1.Cells(114, 5).Tag
                                                                                                .Cells(iIASCount, 3).Text = "IASBS"
                                                                                            End With

                                                                                            iIASCount += 1

                                                                                        Case "OthersTotal"
                                                                                            sprBSAsset_Sheet1.Cells(114, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknce).InnerText
                                                                                        Case "TotalOthCurrentAsst"
                                                                                            sprBSAsset_Sheet1.Cells(115, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknce).InnerText
                                                                                        Case "TotalCurrAsst"
                                                                                            sprBSAsset_Sheet1.Cells(116, iCol).Value = xChildNodeInnerText.ChildNodes(lcc).ChildNodes(lkcc).ChildNodes(lknce).InnerText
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
        ' Both change handlers run once, after every cell and IAS row has been written, so
        ' whatever they derive from the grids sees the whole import. Each is passed Nothing for
        ' sender and event arguments, so neither may rely on those.
        sprBSAsset_Change(Nothing, Nothing)
        sprBSLiability_Change(Nothing, Nothing)

    End Sub
End Class
