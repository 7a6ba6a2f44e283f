' Loads the short-term capital gain section of an XML return into this form's spreadsheet grids
' and text boxes. ImportShortTermCapGainFor23 finds the section with an XPath built from a prefix
' and a root name, walks its child elements, and strips the prefix from each element name before
' matching it. Most values go to a fixed row of column 4 of sprSTCG_Sheet1, while equity fund
' entries take successive columns from 4. Repeating lists fill sprSTCG3_Sheet1 and sprSTCG4_Sheet1
' one row per entry, and exemption details are passed to ImportCGDeduction with sprSTCG1_Sheet1 or
' sprSTCG2_Sheet1. After the walk, the sprSTCG3 and sprSTCG4 change handlers are called directly.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Xml
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Interactions
Imports OpenQA.Selenium.Support.UI
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread
Imports Microsoft.mshtml
Partial Public Class frmITR3
    Inherits Form

    ''' <summary>
    ''' strVar is put in front of RootNodeName in the XPath and is also removed from every child
    ''' element name before matching, so the Case labels compare bare names. String.Replace removes
    ''' every occurrence of strVar, not only a leading one. XmlDoc and nsmgr are passed ByRef but
    ''' are only read here.
    ''' </summary>
    Private Sub ImportShortTermCapGainFor23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error makes the failing statement be skipped and execution go on with the
        ' next one. A missing or malformed element therefore leaves its cell as it was, and the
        ' rest of the section still loads instead of the import stopping.
        On Error Resume Next
        ' Column that receives every single-valued field in sprSTCG_Sheet1. It is never changed in
        ' this method, so all those rows are written to column 4.
        Dim i As Integer = 4
        ' Column for the equity fund block. It starts at the same column as i but moves one to the
        ' right after each EquityMFonSTTDtls block with children, so three such blocks fill
        ' columns 4, 5 and 6.
        Dim j As Integer = i
        Dim RepeatingNode As XmlNode
        Dim ChildNode As XmlNode
        ' Next free row in sprSTCG3_Sheet1 for UnutilizedCg entries. Counting starts at row 0.
        Dim itemCounterOnDetail As Integer = 0
        Dim itemDetailCounter As Integer = 0
        ' Next free row in sprSTCG4_Sheet1 for NRICgDTAA entries. Counting starts at row 0.
        Dim k As Integer = 0
        ' The leading "//" searches the whole document. SelectSingleNode returns only the first
        ' match, so only one section is read even if several match. The namespace manager resolves
        ' the prefix that strVar carries in the path.
        RepeatingNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' When the section is absent the method returns at once. This also skips the two
        ' change-handler calls at the end, so the grids are left exactly as they were.
        If RepeatingNode Is Nothing Then Exit Sub
        If RepeatingNode.HasChildNodes Then
            ' Child elements are handled in document order. Several cases below depend on that
            ' order, because a later sibling can overwrite or read a cell that an earlier one
            ' wrote.
            For itemCounter As Integer = 0 To RepeatingNode.ChildNodes.Count - 1
                ChildNode = RepeatingNode.ChildNodes(itemCounter)
                If Not (ChildNode Is Nothing) Then
                    ' Any name without a matching Case falls through and is ignored. That includes
                    ' text and comment nodes, whose names never match.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        ' Land or building sale details are written to rows 2 to 12 of column i.
                        ' The amounts are copied as raw text without being parsed.
                        Case "SaleofLandBuild"
                            Dim ItemChildNode As XmlNode
                            Dim SaleCounter As Integer
                            Dim tblItemCount As Integer
                            Dim j_childNode As XmlNode
                            Dim DednCounter As Integer
                            If ChildNode.HasChildNodes Then
                                For SaleCounter = 0 To ChildNode.ChildNodes.Count - 1
                                    ItemChildNode = ChildNode.ChildNodes(SaleCounter)
                                    If Not (ItemChildNode Is Nothing) Then
                                        Select Case ItemChildNode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(2, i).Text = ItemChildNode.InnerText
                                            Case "PropertyValuation"
                                                sprSTCG_Sheet1.Cells(3, i).Text = ItemChildNode.InnerText
                                            Case "FullConsideration50C"
                                                sprSTCG_Sheet1.Cells(4, i).Text = ItemChildNode.InnerText
                                            Case "DeductSec48"
                                                ' The cost items under DeductSec48 go to rows 6 to
                                                ' 9. Row 5 is not written by this block.
                                                For tblItemCount = 0 To ItemChildNode.ChildNodes.Count - 1
                                                    Select Case ItemChildNode.ChildNodes(tblItemCount).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(6, i).Text = ItemChildNode.ChildNodes(tblItemCount).InnerText
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(7, i).Text = ItemChildNode.ChildNodes(tblItemCount).InnerText
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(8, i).Text = ItemChildNode.ChildNodes(tblItemCount).InnerText
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(9, i).Text = ItemChildNode.ChildNodes(tblItemCount).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(10, i).Text = ItemChildNode.InnerText
                                            Case "ExemptionOrDednUs54"
                                                ' Each detail child is handled by ImportCGDeduction,
                                                ' and the grand total becomes the row 11 button.
                                                If ItemChildNode.HasChildNodes Then 'ExemptionOrDednUs54Dtls
                                                    For DednCounter = 0 To ItemChildNode.ChildNodes.Count - 1
                                                        j_childNode = ItemChildNode.ChildNodes(DednCounter)
                                                        Select Case j_childNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' DednCounter is the detail's position among all
                                                                ' children of ExemptionOrDednUs54, counting any
                                                                ' non-detail siblings before it. With two detail
                                                                ' elements followed by the total, the details are
                                                                ' passed 0 and 1.
                                                                ImportCGDeduction(sprSTCG1_Sheet1, DednCounter, strVar, j_childNode)
                                                            Case "ExemptionGrandTotal"
                                                                ' Row 11 is turned into a button cell. Its caption
                                                                ' is "Details" when the total is empty, and
                                                                ' otherwise the parsed number. The cell's value is
                                                                ' always Val of the text, so "12500" gives a caption
                                                                ' and value of 12500, while empty text gives value 0
                                                                ' with the caption "Details".
                                                                Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If j_childNode.InnerText = "" Then
                                                                    btn.Text = "Details"
                                                                Else
                                                                    btn.Text = Val(j_childNode.InnerText)
                                                                End If

                                                                sprSTCG_Sheet1.Cells(11, i).Value = Val(j_childNode.InnerText)
                                                                sprSTCG_Sheet1.Cells(11, i).CellType = btn
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' If no total has reached row 11 by the time
                                                ' CapgainonAssets is read, row 11 is set to 0 so it
                                                ' is not blank. When ExemptionOrDednUs54 comes after
                                                ' CapgainonAssets in the XML, its total later
                                                ' overwrites this 0.
                                                If sprSTCG_Sheet1.Cells(11, i).Text = "" Then sprSTCG_Sheet1.Cells(11, i).Value = 0
                                                sprSTCG_Sheet1.Cells(12, i).Text = ItemChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Slump sale amounts go to rows 14 to 16 as numbers through Val, unlike
                        ' the text copies used elsewhere. Val stops at the first character it
                        ' cannot read as part of a number, so "1,500" is stored as 1 and
                        ' non-numeric text as 0.
                        Case "SlumpSaleInStcg"
                            Dim SlumpSaleCounter As Integer
                            For SlumpSaleCounter = 0 To ChildNode.ChildNodes.Count - 1
                                Select Case ChildNode.ChildNodes(SlumpSaleCounter).Name.Replace(strVar, "")
                                    Case "FullConsideration"
                                        sprSTCG_Sheet1.Cells(14, i).Value = Val(ChildNode.ChildNodes(SlumpSaleCounter).InnerText)
                                    Case "NetWorthOfDivision"
                                        sprSTCG_Sheet1.Cells(15, i).Value = Val(ChildNode.ChildNodes(SlumpSaleCounter).InnerText)
                                    Case "CapgainonAssets"
                                        sprSTCG_Sheet1.Cells(16, i).Value = Val(ChildNode.ChildNodes(SlumpSaleCounter).InnerText)
                                End Select
                            Next
                        ' Equity fund entries use column j instead of i, so repeated entries sit
                        ' side by side.
                        Case "EquityMFonSTT"
                            Dim ItemChildNode As XmlNode
                            Dim EquityMFonSTTCounter As Integer
                            Dim EquityMFonSTTChildnode As XmlNode
                            Dim EquityMFonSTTcounter2 As Integer
                            Dim l As Integer
                            If ChildNode.HasChildNodes Then
                                For EquityMFonSTTCounter = 0 To ChildNode.ChildNodes.Count - 1
                                    ItemChildNode = ChildNode.ChildNodes(EquityMFonSTTCounter)
                                    If Not (ItemChildNode Is Nothing) Then
                                        Select Case ItemChildNode.Name.Replace(strVar, "")
                                            Case "MFSectionCode"
                                                ' Known section codes are mapped to display
                                                ' captions, and any other code clears row 17. The
                                                ' code is written to column j before the following
                                                ' EquityMFonSTTDtls advances j, so it pairs with the
                                                ' details that come after it in the XML.
                                                Select Case ItemChildNode.InnerText
                                                    Case "1A"
                                                        sprSTCG_Sheet1.Cells(17, j).Text = "111A (For Others)"
                                                    Case "5AD1biip"
                                                        sprSTCG_Sheet1.Cells(17, j).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)"
                                                    Case Else
                                                        sprSTCG_Sheet1.Cells(17, j).Text = ""
                                                End Select
                                            Case "EquityMFonSTTDtls"
                                                If ItemChildNode.HasChildNodes Then
                                                    For EquityMFonSTTcounter2 = 0 To ItemChildNode.ChildNodes.Count - 1
                                                        EquityMFonSTTChildnode = ItemChildNode.ChildNodes(EquityMFonSTTcounter2)
                                                        Select Case EquityMFonSTTChildnode.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                sprSTCG_Sheet1.Cells(18, j).Text = EquityMFonSTTChildnode.InnerText
                                                            Case "DeductSec48"
                                                                ' Cost items here go to rows 20 to 23 of the current
                                                                ' column j.
                                                                For l = 0 To EquityMFonSTTChildnode.ChildNodes.Count - 1
                                                                    Select Case EquityMFonSTTChildnode.ChildNodes(l).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprSTCG_Sheet1.Cells(20, j).Text = EquityMFonSTTChildnode.ChildNodes(l).InnerText
                                                                        Case "ImproveCost"
                                                                            sprSTCG_Sheet1.Cells(21, j).Text = EquityMFonSTTChildnode.ChildNodes(l).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprSTCG_Sheet1.Cells(22, j).Text = EquityMFonSTTChildnode.ChildNodes(l).InnerText
                                                                        Case "TotalDedn"
                                                                            sprSTCG_Sheet1.Cells(23, j).Text = EquityMFonSTTChildnode.ChildNodes(l).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprSTCG_Sheet1.Cells(24, j).Text = EquityMFonSTTChildnode.InnerText
                                                            Case "LossSec94of7Or94of8"
                                                                ' ChildNodes(0) of an element that holds only a
                                                                ' value is its text node, so InnerText is that
                                                                ' value. An empty element has no first child; the
                                                                ' resulting error is skipped, and the row 25 cell
                                                                ' keeps its earlier content. The same applies to
                                                                ' CapgainonAssets and row 26 just below.
                                                                sprSTCG_Sheet1.Cells(25, j).Text = EquityMFonSTTChildnode.ChildNodes(0).InnerText
                                                            Case "CapgainonAssets"
                                                                sprSTCG_Sheet1.Cells(26, j).Text = EquityMFonSTTChildnode.ChildNodes(0).InnerText
                                                        End Select
                                                    Next
                                                    ' j moves only after a details block that has
                                                    ' children. An empty EquityMFonSTTDtls element does
                                                    ' not use up a column, so the next section code
                                                    ' lands in the same column.
                                                    j = j + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Rows 28 and 29 receive the raw XML text through Value instead of Text,
                        ' without any numeric parsing.
                        Case "NRITransacSec48Dtl"
                            For NRICounter As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                Select Case ChildNode.ChildNodes(NRICounter).Name.Replace(strVar, "")
                                    Case "NRItaxSTTPaid"
                                        sprSTCG_Sheet1.Cells(28, i).Value = ChildNode.ChildNodes(NRICounter).InnerText
                                    Case "NRItaxSTTNotPaid"
                                        sprSTCG_Sheet1.Cells(29, i).Value = ChildNode.ChildNodes(NRICounter).InnerText
                                End Select
                            Next
                        ' This block writes rows 32 to 44 of column i. Its element names match the
                        ' SaleOnOtherAssets block below, which uses the same layout 15 rows lower.
                        Case "NRISecur115AD"
                            If ChildNode.HasChildNodes Then
                                Dim ItemChildNode As XmlNode
                                For SecurCounter As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ItemChildNode = ChildNode.ChildNodes(SecurCounter)
                                    If Not (ItemChildNode Is Nothing) Then
                                        Select Case ItemChildNode.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprSTCG_Sheet1.Cells(32, i).Text = ItemChildNode.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(33, i).Text = ItemChildNode.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(34, i).Text = ItemChildNode.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(35, i).Text = ItemChildNode.InnerText
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(36, i).Text = ItemChildNode.InnerText
                                            Case "DeductSec48"
                                                ' Cost items for this block go to rows 38 to 41.
                                                For tblItemCount As Integer = 0 To ItemChildNode.ChildNodes.Count - 1
                                                    Select Case ItemChildNode.ChildNodes(tblItemCount).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(38, i).Text = ItemChildNode.ChildNodes(tblItemCount).InnerText
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(39, i).Text = ItemChildNode.ChildNodes(tblItemCount).InnerText
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(40, i).Text = ItemChildNode.ChildNodes(tblItemCount).InnerText
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(41, i).Text = ItemChildNode.ChildNodes(tblItemCount).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(42, i).Text = ItemChildNode.InnerText
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(43, i).Text = ItemChildNode.InnerText
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(44, i).Text = ItemChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Other asset sales fill rows 47 to 61. Compared with the block above, it
                        ' adds DeemedStcgOnAssets at row 59 and an exemption total at row 60.
                        Case "SaleOnOtherAssets"
                            If ChildNode.HasChildNodes Then
                                Dim ItemChildNode As XmlNode
                                For OtherCounter As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ItemChildNode = ChildNode.ChildNodes(OtherCounter)
                                    If Not (ItemChildNode Is Nothing) Then
                                        Select Case ItemChildNode.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprSTCG_Sheet1.Cells(47, i).Text = ItemChildNode.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(48, i).Text = ItemChildNode.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(49, i).Text = ItemChildNode.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(50, i).Text = ItemChildNode.InnerText
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(51, i).Text = ItemChildNode.InnerText
                                            Case "DeductSec48"
                                                ' Cost items for this block go to rows 53 to 56.
                                                For tblItemCount As Integer = 0 To ItemChildNode.ChildNodes.Count - 1
                                                    Select Case ItemChildNode.ChildNodes(tblItemCount).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(53, i).Text = ItemChildNode.ChildNodes(tblItemCount).InnerText
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(54, i).Text = ItemChildNode.ChildNodes(tblItemCount).InnerText
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(55, i).Text = ItemChildNode.ChildNodes(tblItemCount).InnerText
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(56, i).Text = ItemChildNode.ChildNodes(tblItemCount).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(57, i).Text = ItemChildNode.InnerText
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(58, i).Text = ItemChildNode.InnerText
                                            Case "DeemedStcgOnAssets"
                                                sprSTCG_Sheet1.Cells(59, i).Text = ItemChildNode.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If ItemChildNode.HasChildNodes Then 'ExemptionOrDednUs54Dtls
                                                    Dim ItemSelTDChildChildNode As XmlNode
                                                    For DednCounter As Integer = 0 To ItemChildNode.ChildNodes.Count - 1
                                                        ItemSelTDChildChildNode = ItemChildNode.ChildNodes(DednCounter)
                                                        Select Case ItemSelTDChildChildNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Same handling as the land and building exemption,
                                                                ' but the details go to sprSTCG2_Sheet1 and the
                                                                ' total button to row 60.
                                                                ImportCGDeduction(sprSTCG2_Sheet1, DednCounter, strVar, ItemSelTDChildChildNode)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If ItemSelTDChildChildNode.InnerText = "" Then
                                                                    btn.Text = "Details"
                                                                Else
                                                                    btn.Text = Val(ItemSelTDChildChildNode.InnerText)
                                                                End If

                                                                sprSTCG_Sheet1.Cells(60, i).Value = Val(ItemSelTDChildChildNode.InnerText)
                                                                sprSTCG_Sheet1.Cells(60, i).CellType = btn
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Row 60 is set to 0 when no exemption total came
                                                ' before this element, the same rule used for row 11
                                                ' above.
                                                If sprSTCG_Sheet1.Cells(60, i).Text = "" Then sprSTCG_Sheet1.Cells(60, i).Value = 0
                                                sprSTCG_Sheet1.Cells(61, i).Text = ItemChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "UnutilizedStcgFlag"
                            ' "Y" and "N" become "Yes" and "No". Any other text, including an
                            ' empty value, shows as "NA".
                            If ChildNode.InnerText = "Y" Then
                                sprSTCG_Sheet1.Cells(62, i).Text = "Yes"
                            Else
                                If ChildNode.InnerText = "N" Then
                                    sprSTCG_Sheet1.Cells(62, i).Text = "No"
                                Else
                                    sprSTCG_Sheet1.Cells(62, i).Text = "NA"
                                End If
                            End If
                        Case "UnutilizedCg"
                            If ChildNode.HasChildNodes Then
                                Dim ItemChildNode As XmlNode
                                ' Each entry becomes one row of sprSTCG3_Sheet1 with five columns.
                                ' Unlike the DTAA block, no rows are added to the sheet here.
                                For UnutilizedCounter As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ItemChildNode = ChildNode.ChildNodes(UnutilizedCounter)
                                    For detailCounter As Integer = 0 To ItemChildNode.ChildNodes.Count - 1
                                        Select Case ItemChildNode.ChildNodes(detailCounter).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                sprSTCG3_Sheet1.Cells(itemCounterOnDetail, 0).Text = ItemChildNode.ChildNodes(detailCounter).InnerText
                                            Case "SectionClmd"
                                                sprSTCG3_Sheet1.Cells(itemCounterOnDetail, 1).Text = ItemChildNode.ChildNodes(detailCounter).InnerText
                                            Case "YrInWhichAssetAcq"
                                                sprSTCG3_Sheet1.Cells(itemCounterOnDetail, 2).Text = ItemChildNode.ChildNodes(detailCounter).InnerText
                                            Case "AmtUtilized"
                                                sprSTCG3_Sheet1.Cells(itemCounterOnDetail, 3).Text = ItemChildNode.ChildNodes(detailCounter).InnerText
                                            Case "AmtUnutilized"
                                                sprSTCG3_Sheet1.Cells(itemCounterOnDetail, 4).Text = ItemChildNode.ChildNodes(detailCounter).InnerText
                                        End Select
                                    Next
                                    ' The row advances once per entry even if none of its children
                                    ' matched. Such an entry leaves a blank row.
                                    itemCounterOnDetail = itemCounterOnDetail + 1
                                Next
                            End If
                        Case "AmtDeemedStcg"
                            ' Calls sprSTCG3's change handler directly as a method, with Nothing
                            ' for both the sender and the event arguments. It runs over the
                            ' UnutilizedCg rows already loaded, and the XML value for row 64 is
                            ' written after the handler returns.
                            sprSTCG3_Change(Nothing, Nothing)
                            sprSTCG_Sheet1.Cells(64, i).Text = ChildNode.InnerText
                        Case "TotalAmtDeemedStcg"
                            sprSTCG_Sheet1.Cells(65, i).Text = ChildNode.InnerText
                        Case "NRICgDTAA"
                            If ChildNode.HasChildNodes Then
                                Dim ItemChildNode As XmlNode

                                For DTAACounter As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ItemChildNode = ChildNode.ChildNodes(DTAACounter)
                                    ' Adds one row whenever k has reached the sheet's row count.
                                    ' For example, a one-row sheet with two DTAA entries uses row
                                    ' 0, then grows to two rows before row 1 is filled.
                                    If Not k < sprSTCG4_Sheet1.RowCount Then sprSTCG4_Sheet1.RowCount += 1
                                    For DTAAItem As Integer = 0 To ItemChildNode.ChildNodes.Count - 1
                                        Select Case ItemChildNode.ChildNodes(DTAAItem).Name.Replace(strVar, "")
                                            Case "DTAAamt"
                                                sprSTCG4_Sheet1.Cells(k, 0).Text = (ItemChildNode.ChildNodes(DTAAItem).InnerText)
                                            Case "ItemNoincl"
                                                sprSTCG4_Sheet1.Cells(k, 1).Text = (ItemChildNode.ChildNodes(DTAAItem).InnerText)
                                            Case "CountryName"
                                                sprSTCG4_Sheet1.Cells(k, 2).Text = (ItemChildNode.ChildNodes(DTAAItem).InnerText)
                                            Case "CountryCode"
                                                sprSTCG4_Sheet1.Cells(k, 3).Text = (ItemChildNode.ChildNodes(DTAAItem).InnerText)
                                            Case "DTAAarticle"
                                                sprSTCG4_Sheet1.Cells(k, 4).Text = (ItemChildNode.ChildNodes(DTAAItem).InnerText)
                                            Case "RateAsPerTreaty"
                                                sprSTCG4_Sheet1.Cells(k, 5).Text = (ItemChildNode.ChildNodes(DTAAItem).InnerText)
                                            Case "TaxRescertifiedFlag"
                                                ' Only "Y" shows as "Yes". Anything else, including
                                                ' an empty flag, shows as "No" rather than the "NA"
                                                ' used for UnutilizedStcgFlag.
                                                sprSTCG4_Sheet1.Cells(k, 6).Text = IIf(ItemChildNode.ChildNodes(DTAAItem).InnerText = "Y", "Yes", "No")
                                            Case "SecITAct"
                                                sprSTCG4_Sheet1.Cells(k, 7).Text = (ItemChildNode.ChildNodes(DTAAItem).InnerText)
                                            Case "RateAsPerITAct"
                                                sprSTCG4_Sheet1.Cells(k, 8).Text = (ItemChildNode.ChildNodes(DTAAItem).InnerText)
                                            Case "ApplicableRate"
                                                sprSTCG4_Sheet1.Cells(k, 9).Text = (ItemChildNode.ChildNodes(DTAAItem).InnerText)
                                        End Select
                                    Next
                                    ' k counts entries, not matched fields, so an entry with no
                                    ' recognized children still uses a row.
                                    k = k + 1
                                Next
                            End If
                        ' DTAA totals go to text boxes rather than the grid.
                        Case "TotalAmtNotTaxUsDTAAStcg"
                            txtSTCGNotChargeableToTaxDTAA.Text = ChildNode.InnerText
                        Case "TotalAmtTaxUsDTAAStcg"
                            txtSTCGSpecialRateIndiaDTAA.Text = ChildNode.InnerText
                        Case "TotalSTCG"
                            ' The overall total is shown twice, in the text box and in row 67 of
                            ' the main grid.
                            txtTotalSTCG.Text = ChildNode.InnerText
                            sprSTCG_Sheet1.Cells(67, i).Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If
        ' Both handlers run once all rows are loaded, again with no sender or arguments, so they
        ' act on the full imported data. The sprSTCG3 handler may already have run once if
        ' AmtDeemedStcg was present.
        sprSTCG3_Change(Nothing, Nothing)
        sprSTCG4_Change(Nothing, Nothing)
    End Sub


End Class
