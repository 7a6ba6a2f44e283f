' Loads the capital-gains section of an XML return into this form's grids and text boxes. One
' method finds a root element by prefix and name, walks its direct children, and sends each known
' section to its own display: gain sections go to two sibling import methods, deduction details go
' to six deduction grids, current-year loss set-off goes to a fixed-position loss grid, and
' accrual-period amounts go to a period grid. Values are copied as text, except dates, which are
' re-rendered as day/month/year. Errors are passed over one statement at a time. After the walk,
' the six deduction grids' change handlers are called so they run against the imported rows.
Imports System.Xml


Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is returned; the only effects are writes to form controls. strVar is put in front of
    ''' RootNodeName in the XPath and is removed from every child name before matching, so the same
    ''' case labels work whether or not the file uses it. nsmgr has to resolve any namespace prefix
    ''' that the XPath ends up containing. If it cannot, SelectSingleNode raises an error, the
    ''' assignment is skipped, ParentNode stays Nothing, and the method exits without changing
    ''' anything.
    ''' </summary>
    Private Sub ImportScheduleCGFor23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' From here on, a runtime error skips only the statement that raised it. An unparseable
        ' date, a missing positional child, or a Nothing node therefore leaves that one cell or
        ' text box unchanged, and the import goes on with the next statement. A partly imported
        ' file looks the same to the caller as a complete one.
        On Error Resume Next
        ' The leading "//" searches the whole document rather than just the top level, and only
        ' the first match in document order is used. Any later element with the same name is
        ' ignored.
        Dim ParentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Returning here also skips the six change-handler calls at the end, so the grids and
        ' their handlers are untouched when the section is absent.
        If ParentNode Is Nothing Then Exit Sub
        ' An element with no children skips straight to the change-handler calls, which still run.
        If ParentNode.HasChildNodes Then
            Dim ChildNode As XmlNode
            ' Only direct children of the root are visited. Comment or text nodes in ChildNodes
            ' have names such as "#comment" or "#text", which match no case and are passed over.
            For itr As Integer = 0 To ParentNode.ChildNodes.Count - 1
                ChildNode = ParentNode.ChildNodes(itr)
                If Not ChildNode Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not just a leading
                    ' one. The case labels are therefore bare element names compared exactly, with
                    ' case sensitivity.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "ShortTermCapGain"
                            ' The callee gets the whole document, the prefix and the element name
                            ' instead of this child node, so it locates its own section. Which
                            ' element it finds is decided there, not by this loop's position.
                            ImportShortTermCapGainFor23(XmlDoc, strVar, "ShortTermCapGain", nsmgr)
                        Case "LongTermCapGain"
                            ' Handed off in the same way as the short-term section: the document,
                            ' prefix and name are passed, not the node being visited.
                            ImportLongTermCapGain23(XmlDoc, strVar, "LongTermCapGain", nsmgr)
                        Case "IncChargeableHeadCapGain"
                            ' The total is copied verbatim. No numeric check or formatting is
                            ' applied, so whatever text the element holds, including nested text,
                            ' appears in the box.
                            txtTotalCG.Text = ChildNode.InnerText
                        Case "DeducClaimInfo"
                            ' DeducClaimInfo holds one child per deduction kind plus a total. Each
                            ' kind has its own grid, and each grid's columns follow the field
                            ' names matched below, not their order in the file.
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode1 As XmlNode
                                For itr1 = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(itr1)
                                    If Not ChildNode1 Is Nothing Then
                                        ' Row cursor for whichever deduction grid the current
                                        ' child targets. It is declared with an initializer inside
                                        ' the loop body, so it starts at 0 again for every child
                                        ' of DeducClaimInfo.
                                        Dim intI As Int16 = 0
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            ' 54B layout: column 0 is the transfer date, 1 the
                                            ' cost of the new land, 2 the purchase date, 3 the
                                            ' amount deposited and 4 the amount deducted. Fields
                                            ' with other names are skipped.
                                            Case "DeducClaimDtlsUs54B"
                                                For itr2 = 0 To ChildNode1.ChildNodes.Count - 1
                                                    ' Grows the grid when row intI already exists, that
                                                    ' is, when intI is at or below the last index. With
                                                    ' RowCount 1 and intI 0, 0 <= 0 holds and RowCount
                                                    ' becomes 2. The test sits inside the per-field
                                                    ' loop, so it is evaluated once for each field of
                                                    ' the block.
                                                    If intI <= (sprCGDeduction54B_Sheet1.RowCount - 1) Then
                                                        sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1
                                                    End If
                                                    Select Case ChildNode1.ChildNodes(itr2).Name.Replace(strVar, "")
                                                        Case "DateofTransfer"
                                                            ' CDate parses the element text using the current
                                                            ' culture's rules, and Format writes it back as
                                                            ' day/month/year. For example, "2023-06-15" is shown
                                                            ' as "15/06/2023". Text that CDate cannot parse
                                                            ' raises an error, and the cell keeps its previous
                                                            ' text.
                                                            sprCGDeduction54B_Sheet1.Cells(intI, 0).Text = Format(CDate(ChildNode1.ChildNodes(itr2).InnerText), "dd/MM/yyyy")
                                                        Case "CostofNewAgriLand"
                                                            ' Amounts are stored as the raw element text. Any
                                                            ' later arithmetic on the grid depends on that text
                                                            ' being numeric.
                                                            sprCGDeduction54B_Sheet1.Cells(intI, 1).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                        Case "DateofPurchase"
                                                            sprCGDeduction54B_Sheet1.Cells(intI, 2).Text = Format(CDate(ChildNode1.ChildNodes(itr2).InnerText), "dd/MM/yyyy")
                                                        Case "AmtDeposited"
                                                            sprCGDeduction54B_Sheet1.Cells(intI, 3).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                        Case "AmtDeducted"
                                                            sprCGDeduction54B_Sheet1.Cells(intI, 4).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                                ' Advances the row cursor after all fields of this
                                                ' block have been written.
                                                intI = intI + 1
                                            ' 54D uses the same five-column layout as 54B on its
                                            ' own grid, except that column 0 holds the acquisition
                                            ' date and column 1 the cost of the new land or
                                            ' building.
                                            Case "DeducClaimDtlsUs54D"
                                                For itr2 = 0 To ChildNode1.ChildNodes.Count - 1
                                                    If intI <= (sprCGDeduction54D_Sheet1.RowCount - 1) Then
                                                        sprCGDeduction54D_Sheet1.RowCount = sprCGDeduction54D_Sheet1.RowCount + 1
                                                    End If
                                                    Select Case ChildNode1.ChildNodes(itr2).Name.Replace(strVar, "")
                                                        Case "DateofAcquisition"
                                                            sprCGDeduction54D_Sheet1.Cells(intI, 0).Text = Format(CDate(ChildNode1.ChildNodes(itr2).InnerText), "dd/MM/yyyy")
                                                        Case "CostofNewLandBuilding"
                                                            sprCGDeduction54D_Sheet1.Cells(intI, 1).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                        Case "DateofPurchase"
                                                            sprCGDeduction54D_Sheet1.Cells(intI, 2).Text = Format(CDate(ChildNode1.ChildNodes(itr2).InnerText), "dd/MM/yyyy")
                                                        Case "AmtDeposited"
                                                            sprCGDeduction54D_Sheet1.Cells(intI, 3).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                        Case "AmtDeducted"
                                                            sprCGDeduction54D_Sheet1.Cells(intI, 4).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                                intI = intI + 1
                                            ' 54EC has four columns and no deposit field. Column 0
                                            ' is the transfer date, 1 the amount invested, 2 the
                                            ' investment date and 3 the amount deducted.
                                            Case "DeducClaimDtlsUs54EC"
                                                For itr2 = 0 To ChildNode1.ChildNodes.Count - 1
                                                    If intI <= (sprCGDeduction54EC_Sheet1.RowCount - 1) Then
                                                        sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1
                                                    End If
                                                    Select Case ChildNode1.ChildNodes(itr2).Name.Replace(strVar, "")
                                                        Case "DateofTransfer"
                                                            sprCGDeduction54EC_Sheet1.Cells(intI, 0).Text = Format(CDate(ChildNode1.ChildNodes(itr2).InnerText), "dd/MM/yyyy")
                                                        Case "AmtInvested"
                                                            sprCGDeduction54EC_Sheet1.Cells(intI, 1).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                        Case "DateofInvestment"
                                                            sprCGDeduction54EC_Sheet1.Cells(intI, 2).Text = Format(CDate(ChildNode1.ChildNodes(itr2).InnerText), "dd/MM/yyyy")
                                                        Case "AmtDeducted"
                                                            sprCGDeduction54EC_Sheet1.Cells(intI, 3).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                                intI = intI + 1
                                            ' 54EE uses exactly the 54EC field names and
                                            ' four-column layout, but writes to its own grid.
                                            Case "DeducClaimDtlsUs54EE"
                                                For itr2 = 0 To ChildNode1.ChildNodes.Count - 1
                                                    If intI <= (sprCGDeduction54EE_Sheet1.RowCount - 1) Then
                                                        sprCGDeduction54EE_Sheet1.RowCount = sprCGDeduction54EE_Sheet1.RowCount + 1
                                                    End If
                                                    Select Case ChildNode1.ChildNodes(itr2).Name.Replace(strVar, "")
                                                        Case "DateofTransfer"
                                                            sprCGDeduction54EE_Sheet1.Cells(intI, 0).Text = Format(CDate(ChildNode1.ChildNodes(itr2).InnerText), "dd/MM/yyyy")
                                                        Case "AmtInvested"
                                                            sprCGDeduction54EE_Sheet1.Cells(intI, 1).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                        Case "DateofInvestment"
                                                            sprCGDeduction54EE_Sheet1.Cells(intI, 2).Text = Format(CDate(ChildNode1.ChildNodes(itr2).InnerText), "dd/MM/yyyy")
                                                        Case "AmtDeducted"
                                                            sprCGDeduction54EE_Sheet1.Cells(intI, 3).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                                intI = intI + 1
                                            ' Case labels compare whole strings, so this branch
                                            ' never catches the 54GA element that follows. Its
                                            ' five-column layout matches 54B, with the cost of the
                                            ' new asset in column 1.
                                            Case "DeducClaimDtlsUs54G"
                                                For itr2 = 0 To ChildNode1.ChildNodes.Count - 1
                                                    If intI <= (sprCGDeduction54G_Sheet1.RowCount - 1) Then
                                                        sprCGDeduction54G_Sheet1.RowCount = sprCGDeduction54G_Sheet1.RowCount + 1
                                                    End If
                                                    Select Case ChildNode1.ChildNodes(itr2).Name.Replace(strVar, "")
                                                        Case "DateofTransfer"
                                                            sprCGDeduction54G_Sheet1.Cells(intI, 0).Text = Format(CDate(ChildNode1.ChildNodes(itr2).InnerText), "dd/MM/yyyy")
                                                        Case "CostofNewAsset"
                                                            sprCGDeduction54G_Sheet1.Cells(intI, 1).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                        Case "DateofPurchase"
                                                            sprCGDeduction54G_Sheet1.Cells(intI, 2).Text = Format(CDate(ChildNode1.ChildNodes(itr2).InnerText), "dd/MM/yyyy")
                                                        Case "AmtDeposited"
                                                            sprCGDeduction54G_Sheet1.Cells(intI, 3).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                        Case "AmtDeducted"
                                                            sprCGDeduction54G_Sheet1.Cells(intI, 4).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                                intI = intI + 1
                                            ' Same five columns and field names as 54G, written to
                                            ' a separate grid.
                                            Case "DeducClaimDtlsUs54GA"
                                                For itr2 = 0 To ChildNode1.ChildNodes.Count - 1
                                                    If intI <= (sprCGDeduction54GA_Sheet1.RowCount - 1) Then
                                                        sprCGDeduction54GA_Sheet1.RowCount = sprCGDeduction54GA_Sheet1.RowCount + 1
                                                    End If
                                                    Select Case ChildNode1.ChildNodes(itr2).Name.Replace(strVar, "")
                                                        Case "DateofTransfer"
                                                            sprCGDeduction54GA_Sheet1.Cells(intI, 0).Text = Format(CDate(ChildNode1.ChildNodes(itr2).InnerText), "dd/MM/yyyy")
                                                        Case "CostofNewAsset"
                                                            sprCGDeduction54GA_Sheet1.Cells(intI, 1).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                        Case "DateofPurchase"
                                                            sprCGDeduction54GA_Sheet1.Cells(intI, 2).Text = Format(CDate(ChildNode1.ChildNodes(itr2).InnerText), "dd/MM/yyyy")
                                                        Case "AmtDeposited"
                                                            sprCGDeduction54GA_Sheet1.Cells(intI, 3).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                        Case "AmtDeducted"
                                                            sprCGDeduction54GA_Sheet1.Cells(intI, 4).Text = ChildNode1.ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                                intI = intI + 1
                                            ' The total deduction is copied as-is. It is not
                                            ' checked against the sum of the grid rows.
                                            Case "TotDeductClaim"
                                                txtTotalDeductClaim.Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Unlike the deduction blocks, the loss set-off rows are read by child
                        ' position, not by child name. The file must list each row's fields in the
                        ' expected order, or values land in the wrong columns.
                        Case "CurrYrLosses"
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode1 As XmlNode
                                For itr1 = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(itr1)
                                    If Not ChildNode1 Is Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            ' Position 0 of each loss row is never read; positions
                                            ' 1 onward feed the grid. Here positions 1 to 7 go to
                                            ' columns 3 to 9 of row 0, so position 4 lands in
                                            ' column 6. A row with fewer children raises an error
                                            ' on the first missing position, and the remaining
                                            ' cells stay as they were.
                                            Case "InLossSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ChildNode1.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ChildNode1.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ChildNode1.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ChildNode1.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ChildNode1.ChildNodes(5).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 8).Text = ChildNode1.ChildNodes(6).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 9).Text = ChildNode1.ChildNodes(7).InnerText
                                            ' Short-term rows 1 to 4 fill columns 2 to 6 except
                                            ' the column numbered two more than the row, then
                                            ' column 10. Row 1 therefore skips column 3. This
                                            ' block and the next are checked for children first,
                                            ' so an empty element leaves its row untouched.
                                            Case "InStcg15Per"
                                                If ChildNode1.HasChildNodes Then
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ChildNode1.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 4).Text = ChildNode1.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Text = ChildNode1.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 6).Text = ChildNode1.ChildNodes(4).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 10).Text = ChildNode1.ChildNodes(5).InnerText
                                                End If
                                            ' Row 2 writes columns 2, 3, 5 and 6 and leaves column
                                            ' 4 alone, then takes position 5 into column 10.
                                            Case "InStcg30Per"
                                                If ChildNode1.HasChildNodes Then
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ChildNode1.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 3).Text = ChildNode1.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 5).Text = ChildNode1.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 6).Text = ChildNode1.ChildNodes(4).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 10).Text = ChildNode1.ChildNodes(5).InnerText
                                                End If
                                            ' No child check here. An empty element fails on the
                                            ' first read and leaves row 3 unchanged. Row 3 writes
                                            ' columns 2, 3, 4 and 6, skipping 5, plus column 10.
                                            Case "InStcgAppRate"
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ChildNode1.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 3).Text = ChildNode1.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 4).Text = ChildNode1.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 6).Text = ChildNode1.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 10).Text = ChildNode1.ChildNodes(5).InnerText
                                            ' Row 4 writes columns 2 to 5, skips 6, and puts
                                            ' position 5 into column 10.
                                            Case "InStcgDTAARate"
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ChildNode1.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 3).Text = ChildNode1.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 4).Text = ChildNode1.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 5).Text = ChildNode1.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 10).Text = ChildNode1.ChildNodes(5).InnerText
                                            ' Long-term rows reach further right. Row 5 reads
                                            ' seven positions into columns 2 to 6 and 8, skips
                                            ' column 7, and puts the last position into column 10.
                                            Case "InLtcg10Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ChildNode1.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 3).Text = ChildNode1.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 4).Text = ChildNode1.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 5).Text = ChildNode1.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Text = ChildNode1.ChildNodes(5).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 8).Text = ChildNode1.ChildNodes(6).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 10).Text = ChildNode1.ChildNodes(7).InnerText
                                            ' Row 6 reads seven positions into columns 2 to 7,
                                            ' skips column 8, and puts the last position into
                                            ' column 10.
                                            Case "InLtcg20Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 2).Text = ChildNode1.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 3).Text = ChildNode1.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 4).Text = ChildNode1.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 5).Text = ChildNode1.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 6).Text = ChildNode1.ChildNodes(5).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 7).Text = ChildNode1.ChildNodes(6).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 10).Text = ChildNode1.ChildNodes(7).InnerText
                                            ' This is the only loss row with eight data positions.
                                            ' Columns 2 to 8 are filled, column 9 is skipped, and
                                            ' position 8 goes to column 10.
                                            Case "InLtcgDTAARate"
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 2).Text = ChildNode1.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 3).Text = ChildNode1.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 4).Text = ChildNode1.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 5).Text = ChildNode1.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 6).Text = ChildNode1.ChildNodes(5).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 7).Text = ChildNode1.ChildNodes(6).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 8).Text = ChildNode1.ChildNodes(7).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 10).Text = ChildNode1.ChildNodes(8).InnerText
                                            ' The total row uses the same columns as row 0:
                                            ' positions 1 to 7 go to columns 3 to 9, and columns 2
                                            ' and 10 are not touched.
                                            Case "TotLossSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(8, 3).Text = ChildNode1.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(8, 4).Text = ChildNode1.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(8, 5).Text = ChildNode1.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(8, 6).Text = ChildNode1.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(8, 7).Text = ChildNode1.ChildNodes(5).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(8, 8).Text = ChildNode1.ChildNodes(6).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(8, 9).Text = ChildNode1.ChildNodes(7).InnerText
                                            ' The remaining-loss row follows the same
                                            ' position-to-column mapping as the total row, in row
                                            ' 9.
                                            Case "LossRemainSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(9, 3).Text = ChildNode1.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(9, 4).Text = ChildNode1.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(9, 5).Text = ChildNode1.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(9, 6).Text = ChildNode1.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(9, 7).Text = ChildNode1.ChildNodes(5).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(9, 8).Text = ChildNode1.ChildNodes(6).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(9, 9).Text = ChildNode1.ChildNodes(7).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Accrual amounts fill rows 0 to 6 of the period grid, one row per
                        ' category: 15 percent, 30 percent, applicable rate and DTAA rate
                        ' short-term, then 10 percent, 20 percent and DTAA rate long-term. Within
                        ' a row, cells are chosen by element name, so period order in the file
                        ' does not matter.
                        Case "AccruOrRecOfCG"
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode1 As XmlNode
                                For itr1 = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(itr1)
                                    If Not ChildNode1 Is Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "ShortTermUnder15Per"
                                                ' Only the first child of the category element is
                                                ' read; any siblings after it are ignored. Its
                                                ' children are the period amounts.
                                                For itr2 = 0 To ChildNode1.ChildNodes(0).ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(0).ChildNodes(itr2).Name.Replace(strVar, "")
                                                        ' The five period names map to columns 1 to 5 in
                                                        ' calendar order within the year. A period that is
                                                        ' missing from the file leaves its cell unchanged,
                                                        ' and unknown names are ignored.
                                                        Case "Upto15Of6"
                                                            sprSetOffCY_Sheet1.Cells(0, 1).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Upto15Of9"
                                                            sprSetOffCY_Sheet1.Cells(0, 2).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of9To15Of12"
                                                            sprSetOffCY_Sheet1.Cells(0, 3).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of12To15Of3"
                                                            sprSetOffCY_Sheet1.Cells(0, 4).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of3To31Of3"
                                                            sprSetOffCY_Sheet1.Cells(0, 5).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                            ' Same five period columns as row 0, written to row 1.
                                            Case "ShortTermUnder30Per"
                                                For itr2 = 0 To ChildNode1.ChildNodes(0).ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(0).ChildNodes(itr2).Name.Replace(strVar, "")
                                                        Case "Upto15Of6"
                                                            sprSetOffCY_Sheet1.Cells(1, 1).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Upto15Of9"
                                                            sprSetOffCY_Sheet1.Cells(1, 2).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of9To15Of12"
                                                            sprSetOffCY_Sheet1.Cells(1, 3).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of12To15Of3"
                                                            sprSetOffCY_Sheet1.Cells(1, 4).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of3To31Of3"
                                                            sprSetOffCY_Sheet1.Cells(1, 5).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                            ' Row 2 of the period grid, with the same
                                            ' name-to-column mapping.
                                            Case "ShortTermUnderAppRate"
                                                For itr2 = 0 To ChildNode1.ChildNodes(0).ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(0).ChildNodes(itr2).Name.Replace(strVar, "")
                                                        Case "Upto15Of6"
                                                            sprSetOffCY_Sheet1.Cells(2, 1).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Upto15Of9"
                                                            sprSetOffCY_Sheet1.Cells(2, 2).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of9To15Of12"
                                                            sprSetOffCY_Sheet1.Cells(2, 3).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of12To15Of3"
                                                            sprSetOffCY_Sheet1.Cells(2, 4).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of3To31Of3"
                                                            sprSetOffCY_Sheet1.Cells(2, 5).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                            ' Row 3, the last short-term row, with the same
                                            ' mapping.
                                            Case "ShortTermUnderDTAARate"
                                                For itr2 = 0 To ChildNode1.ChildNodes(0).ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(0).ChildNodes(itr2).Name.Replace(strVar, "")
                                                        Case "Upto15Of6"
                                                            sprSetOffCY_Sheet1.Cells(3, 1).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Upto15Of9"
                                                            sprSetOffCY_Sheet1.Cells(3, 2).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of9To15Of12"
                                                            sprSetOffCY_Sheet1.Cells(3, 3).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of12To15Of3"
                                                            sprSetOffCY_Sheet1.Cells(3, 4).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of3To31Of3"
                                                            sprSetOffCY_Sheet1.Cells(3, 5).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                            ' Long-term categories start at row 4 and use the same
                                            ' period columns.
                                            Case "LongTermUnder10Per"
                                                For itr2 = 0 To ChildNode1.ChildNodes(0).ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(0).ChildNodes(itr2).Name.Replace(strVar, "")
                                                        Case "Upto15Of6"
                                                            sprSetOffCY_Sheet1.Cells(4, 1).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Upto15Of9"
                                                            sprSetOffCY_Sheet1.Cells(4, 2).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of9To15Of12"
                                                            sprSetOffCY_Sheet1.Cells(4, 3).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of12To15Of3"
                                                            sprSetOffCY_Sheet1.Cells(4, 4).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of3To31Of3"
                                                            sprSetOffCY_Sheet1.Cells(4, 5).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                            ' Row 5, with the same mapping.
                                            Case "LongTermUnder20Per"
                                                For itr2 = 0 To ChildNode1.ChildNodes(0).ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(0).ChildNodes(itr2).Name.Replace(strVar, "")
                                                        Case "Upto15Of6"
                                                            sprSetOffCY_Sheet1.Cells(5, 1).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Upto15Of9"
                                                            sprSetOffCY_Sheet1.Cells(5, 2).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of9To15Of12"
                                                            sprSetOffCY_Sheet1.Cells(5, 3).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of12To15Of3"
                                                            sprSetOffCY_Sheet1.Cells(5, 4).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of3To31Of3"
                                                            sprSetOffCY_Sheet1.Cells(5, 5).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                            ' Row 6, the last row written in the period grid.
                                            Case "LongTermUnderDTAARate"
                                                For itr2 = 0 To ChildNode1.ChildNodes(0).ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(0).ChildNodes(itr2).Name.Replace(strVar, "")
                                                        Case "Upto15Of6"
                                                            sprSetOffCY_Sheet1.Cells(6, 1).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Upto15Of9"
                                                            sprSetOffCY_Sheet1.Cells(6, 2).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of9To15Of12"
                                                            sprSetOffCY_Sheet1.Cells(6, 3).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of12To15Of3"
                                                            sprSetOffCY_Sheet1.Cells(6, 4).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                        Case "Up16Of3To31Of3"
                                                            sprSetOffCY_Sheet1.Cells(6, 5).Text = ChildNode1.ChildNodes(0).ChildNodes(itr2).InnerText
                                                    End Select
                                                Next
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' Each deduction grid's change handler is called directly, with Nothing for both sender
        ' and event arguments, so the handlers must accept null arguments. These calls run
        ' whenever the root element was found, even if its children produced errors or nothing was
        ' imported.
        sprCGDeduction54B_Change(Nothing, Nothing)
        sprCGDeduction54EC_Change(Nothing, Nothing)
        sprCGDeduction54EE_Change(Nothing, Nothing)
        sprCGDeduction54G_Change(Nothing, Nothing)
        sprCGDeduction54GA_Change(Nothing, Nothing)
        ' The 54D handler runs last, after the other five, not in the order the deduction blocks
        ' are parsed.
        sprCGDeduction54D_Change(Nothing, Nothing)
    End Sub

End Class
