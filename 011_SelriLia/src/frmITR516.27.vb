' Copies the long-term capital gain section of an XML return, already loaded into the form's
' XmlDoc, into the form's FarPoint sheets. The lookup needs XmlDoc, the namespace manager nsmgr
' and the prefix in strVar to be set before the call. strVar is stripped from each element name so
' that the Select Case branches match bare names. Single-valued fields land at fixed rows of
' sprLTCG_Sheet1 in column 4, repeated detail blocks fill columns 4, 5, 6 and onward, list entries
' become rows of sprDeduct8_Sheet1 and sprDeduct9_Sheet1, and exemption details go to
' ImportCGDeduction. After filling, four LTCG button handlers run so they act on the imported
' values.
Imports System.Xml
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports MySql.Data.MySqlClient
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FarPoint's Cells takes the row index first and the column index second, so each branch picks
    ''' a sheet row by element name while RowDed1 fixes the column. Children are read in document
    ''' order, and a later element with the same name overwrites the same cell.
    ''' </summary>
    Private Sub ImportLongTermCapGain23()
        ' Any statement that throws is skipped and the next statement runs. For example, reading
        ' InnerText from ChildNodes(3) when an element has only three children throws and is
        ' skipped. A short or malformed element therefore leaves its remaining cells unchanged
        ' instead of stopping the whole import.
        On Error Resume Next
        ' Column index for every single-valued field; it never changes in this method.
        Dim RowDed1 As Integer = 4
        ' RowDed2 and RowDed9 start in the same column as RowDed1 but advance by one after each
        ' Proviso112Applicabledtls or NRIOnSec112and115Dtls block. The first block of each kind
        ' shares column 4 with the single-valued fields, and later blocks go to columns 5, 6 and
        ' so on.
        Dim RowDed2 As Integer = RowDed1
        Dim RowDed9 As Integer = RowDed1
        ' Next row to fill in sprDeduct8_Sheet1 and sprDeduct9_Sheet1. It is declared outside the
        ' loop, so several UnutilizedCg or NRICgDTAA elements append after one another instead of
        ' restarting at row 0.
        Dim i8 As Short = 0
        Dim i9 As Short = 0
        Dim nodes As XmlNode = Nothing
        Dim myXmlNode As XmlNodeList = Nothing

        ' Only the first LongTermCapGain element anywhere in the document is read; the XPath joins
        ' the prefix held in strVar to the element name and resolves it through nsmgr.
        nodes = XmlDoc.SelectSingleNode("//" & strVar & "LongTermCapGain", nsmgr)
        ' Without the section the method returns before the button handlers at the end are called;
        ' a section that is present but empty still reaches them.
        If nodes Is Nothing Then
            Exit Sub
        End If

        If nodes.HasChildNodes Then
            myXmlNode = nodes.ChildNodes
            For i As Integer = 0 To nodes.ChildNodes.Count - 1
                Dim detNode As XmlNode = Nothing
                detNode = myXmlNode.Item(i)

                If detNode IsNot Nothing Then
                    ' Dispatch on the element name with the prefix removed; names not listed in
                    ' these cases are ignored.
                    Select Case detNode.Name.Replace(strVar, "")
                        Case "SaleofLandBuild"
                            If detNode.HasChildNodes Then
                                Dim snode As XmlNode
                                For j As Integer = 0 To detNode.ChildNodes.Count - 1
                                    snode = detNode.ChildNodes(j)
                                    If snode IsNot Nothing Then
                                        Select Case snode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' Val keeps the leading numeric part of the text and
                                                ' yields 0 for empty or non-numeric text, e.g.
                                                ' "1500.50" gives 1500.5 and "" gives 0. The
                                                ' resulting Double is turned back into text for the
                                                ' cell.
                                                sprLTCG_Sheet1.Cells(2, RowDed1).Text = Val(snode.InnerText)
                                            Case "PropertyValuation"
                                                sprLTCG_Sheet1.Cells(3, RowDed1).Text = Val(snode.InnerText)
                                            Case "FullConsideration50C"
                                                sprLTCG_Sheet1.Cells(4, RowDed1).Text = Val(snode.InnerText)
                                            Case "DeductSec48"
                                                ' DeductSec48 is read by position, not by name: its
                                                ' first four children fill rows 6 to 9 in order, so
                                                ' a different child order puts the values in
                                                ' different rows.
                                                sprLTCG_Sheet1.Cells(6, RowDed1).Text = Val(snode.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(7, RowDed1).Text = Val(snode.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(8, RowDed1).Text = Val(snode.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(9, RowDed1).Text = Val(snode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(10, RowDed1).Text = Val(snode.InnerText)
                                            ' Exemption details are split by child name: each
                                            ' detail element goes to the deduction sheet, while
                                            ' the grand total becomes a button cell in row 11.
                                            Case "ExemptionOrDednUs54"
                                                If snode.HasChildNodes Then
                                                    Dim subchild As XmlNode
                                                    For k As Integer = 0 To snode.ChildNodes.Count - 1
                                                        subchild = snode.ChildNodes(k)
                                                        Select Case subchild.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Each detail element is passed to ImportCGDeduction
                                                                ' together with sprDeduct1_Sheet1. k is the position
                                                                ' among all children of ExemptionOrDednUs54, so a
                                                                ' sibling placed before a detail element, such as
                                                                ' the grand total, raises the index passed for the
                                                                ' details after it.
                                                                ImportCGDeduction(sprDeduct1_Sheet1, k, strVar, subchild)
                                                            Case "ExemptionGrandTotal"
                                                                ' Row 11 becomes a button whose caption is the grand
                                                                ' total, or "Details" when the total element is
                                                                ' empty.
                                                                Dim b1 As New ButtonCellType
                                                                If subchild.InnerText = "" Then
                                                                    b1.Text = "Details"
                                                                Else
                                                                    b1.Text = Val(subchild.InnerText)
                                                                End If
                                                                ' The numeric total is stored as the cell's Value, 0
                                                                ' for empty text, so the amount is available from
                                                                ' the cell even while its caption reads "Details".
                                                                sprLTCG_Sheet1.Cells(11, RowDed1).Value = Val(subchild.InnerText)
                                                                sprLTCG_Sheet1.Cells(11, RowDed1).CellType = b1
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' If nothing has been written to row 11 by this
                                                ' point, it is set to 0 so the exemption row is not
                                                ' blank beside the capital gain written to row 12.
                                                If sprLTCG_Sheet1.Cells(11, RowDed1).Text = "" Then sprLTCG_Sheet1.Cells(11, RowDed1).Value = 0
                                                sprLTCG_Sheet1.Cells(12, RowDed1).Text = Val(snode.InnerText)

                                        End Select
                                    End If
                                Next
                            End If
                        ' Slump sale values go to rows 14 to 18 of column 4; here SlumpBalance and
                        ' the first child of ExemptionOrDednUs54 are copied as raw text without
                        ' Val.
                        Case "SlumpSaleInLtcg"
                            If detNode.HasChildNodes Then
                                Dim node5 As XmlNode
                                For j As Integer = 0 To detNode.ChildNodes.Count - 1
                                    node5 = detNode.ChildNodes(j)
                                    If node5 IsNot Nothing Then
                                        Select Case node5.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(14, RowDed1).Value = Val(node5.InnerText)
                                            Case "NetWorthOfDivision"
                                                sprLTCG_Sheet1.Cells(15, RowDed1).Value = Val(node5.InnerText)
                                            Case "SlumpBalance"
                                                sprLTCG_Sheet1.Cells(16, RowDed1).Text = node5.InnerText
                                            Case "ExemptionOrDednUs54"
                                                sprLTCG_Sheet1.Cells(17, RowDed1).Text = node5.ChildNodes(0).InnerText
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(18, RowDed1).Text = Val(node5.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Bonds and debentures use the same layout as land and building, moved to
                        ' rows 20 to 28, with the exemption taken as the first child's value
                        ' rather than a list of details.
                        Case "SaleofBondsDebntr"
                            If detNode.HasChildNodes Then
                                Dim node6 As XmlNode
                                For j As Integer = 0 To detNode.ChildNodes.Count - 1
                                    node6 = detNode.ChildNodes(j)
                                    If node6 IsNot Nothing Then
                                        Select Case node6.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(20, RowDed1).Text = Val(node6.InnerText)
                                            Case "DeductSec48"
                                                sprLTCG_Sheet1.Cells(22, RowDed1).Text = Val(node6.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(23, RowDed1).Text = Val(node6.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(24, RowDed1).Text = Val(node6.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(25, RowDed1).Text = Val(node6.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(26, RowDed1).Text = Val(node6.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                sprLTCG_Sheet1.Cells(27, RowDed1).Value = Val(node6.ChildNodes(0).InnerText)
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(28, RowDed1).Text = Val(node6.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Each Proviso112Applicable element may carry a section code and a details
                        ' block. The code is written to the current RowDed2 column, and the
                        ' details fill rows 30 to 38 of that column before RowDed2 advances. The
                        ' code therefore shares a column with its details only when it appears
                        ' before them.
                        Case "Proviso112Applicable"
                            If detNode.HasChildNodes Then
                                Dim node7 As XmlNode
                                For j As Integer = 0 To detNode.ChildNodes.Count - 1
                                    node7 = detNode.ChildNodes(j)
                                    If node7 IsNot Nothing Then
                                        Select Case node7.Name.Replace(strVar, "")
                                            Case "Proviso112SectionCode"
                                                ' Only the codes "22" and "5ACA1b" get a description
                                                ' in row 29; any other code clears the cell.
                                                Select Case node7.InnerText
                                                    Case "22"
                                                        sprLTCG_Sheet1.Cells(29, RowDed2).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
                                                    Case "5ACA1b"
                                                        sprLTCG_Sheet1.Cells(29, RowDed2).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                    Case Else
                                                        sprLTCG_Sheet1.Cells(29, RowDed2).Text = ""
                                                End Select
                                            Case "Proviso112Applicabledtls"
                                                If node7.HasChildNodes Then
                                                    Dim nodesas2 As XmlNode
                                                    For d As Integer = 0 To node7.ChildNodes.Count - 1
                                                        nodesas2 = node7.ChildNodes(d)
                                                        Select Case nodesas2.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(30, RowDed2).Value = Val(nodesas2.InnerText)
                                                            Case "DeductSec48"
                                                                sprLTCG_Sheet1.Cells(32, RowDed2).Text = Val(nodesas2.ChildNodes(0).InnerText)
                                                                sprLTCG_Sheet1.Cells(33, RowDed2).Text = Val(nodesas2.ChildNodes(1).InnerText)
                                                                sprLTCG_Sheet1.Cells(34, RowDed2).Text = Val(nodesas2.ChildNodes(2).InnerText)
                                                                sprLTCG_Sheet1.Cells(35, RowDed2).Text = Val(nodesas2.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(36, RowDed2).Text = Val(nodesas2.InnerText)
                                                            Case "ExemptionOrDednUs54"
                                                                ' Rows 37 and 38 take the raw text rather than Val,
                                                                ' so a non-numeric value is shown as it is instead
                                                                ' of as 0.
                                                                sprLTCG_Sheet1.Cells(37, RowDed2).Value = nodesas2.ChildNodes(0).InnerText
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(38, RowDed2).Text = nodesas2.InnerText
                                                        End Select
                                                    Next
                                                    ' RowDed2 advances once per details block that has
                                                    ' children, moving the next entry one column right.
                                                    ' For example, two entries fill columns 4 and 5 and
                                                    ' leave RowDed2 at 6.
                                                    RowDed2 += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' NRI proviso values go to rows 41 to 43 of column 4; the exemption is the
                        ' first child's value only.
                        Case "NRIProvisoSec48"
                            If detNode.HasChildNodes Then
                                Dim node8 As XmlNode
                                For j As Integer = 0 To detNode.ChildNodes.Count - 1
                                    node8 = detNode.ChildNodes(j)
                                    If node8 IsNot Nothing Then
                                        Select Case node8.Name.Replace(strVar, "")
                                            Case "LTCGWithoutBenefit"
                                                sprLTCG_Sheet1.Cells(41, RowDed1).Value = Val(node8.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                sprLTCG_Sheet1.Cells(42, RowDed1).Value = Val(node8.ChildNodes(0).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(43, RowDed1).Text = Val(node8.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' This uses the same column-per-block scheme as Proviso112Applicable, with
                        ' RowDed9 and rows 44 to 54; the section code is copied as given, with no
                        ' description lookup.
                        Case "NRIOnSec112and115"
                            If detNode.HasChildNodes Then
                                Dim node9 As XmlNode
                                For j As Integer = 0 To detNode.ChildNodes.Count - 1
                                    node9 = detNode.ChildNodes(j)
                                    If node9 IsNot Nothing Then
                                        Select Case node9.Name.Replace(strVar, "")
                                            Case "NRIOnSec112and115Dtls"
                                                If node9.HasChildNodes Then
                                                    Dim node9as2 As XmlNode
                                                    For d As Integer = 0 To node9.ChildNodes.Count - 1
                                                        node9as2 = node9.ChildNodes(d)
                                                        Select Case node9as2.Name.Replace(strVar, "")
                                                            Case "SectionCode"
                                                                ' SectionCode is shown as raw text, unlike the other
                                                                ' numeric fields in this block.
                                                                sprLTCG_Sheet1.Cells(44, RowDed9).Text = node9as2.InnerText
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(45, RowDed9).Text = Val(node9as2.InnerText)
                                                            Case "DeductSec48"
                                                                sprLTCG_Sheet1.Cells(47, RowDed9).Text = Val(node9as2.ChildNodes(0).InnerText)
                                                                sprLTCG_Sheet1.Cells(48, RowDed9).Text = Val(node9as2.ChildNodes(1).InnerText)
                                                                sprLTCG_Sheet1.Cells(49, RowDed9).Text = Val(node9as2.ChildNodes(2).InnerText)
                                                                sprLTCG_Sheet1.Cells(50, RowDed9).Text = Val(node9as2.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(51, RowDed9).Value = Val(node9as2.InnerText)
                                                            Case "ExemptionOrDednUs54"
                                                                sprLTCG_Sheet1.Cells(52, RowDed9).Value = Val(node9as2.ChildNodes(0).InnerText)
                                                            Case "CapgainonAssets"
                                                                ' Row 53 is set to 0 only if nothing was written
                                                                ' there earlier in this column; the capital gain
                                                                ' itself goes to row 54 as raw text.
                                                                If sprLTCG_Sheet1.Cells(53, RowDed9).Text = "" Then sprLTCG_Sheet1.Cells(53, RowDed9).Value = 0
                                                                sprLTCG_Sheet1.Cells(54, RowDed9).Text = node9as2.InnerText
                                                        End Select
                                                    Next
                                                    ' Each NRIOnSec112and115Dtls block with children
                                                    ' gets its own column, e.g. three blocks fill
                                                    ' columns 4, 5 and 6 and leave RowDed9 at 7.
                                                    RowDed9 += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Rows 56 to 64 follow the land and building layout, with exemption
                        ' details sent to sprDeduct2_Sheet1 instead of sprDeduct1_Sheet1 and the
                        ' button-style total placed in row 63.
                        Case "SaleofAssetNA"
                            If detNode.HasChildNodes Then
                                Dim nodes10 As XmlNode
                                For y As Integer = 0 To detNode.ChildNodes.Count - 1
                                    nodes10 = detNode.ChildNodes(y)
                                    If nodes10 IsNot Nothing Then
                                        Select Case nodes10.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(56, RowDed1).Text = Val(nodes10.InnerText)
                                            Case "DeductSec48"
                                                sprLTCG_Sheet1.Cells(58, RowDed1).Text = Val(nodes10.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(59, RowDed1).Text = Val(nodes10.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(60, RowDed1).Text = Val(nodes10.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(61, RowDed1).Text = Val(nodes10.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(62, RowDed1).Text = Val(nodes10.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If nodes10.HasChildNodes Then
                                                    Dim others10 As XmlNode
                                                    For k = 0 To nodes10.ChildNodes.Count - 1
                                                        others10 = nodes10.ChildNodes(k)
                                                        Select Case others10.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' k carries the same meaning as in the land and
                                                                ' building branch: the position among all children
                                                                ' of the exemption element, not among detail
                                                                ' elements only.
                                                                ImportCGDeduction(sprDeduct2_Sheet1, k, strVar, others10)
                                                            Case "ExemptionGrandTotal"
                                                                Dim eteTotal As New ButtonCellType
                                                                If others10.InnerText = "" Then
                                                                    eteTotal.Text = "Details"
                                                                Else
                                                                    eteTotal.Text = Val(others10.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(63, RowDed1).Value = Val(others10.InnerText)
                                                                sprLTCG_Sheet1.Cells(63, RowDed1).CellType = eteTotal
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Row 63 defaults to 0 when no exemption total was
                                                ' imported; the gain is then copied into row 64 as
                                                ' raw text.
                                                If sprLTCG_Sheet1.Cells(63, RowDed1).Text = "" Then sprLTCG_Sheet1.Cells(63, RowDed1).Value = 0
                                                sprLTCG_Sheet1.Cells(64, RowDed1).Text = (nodes10.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' The flag is mapped to a display word: "Y" gives Yes, "N" gives No, and
                        ' anything else, including an empty element, gives NA.
                        Case "UnutilizedLtcgFlag"
                            If detNode.InnerText = "Y" Then
                                sprLTCG_Sheet1.Cells(65, RowDed1).Text = "Yes"
                            ElseIf detNode.InnerText = "N" Then
                                sprLTCG_Sheet1.Cells(65, RowDed1).Text = "No"
                            Else
                                sprLTCG_Sheet1.Cells(65, RowDed1).Text = "NA"
                            End If
                        ' Each child of UnutilizedCg becomes one row of sprDeduct8_Sheet1. Its
                        ' first five children are read by position, the first three as text and
                        ' the last two as numbers through Val.
                        Case "UnutilizedCg"
                            If detNode.HasChildNodes Then
                                Dim nodeunLTCG As XmlNode
                                For k As Integer = 0 To detNode.ChildNodes.Count - 1
                                    nodeunLTCG = detNode.ChildNodes(k)
                                    ' The sheet gains one row whenever the target row is its last
                                    ' row or beyond. For example, with RowCount 3 and i8 at 2,
                                    ' RowCount becomes 4 before row 2 is filled; since i8 rises by
                                    ' one per entry, one added row keeps pace.
                                    If i8 >= sprDeduct8_Sheet1.RowCount - 1 Then sprDeduct8_Sheet1.RowCount += 1
                                    sprDeduct8_Sheet1.Cells(i8, 0).Text = nodeunLTCG.ChildNodes(0).InnerText
                                    sprDeduct8_Sheet1.Cells(i8, 1).Text = nodeunLTCG.ChildNodes(1).InnerText
                                    sprDeduct8_Sheet1.Cells(i8, 2).Text = nodeunLTCG.ChildNodes(2).InnerText
                                    sprDeduct8_Sheet1.Cells(i8, 3).Value = Val(nodeunLTCG.ChildNodes(3).InnerText)
                                    sprDeduct8_Sheet1.Cells(i8, 4).Value = Val(nodeunLTCG.ChildNodes(4).InnerText)
                                    i8 += 1
                                Next
                            End If
                        Case "AmtDeemedLtcg"
                            ' Deemed capital gain amounts are single values written to rows 67 and
                            ' 68 of column 4.
                            sprLTCG_Sheet1.Cells(67, RowDed1).Text = Val(detNode.InnerText)
                        Case "TotalAmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(68, RowDed1).Text = Val(detNode.InnerText)
                        ' Each child of NRICgDTAA becomes one row of sprDeduct9_Sheet1 with six
                        ' positional values, only the sixth converted through Val. Rows are added
                        ' the same way as for sprDeduct8_Sheet1.
                        Case "NRICgDTAA"
                            If detNode.HasChildNodes Then
                                Dim nodeDTAA As XmlNode
                                For k = 0 To detNode.ChildNodes.Count - 1
                                    nodeDTAA = detNode.ChildNodes(k)
                                    If i9 >= sprDeduct9_Sheet1.RowCount - 1 Then sprDeduct9_Sheet1.RowCount += 1
                                    sprDeduct9_Sheet1.Cells(i9, 0).Text = nodeDTAA.ChildNodes(0).InnerText
                                    sprDeduct9_Sheet1.Cells(i9, 1).Text = nodeDTAA.ChildNodes(1).InnerText
                                    sprDeduct9_Sheet1.Cells(i9, 2).Text = nodeDTAA.ChildNodes(2).InnerText
                                    sprDeduct9_Sheet1.Cells(i9, 3).Text = nodeDTAA.ChildNodes(3).InnerText
                                    sprDeduct9_Sheet1.Cells(i9, 4).Text = nodeDTAA.ChildNodes(4).InnerText
                                    sprDeduct9_Sheet1.Cells(i9, 5).Value = Val(nodeDTAA.ChildNodes(5).InnerText)
                                    i9 += 1
                                Next
                            End If
                        Case "TotalAmtTaxUsDTAALtcg"
                            sprLTCG_Sheet1.Cells(70, RowDed1).Text = Val(detNode.InnerText)
                        ' The same numeric total is also shown in txtTotalLTCG.
                        Case "TotalLTCG"
                            sprLTCG_Sheet1.Cells(70, RowDed1).Text = Val(detNode.InnerText)
                            txtTotalLTCG.Text = Val(detNode.InnerText)
                    End Select
                End If
            Next
        End If

        ' The four handlers are called directly with a new Object and empty EventArgs once every
        ' cell is filled, so they run on the imported values. They are reached even when the
        ' section had no children.
        btnLTCG1_Click(New Object, New EventArgs)
        btnLTCG2_Click(New Object, New EventArgs)
        btnLTCG8_Click(New Object, New EventArgs)
        btnLTCG9_Click(New Object, New EventArgs)

    End Sub

End Class
