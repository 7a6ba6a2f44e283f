' Copies the long-term capital gain section of an XML return document into grid sheets on the
' form. The method finds that section by an XPath query built from the prefix strVar, walks its
' child elements, and strips strVar from each element name to pick a branch. Most values pass
' through Val and go to fixed rows of sprLTCG_Sheet1 in column 4. Repeating detail blocks move one
' column to the right for each block, and list entries become rows of the sprDeduct sheets. After
' the walk, four button click handlers are called on the filled grids, and any error along the way
' is skipped rather than raised.
Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "Import Point Wise"
    ''' <summary>
    ''' strVar is put in front of LongTermCapGain in the XPath query and is also removed from every
    ''' child's Name before matching. So it has to be the same prefix the document's element names
    ''' carry, and nsmgr has to be able to resolve it in the query. Element names without that
    ''' prefix fall through every Case and are ignored.
    ''' </summary>
    Private Sub ImportLongTermCapGainITR6(ByVal xmldoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any exception, such as reading ChildNodes(n) past the end of a short list and then its
        ' InnerText, moves execution on to the next statement. The cell it was filling keeps its
        ' old content and the import carries on, and the four click handlers at the end still run.
        On Error Resume Next
        ' ColIndex never changes, so every single-valued block writes to column 4. ColIndexSec112
        ' and ColindexSec115 also start at 4 but move right once per detail block. For example,
        ' three Proviso112Applicabledtls elements fill columns 4, 5 and 6.
        Dim ColIndex As Integer = 4, ColIndexSec112 As Integer = 4, ColindexSec115 As Integer = 4
        Dim RowIndex As Integer
        Dim RootNode As XmlNode
        ' The leading "//" searches the whole document and takes the first matching element at any
        ' depth. Any later LongTermCapGain elements are not read.
        RootNode = xmldoc.SelectSingleNode("//" & strVar & "LongTermCapGain", nsmgr)
        ' When the section is missing, the method returns before touching any grid, so the four
        ' click handlers at the end are not called either.
        If RootNode Is Nothing Then Exit Sub

        If RootNode.HasChildNodes Then
            Dim node As XmlNode
            For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                node = RootNode.ChildNodes(i)
                If node Is Nothing Then Continue For
                With node
                    ' Replace removes strVar wherever it occurs in the name, not only at the
                    ' start. With no Case Else, elements that match no name here are ignored.
                    Select Case node.Name.Replace(strVar, "")
                        ' Land and building sale values fill rows 2 to 12 of column ColIndex. Row
                        ' 5 is never written by this branch.
                        Case "SaleofLandBuild"
                            Dim childnode2, childnode3 As XmlNode
                            If node.HasChildNodes Then
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childnode2 = node.ChildNodes(j)
                                    If childnode2 Is Nothing Then Continue For
                                    With childnode2
                                        Select Case childnode2.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(2, ColIndex).Value = Val(childnode2.InnerText)
                                            Case "PropertyValuation"
                                                sprLTCG_Sheet1.Cells(3, ColIndex).Value = Val(childnode2.InnerText)
                                            Case "FullConsideration50C"
                                                sprLTCG_Sheet1.Cells(4, ColIndex).Value = Val(childnode2.InnerText)
                                            Case "DeductSec48"
                                                ' The four Sec48 deduction values are read by
                                                ' position, not by element name, so the first four
                                                ' children must come in the order that rows 6 to 9
                                                ' expect.
                                                sprLTCG_Sheet1.Cells(6, ColIndex).Value = Val(childnode2.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(7, ColIndex).Value = Val(childnode2.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(8, ColIndex).Value = Val(childnode2.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(9, ColIndex).Value = Val(childnode2.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(10, ColIndex).Value = Val(childnode2.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                ' Each child is either one detail entry or the grand
                                                ' total, and the children are told apart by name.
                                                If childnode2.HasChildNodes Then
                                                    For k As Integer = 0 To childnode2.ChildNodes.Count - 1
                                                        childnode3 = childnode2.ChildNodes(k)
                                                        Select Case childnode3.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' k counts every child of ExemptionOrDednUs54,
                                                                ' including the grand total, and is passed as the
                                                                ' target row of sprDeduct1_Sheet1. With children
                                                                ' [Dtls, Dtls, GrandTotal] the details land in rows
                                                                ' 0 and 1. If the total came first, they would land
                                                                ' in rows 1 and 2.
                                                                ImportCGDeduction(sprDeduct1_Sheet1, k, strVar, childnode3)
                                                            Case "ExemptionGrandTotal"
                                                                ' Row 11 becomes a button that shows the imported
                                                                ' total. An empty total shows "Details" instead,
                                                                ' while the stored Value becomes 0, because Val of
                                                                ' an empty string is 0.
                                                                Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If childnode3.InnerText = String.Empty Then
                                                                    btn.Text = "Details"
                                                                Else
                                                                    btn.Text = Val(childnode3.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(11, ColIndex).Value = Val(childnode3.InnerText)
                                                                sprLTCG_Sheet1.Cells(11, ColIndex).CellType = btn
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' If no grand total has filled row 11 by this point,
                                                ' it is set to 0 so that row is not left blank. This
                                                ' only helps when CapgainonAssets comes after
                                                ' ExemptionOrDednUs54 in the XML, because the check
                                                ' looks at what has been written so far.
                                                If sprLTCG_Sheet1.Cells(11, ColIndex).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(11, ColIndex).Value = 0
                                                End If
                                                ' Text is given the number that Val returns, so the
                                                ' cell shows its string form. For example, "1500.00"
                                                ' becomes "1500".
                                                sprLTCG_Sheet1.Cells(12, ColIndex).Text = Val(childnode2.InnerText)
                                        End Select
                                    End With
                                Next
                            End If
                        ' Slump sale values fill rows 14 to 18. The exemption here takes only the
                        ' first child's text, with no breakdown into a deduction sheet.
                        Case "SlumpSaleInLtcg"
                            Dim childnode2 As XmlNode
                            If node.HasChildNodes Then
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childnode2 = node.ChildNodes(j)
                                    If childnode2 Is Nothing Then Continue For
                                    With childnode2
                                        Select Case childnode2.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(14, ColIndex).Value = Val(childnode2.InnerText)
                                            Case "NetWorthOfDivision"
                                                sprLTCG_Sheet1.Cells(15, ColIndex).Value = Val(childnode2.InnerText)
                                            Case "SlumpBalance"
                                                sprLTCG_Sheet1.Cells(16, ColIndex).Value = Val(childnode2.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                ' ChildNodes(0) is the first child of whatever kind.
                                                ' A leading whitespace or comment node would be read
                                                ' instead of the amount.
                                                sprLTCG_Sheet1.Cells(17, ColIndex).Value = Val(childnode2.ChildNodes(0).InnerText)
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(18, ColIndex).Value = Val(childnode2.InnerText)
                                        End Select
                                    End With
                                Next
                            End If
                        ' Bond and debenture sale values fill rows 20 to 28, using the same layout
                        ' as the land block but without the exemption detail sheet. Row 21 is not
                        ' written.
                        Case "SaleofBondsDebntr"
                            Dim childnode2 As XmlNode
                            If node.HasChildNodes Then
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childnode2 = node.ChildNodes(j)
                                    If childnode2 Is Nothing Then Continue For
                                    With childnode2
                                        Select Case childnode2.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(20, ColIndex).Value = Val(childnode2.InnerText)
                                            Case "DeductSec48"
                                                ' Rows 22 to 25 are filled from the first four
                                                ' children by position, as in the land block.
                                                sprLTCG_Sheet1.Cells(22, ColIndex).Value = Val(childnode2.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(23, ColIndex).Value = Val(childnode2.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(24, ColIndex).Value = Val(childnode2.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(25, ColIndex).Value = Val(childnode2.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(26, ColIndex).Value = Val(childnode2.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                sprLTCG_Sheet1.Cells(27, ColIndex).Value = Val(childnode2.ChildNodes(0).InnerText)
                                            Case "CapgainonAssets"
                                                ' Row 27 is filled with 0 when the exemption element
                                                ' did not set it before this element was reached.
                                                If sprLTCG_Sheet1.Cells(27, ColIndex).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(27, ColIndex).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(28, ColIndex).Value = Val(childnode2.InnerText)
                                        End Select
                                    End With
                                Next
                            End If
                        ' Each Proviso112Applicabledtls element becomes its own column, starting
                        ' at ColIndexSec112, and uses rows 30 to 38.
                        Case "Proviso112Applicable"
                            Dim childnode2, childnode3 As XmlNode
                            If node.HasChildNodes Then
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childnode2 = node.ChildNodes(j)
                                    If childnode2 Is Nothing Then Continue For
                                    With childnode2
                                        Select Case childnode2.Name.Replace(strVar, "")
                                            ' The section code element is matched, but nothing is
                                            ' written for it.
                                            Case "Proviso112SectionCode"
                                            Case "Proviso112Applicabledtls"
                                                If childnode2.HasChildNodes Then
                                                    For k As Integer = 0 To childnode2.ChildNodes.Count - 1
                                                        childnode3 = childnode2.ChildNodes(k)
                                                        Select Case childnode3.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(30, ColIndexSec112).Value = Val(childnode3.InnerText)
                                                            Case "DeductSec48"
                                                                sprLTCG_Sheet1.Cells(32, ColIndexSec112).Value = Val(childnode3.ChildNodes(0).InnerText)
                                                                sprLTCG_Sheet1.Cells(33, ColIndexSec112).Value = Val(childnode3.ChildNodes(1).InnerText)
                                                                sprLTCG_Sheet1.Cells(34, ColIndexSec112).Value = Val(childnode3.ChildNodes(2).InnerText)
                                                                sprLTCG_Sheet1.Cells(35, ColIndexSec112).Value = Val(childnode3.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(36, ColIndexSec112).Value = Val(childnode3.InnerText)
                                                            Case "ExemptionOrDednUs54"
                                                                sprLTCG_Sheet1.Cells(37, ColIndexSec112).Value = Val(childnode3.ChildNodes(0).InnerText)
                                                            Case "CapgainonAssets"
                                                                ' The same zero fill is done for row 37 of the
                                                                ' current detail column, before the gain goes into
                                                                ' row 38.
                                                                If sprLTCG_Sheet1.Cells(37, ColIndexSec112).Text = "" Then
                                                                    sprLTCG_Sheet1.Cells(37, ColIndexSec112).Value = 0
                                                                End If
                                                                sprLTCG_Sheet1.Cells(38, ColIndexSec112).Value = Val(childnode3.InnerText)
                                                        End Select
                                                    Next
                                                    ' The column moves right only after a detail element
                                                    ' that has children, so an empty detail element does
                                                    ' not use up a column.
                                                    ColIndexSec112 += 1
                                                End If
                                        End Select
                                    End With
                                Next
                            End If
                        Case "NRIProvisoSec48" '10 Sale of a foreign currency bond or Bonds or Global Receipts purchased by a Non-resident Indian in convertible
                            Dim childnode2 As XmlNode
                            If node.HasChildNodes Then
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childnode2 = node.ChildNodes(j)
                                    If childnode2 Is Nothing Then Continue For
                                    With childnode2
                                        Select Case childnode2.Name.Replace(strVar, "")
                                            ' The three non-resident proviso amounts go to rows 40
                                            ' to 42 of column 4.
                                            Case "LTCGWithoutBenefit"
                                                sprLTCG_Sheet1.Cells(40, ColIndex).Value = Val(childnode2.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                sprLTCG_Sheet1.Cells(41, ColIndex).Value = Val(childnode2.ChildNodes(0).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(42, ColIndex).Value = Val(childnode2.InnerText)
                                        End Select
                                    End With
                                Next
                            End If
                        Case "NRIOnSec112and115"

                            Dim childnode2, childnode3 As XmlNode
                            ' This reset makes every NRIOnSec112and115 element start at column 4.
                            ' A second such element would write over the first one's columns.
                            ColindexSec115 = 4
                            If node.HasChildNodes Then
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childnode2 = node.ChildNodes(j)
                                    If childnode2 Is Nothing Then Continue For
                                    With childnode2
                                        Select Case childnode2.Name.Replace(strVar, "")

                                            Case "NRIOnSec112and115Dtls"
                                                If childnode2.HasChildNodes Then
                                                    For k As Integer = 0 To childnode2.ChildNodes.Count - 1
                                                        childnode3 = childnode2.ChildNodes(k)
                                                        Select Case childnode3.Name.Replace(strVar, "")
                                                            Case "SectionCode"
                                                                ' The section code is stored as raw text without
                                                                ' Val, because it is a code and not an amount.
                                                                sprLTCG_Sheet1.Cells(43, ColindexSec115).Value = childnode3.InnerText
                                                            Case "FullConsideration"
                                                                ' Rows 44 and 46 to 49 and row 52 are set through
                                                                ' Text, while rows 50 and 51 are set through Value.
                                                                ' Either way the number comes from Val.
                                                                sprLTCG_Sheet1.Cells(44, ColindexSec115).Text = Val(childnode3.InnerText)
                                                            Case "DeductSec48"
                                                                sprLTCG_Sheet1.Cells(46, ColindexSec115).Text = Val(childnode3.ChildNodes(0).InnerText)
                                                                sprLTCG_Sheet1.Cells(47, ColindexSec115).Text = Val(childnode3.ChildNodes(1).InnerText)
                                                                sprLTCG_Sheet1.Cells(48, ColindexSec115).Text = Val(childnode3.ChildNodes(2).InnerText)
                                                                sprLTCG_Sheet1.Cells(49, ColindexSec115).Text = Val(childnode3.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(50, ColindexSec115).Value = Val(childnode3.InnerText)

                                                            Case "ExemptionOrDednUs54"
                                                                sprLTCG_Sheet1.Cells(51, ColindexSec115).Value = Val(childnode3.ChildNodes(0).InnerText)
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(52, ColindexSec115).Text = Val(childnode3.InnerText)
                                                        End Select
                                                    Next
                                                    ' Each detail block takes one column, so two
                                                    ' NRIOnSec112and115Dtls elements fill columns 4 and
                                                    ' 5.
                                                    ColindexSec115 += 1
                                                End If

                                        End Select
                                    End With
                                Next
                            End If
                        ' Sales of other assets fill rows 55 to 63, following the land block's
                        ' pattern. Here the exemption details go to sprDeduct2_Sheet1 and the
                        ' grand total goes to row 62.
                        Case "SaleofAssetNA"
                            Dim childnode2 As XmlNode
                            If node.HasChildNodes Then
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childnode2 = node.ChildNodes(j)
                                    If childnode2 Is Nothing Then Continue For
                                    With childnode2
                                        Select Case childnode2.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(55, ColIndex).Value = Val(childnode2.InnerText)
                                            Case "DeductSec48"
                                                sprLTCG_Sheet1.Cells(57, ColIndex).Value = Val(childnode2.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(58, ColIndex).Value = Val(childnode2.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(59, ColIndex).Value = Val(childnode2.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(60, ColIndex).Value = Val(childnode2.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(61, ColIndex).Value = Val(childnode2.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                Dim childnode3 As XmlNode
                                                If childnode2.HasChildNodes Then
                                                    For k As Integer = 0 To childnode2.ChildNodes.Count - 1
                                                        childnode3 = childnode2.ChildNodes(k)
                                                        Select Case childnode3.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' As in the land block, the row index passed on is
                                                                ' the child's position among all children of the
                                                                ' exemption element.
                                                                ImportCGDeduction(sprDeduct2_Sheet1, k, strVar, childnode3)
                                                            Case "ExemptionGrandTotal"
                                                                ' Row 62 becomes a button showing the total, or
                                                                ' "Details" when the total is empty. The stored
                                                                ' Value is 0 in that case.
                                                                Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If childnode3.InnerText = String.Empty Then
                                                                    btn.Text = "Details"
                                                                Else
                                                                    btn.Text = Val(childnode3.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(62, ColIndex).Value = Val(childnode3.InnerText)
                                                                sprLTCG_Sheet1.Cells(62, ColIndex).CellType = btn
                                                        End Select
                                                    Next
                                                End If
                                            ' Unlike the land and bond blocks, row 62 is not
                                            ' zero-filled here when no grand total was present.
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(63, ColIndex).Value = Val(childnode2.InnerText)
                                        End Select
                                    End With
                                Next
                            End If
                        Case "UnutilizedLtcgFlag"
                            ' The comparison is exact and case-sensitive. Only "Y" and "N" give
                            ' Yes and No, and anything else, including an empty element or a
                            ' lowercase letter, gives NA.
                            If node.InnerText = "Y" Then
                                sprLTCG_Sheet1.Cells(64, ColIndex).Text = "Yes"
                            ElseIf node.InnerText = "N" Then
                                sprLTCG_Sheet1.Cells(64, ColIndex).Text = "No"
                            Else
                                sprLTCG_Sheet1.Cells(64, ColIndex).Text = "NA"
                            End If
                        Case "UnutilizedCg"
                            ' Each child element becomes one row of sprDeduct7_Sheet1, starting at
                            ' row 0. The sheet is not cleared first, so rows below the last
                            ' imported entry keep whatever they held.
                            If node.HasChildNodes Then
                                Dim j As Integer = 0
                                For Each childnode As XmlNode In node.ChildNodes
                                    ' A row is added whenever j reaches the current last row, so
                                    ' one spare row is always left at the bottom. With RowCount 3,
                                    ' entries 0 and 1 fit, and entry 2 raises RowCount to 4,
                                    ' leaving row 3 empty.
                                    If j >= sprDeduct7_Sheet1.RowCount - 1 Then sprDeduct7_Sheet1.RowCount += 1
                                    ' The five fields are read by position. The first three are
                                    ' copied as text, and the last two pass through Val as
                                    ' amounts.
                                    sprDeduct7_Sheet1.Cells(j, 0).Text = childnode.ChildNodes(0).InnerText
                                    sprDeduct7_Sheet1.Cells(j, 1).Text = childnode.ChildNodes(1).InnerText
                                    sprDeduct7_Sheet1.Cells(j, 2).Text = childnode.ChildNodes(2).InnerText
                                    sprDeduct7_Sheet1.Cells(j, 3).Value = Val(childnode.ChildNodes(3).InnerText)
                                    sprDeduct7_Sheet1.Cells(j, 4).Value = Val(childnode.ChildNodes(4).InnerText)
                                    j = j + 1
                                Next
                            End If
                        Case "AmtDeemedLtcg"
                            ' The deemed gain goes to row 66, and its total goes to row 67 in the
                            ' next branch.
                            sprLTCG_Sheet1.Cells(66, ColIndex).Value = Val(node.InnerText)
                        Case "TotalAmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(67, ColIndex).Text = Val(node.InnerText)
                        Case "NRICgDTAA"
                            ' Each child element becomes one row of sprDeduct8_Sheet1, using the
                            ' same spare-row growth rule as the sheet above. The earlier rows are
                            ' not cleared first.
                            If node.HasChildNodes Then
                                Dim j As Integer = 0
                                For Each childnode As XmlNode In node.ChildNodes
                                    If j >= sprDeduct8_Sheet1.RowCount - 1 Then sprDeduct8_Sheet1.RowCount += 1
                                    ' Six positional fields are read. The first five are copied as
                                    ' text without conversion, and only the sixth passes through
                                    ' Val.
                                    sprDeduct8_Sheet1.Cells(j, 0).Text = childnode.ChildNodes(0).InnerText
                                    sprDeduct8_Sheet1.Cells(j, 1).Text = childnode.ChildNodes(1).InnerText
                                    sprDeduct8_Sheet1.Cells(j, 2).Text = childnode.ChildNodes(2).InnerText
                                    sprDeduct8_Sheet1.Cells(j, 3).Text = childnode.ChildNodes(3).InnerText
                                    sprDeduct8_Sheet1.Cells(j, 4).Text = childnode.ChildNodes(4).InnerText
                                    sprDeduct8_Sheet1.Cells(j, 5).Value = Val(childnode.ChildNodes(5).InnerText)
                                    j = j + 1
                                Next
                            End If
                        Case "TotalAmtTaxUsDTAALtcg"
                            ' The DTAA tax total goes to row 68.
                            sprLTCG_Sheet1.Cells(68, ColIndex).Text = Val(node.InnerText)
                        Case "TotalLTCG"
                            ' The overall total is written to both row 69 and txtTotalLTCG, so the
                            ' text box shows the imported figure even before any handler runs.
                            sprLTCG_Sheet1.Cells(69, ColIndex).Text = Val(node.InnerText)
                            txtTotalLTCG.Text = Val(node.InnerText)
                    End Select
                End With
            Next
        End If

        ' The handlers are called directly with a new Object as the sender and empty event
        ' arguments, after every grid above has been filled. Any handler that reads its sender
        ' would get this placeholder.
        btnLTCG1_Click(New Object, New System.EventArgs)
        btnLTCG2_Click(New Object, New System.EventArgs)
        btnLTCG7_Click(New Object, New System.EventArgs)
        btnLTCG8_Click(New Object, New System.EventArgs)
    End Sub

#End Region
End Class
