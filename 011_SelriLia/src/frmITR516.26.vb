' Loads the short-term capital gain section of an imported XML return into the form's spreadsheet
' grids. ImportShortTermCapGainFor23 finds the section node and removes the namespace prefix held
' in strVar from each element name. It writes each known element into a fixed row of
' sprSTCG_Sheet1. Repeating blocks fill the list sheets sprSTCG1 to sprSTCG4, either through
' ImportCGDeduction or by direct row writes. The form's XmlDoc, nsmgr and strVar must be set
' before it runs, and the XML children must arrive in schema order, because several values are
' read by child position and some writes depend on earlier ones.
Imports System.Xml
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ' Declaration of XMLDcoument object 
#Region "Private Methods"
    ''' <summary>
    ''' Most single values go into column newCol of sprSTCG_Sheet1 at a fixed row for each element.
    ''' Equity fund entries advance their own column counter, and the list sheets advance row
    ''' counters. The change handlers for sprSTCG3 and sprSTCG4 are called directly so that they see
    ''' the rows that were just filled.
    ''' </summary>
    Private Sub ImportShortTermCapGainFor23()
        ' Any runtime error, such as reading a child position that does not exist, is skipped and
        ' execution resumes at the next statement. A malformed element therefore leaves its cells
        ' unwritten or only partly written instead of stopping the import.
        On Error Resume Next
        Dim newCol As Integer = 4 ' To ignore first column of spread
        ' Despite its name, newRowMftSale2 is a column index. It starts at the same column as
        ' newCol and moves right by one for each EquityMFonSTTDtls block, so several equity fund
        ' entries sit side by side.
        Dim newRowMftSale2 As Integer = newCol
        ' newRow is the next free row of sprSTCG3_Sheet1 for UnutilizedCg entries; as an
        ' unassigned Integer it starts at 0.
        Dim newRow As Integer
        Dim CountofEquityMFonSTT_111A As Integer = 0
        Dim RootNode, ChildNode As XmlNode
        Dim CountScheduleDEPN_AstBlkAsst As Integer = 0
        ' CountNatureofRemuneration is the next free row of sprSTCG4_Sheet1 for NRICgDTAA entries,
        ' starting at 0.
        Dim CountNatureofRemuneration As Integer = 0

        ' The XPath searches the whole document for the first element whose name is the strVar
        ' prefix followed by ShortTermCapGain, resolved through nsmgr. When no such element
        ' exists, the sub returns before any grid is touched, which also skips the closing
        ' sprSTCG4 change call.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & "ShortTermCapGain", nsmgr)

        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes Then
            For i = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(i)
                If ChildNode IsNot Nothing Then
                    ' Removing strVar from the element name lets the Case labels match bare names.
                    ' Names that match no label are ignored.
                    Select Case ChildNode.Name.Replace(strVar, "")

                        Case "SaleofLandBuild" '1
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNodevalue As XmlNode
                                    ChildNodevalue = ChildNode.ChildNodes(j)
                                    If ChildNodevalue IsNot Nothing Then
                                        Select Case ChildNodevalue.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' Val reads the leading number of the text and gives
                                                ' 0 for empty or non-numeric text, so an empty
                                                ' element writes "0" rather than leaving the cell
                                                ' blank.
                                                sprSTCG_Sheet1.Cells(2, newCol).Text = Val(ChildNodevalue.InnerText)
                                            Case "PropertyValuation"
                                                sprSTCG_Sheet1.Cells(3, newCol).Text = Val(ChildNodevalue.InnerText)
                                            Case "FullConsideration50C"
                                                sprSTCG_Sheet1.Cells(4, newCol).Text = Val(ChildNodevalue.InnerText)
                                            Case "DeductSec48"
                                                ' The four deduction children are taken by position,
                                                ' not by name, into rows 6 to 9. If fewer than four
                                                ' exist, the failing reads are skipped by On Error
                                                ' Resume Next and those rows keep whatever they held
                                                ' before.
                                                sprSTCG_Sheet1.Cells(6, newCol).Text = Val(ChildNodevalue.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(7, newCol).Text = Val(ChildNodevalue.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(8, newCol).Text = Val(ChildNodevalue.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(9, newCol).Text = Val(ChildNodevalue.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(10, newCol).Text = Val(ChildNodevalue.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If ChildNodevalue.HasChildNodes Then
                                                    For k = 0 To ChildNodevalue.ChildNodes.Count - 1
                                                        Dim ChildValue As XmlNode
                                                        ChildValue = ChildNodevalue.ChildNodes(k)

                                                        Select Case ChildValue.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' The child's index k among the ExemptionOrDednUs54
                                                                ' children becomes the target row in
                                                                ' sprSTCG1_Sheet1, so detail rows follow sibling
                                                                ' position. For example, Dtls, Dtls,
                                                                ' ExemptionGrandTotal fills rows 0 and 1, while a
                                                                ' grand total placed first would push the details to
                                                                ' rows 1 and 2.
                                                                ImportCGDeduction(sprSTCG1_Sheet1, k, strVar, ChildValue)
                                                            Case "ExemptionGrandTotal"
                                                                ' Row 11 becomes a button cell. Its caption shows
                                                                ' the grand total, or "Details" when the element is
                                                                ' empty, while the cell value holds the number,
                                                                ' which is 0 when the element is empty.
                                                                Dim cmdMail_AO54 As New ButtonCellType
                                                                If ChildValue.InnerText = "" Then
                                                                    cmdMail_AO54.Text = "Details"
                                                                Else
                                                                    cmdMail_AO54.Text = Val(ChildValue.InnerText)
                                                                End If
                                                                sprSTCG_Sheet1.Cells(11, newCol).Value = Val(ChildValue.InnerText)
                                                                sprSTCG_Sheet1.Cells(11, newCol).CellType = cmdMail_AO54
                                                            Case Else
                                                        End Select

                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' If no grand total was imported, row 11 is still
                                                ' blank at this point, so it is set to 0 before the
                                                ' capital gain is written. This relies on
                                                ' CapgainonAssets following ExemptionOrDednUs54 in
                                                ' the XML.
                                                If sprSTCG_Sheet1.Cells(11, newCol).Text = "" Then
                                                    sprSTCG_Sheet1.Cells(11, newCol).Value = 0
                                                End If
                                                sprSTCG_Sheet1.Cells(12, newCol).Text = Val(ChildNodevalue.InnerText)

                                        End Select
                                    End If
                                Next

                            End If

                        Case "SlumpSaleInStcg" '2
                            ' The three slump sale values are taken by child position into rows 14
                            ' to 16.
                            sprSTCG_Sheet1.Cells(14, newCol).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(15, newCol).Value = Val(ChildNode.ChildNodes(1).InnerText)
                            sprSTCG_Sheet1.Cells(16, newCol).Value = Val(ChildNode.ChildNodes(2).InnerText)

                        Case "EquityMFonSTT" '3111A
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNodeValue As XmlNode
                                    ChildNodeValue = ChildNode.ChildNodes(j)
                                    If ChildNodeValue IsNot Nothing Then
                                        Select Case ChildNodeValue.Name.Replace(strVar, "")
                                            ' The section code goes into the current equity
                                            ' column, so it lines up with its details only if it
                                            ' comes before its EquityMFonSTTDtls element. For
                                            ' example, MFSectionCode, Dtls, MFSectionCode, Dtls
                                            ' fills columns 4, 4, 5, 5.
                                            Case "MFSectionCode" ' To import MFSectionCode 111A
                                                Select Case ChildNodeValue.InnerText
                                                    Case "1A"
                                                        sprSTCG_Sheet1.Cells(17, newRowMftSale2).Text = "111A (For Others)"
                                                    Case "5AD1biip"
                                                        sprSTCG_Sheet1.Cells(17, newRowMftSale2).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)"
                                                    ' Any code other than the two recognised ones leaves
                                                    ' the row 17 cell blank for that column.
                                                    Case Else
                                                        sprSTCG_Sheet1.Cells(17, newRowMftSale2).Text = ""
                                                End Select
                                            Case "EquityMFonSTTDtls"
                                                If ChildNodeValue.HasChildNodes Then
                                                    For k = 0 To ChildNodeValue.ChildNodes.Count - 1
                                                        Dim ChildValue As XmlNode
                                                        ChildValue = ChildNodeValue.ChildNodes(k)
                                                        Select Case ChildValue.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                sprSTCG_Sheet1.Cells(18, newRowMftSale2).Text = Val(ChildValue.InnerText)
                                                            Case "DeductSec48"
                                                                sprSTCG_Sheet1.Cells(20, newRowMftSale2).Text = Val(ChildValue.ChildNodes(0).InnerText)
                                                                sprSTCG_Sheet1.Cells(21, newRowMftSale2).Text = Val(ChildValue.ChildNodes(1).InnerText)
                                                                sprSTCG_Sheet1.Cells(22, newRowMftSale2).Text = Val(ChildValue.ChildNodes(2).InnerText)
                                                                sprSTCG_Sheet1.Cells(23, newRowMftSale2).Text = Val(ChildValue.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                sprSTCG_Sheet1.Cells(24, newRowMftSale2).Text = Val(ChildValue.InnerText)
                                                            Case "LossSec94of7Or94of8"
                                                                ' Here the loss and the capital gain below are read
                                                                ' from the element's first child. In the sections
                                                                ' for rows 39, 40, 49 and 52, the element's own text
                                                                ' is read instead.
                                                                sprSTCG_Sheet1.Cells(25, newRowMftSale2).Text = Val(ChildValue.ChildNodes(0).InnerText)
                                                            Case "CapgainonAssets"
                                                                sprSTCG_Sheet1.Cells(26, newRowMftSale2).Text = Val(ChildValue.ChildNodes(0).InnerText)
                                                        End Select
                                                    Next

                                                    ' The column advances only after a details block
                                                    ' that has children, so an empty EquityMFonSTTDtls
                                                    ' does not use up a column.
                                                    newRowMftSale2 = newRowMftSale2 + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If

                        Case "NRITransacSec48Dtl" '4
                            ' The two values are taken by child position into rows 29 and 30.
                            sprSTCG_Sheet1.Cells(29, newCol).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(30, newCol).Value = Val(ChildNode.ChildNodes(1).InnerText)

                        ' This uses the same layout as the equity details, but on the fixed column
                        ' and in rows 32 to 40, with every value read from the element's own text.
                        Case "NRISecur115AD" '5
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNodeValue As XmlNode
                                    ChildNodeValue = ChildNode.ChildNodes(j)
                                    If ChildNodeValue IsNot Nothing Then
                                        Select Case ChildNodeValue.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(32, newCol).Text = Val(ChildNodeValue.InnerText)
                                            Case "DeductSec48"
                                                sprSTCG_Sheet1.Cells(34, newCol).Text = Val(ChildNodeValue.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(35, newCol).Text = Val(ChildNodeValue.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(36, newCol).Text = Val(ChildNodeValue.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(37, newCol).Text = Val(ChildNodeValue.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(38, newCol).Text = Val(ChildNodeValue.InnerText)
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(39, newCol).Text = Val(ChildNodeValue.InnerText)
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(40, newCol).Text = Val(ChildNodeValue.InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' This follows the land and building block with rows moved down to 42 to
                        ' 52. It adds row 50 for DeemedSTCGDeprAsset and sends exemption details
                        ' to sprSTCG2_Sheet1.
                        Case "SaleOnOtherAssets" '6
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNodeValue As XmlNode
                                    ChildNodeValue = ChildNode.ChildNodes(j)
                                    If ChildNodeValue IsNot Nothing Then
                                        Select Case ChildNodeValue.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(42, newCol).Text = Val(ChildNodeValue.InnerText)
                                            Case "DeductSec48"
                                                sprSTCG_Sheet1.Cells(44, newCol).Text = Val(ChildNodeValue.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(45, newCol).Text = Val(ChildNodeValue.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(46, newCol).Text = Val(ChildNodeValue.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(47, newCol).Text = Val(ChildNodeValue.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(48, newCol).Text = Val(ChildNodeValue.InnerText)
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(49, newCol).Text = Val(ChildNodeValue.InnerText)
                                            Case "DeemedSTCGDeprAsset"
                                                sprSTCG_Sheet1.Cells(50, newCol).Text = Val(ChildNodeValue.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If ChildNodeValue.HasChildNodes Then
                                                    For k = 0 To ChildNodeValue.ChildNodes.Count - 1
                                                        Dim ChildValue As XmlNode
                                                        ChildValue = ChildNodeValue.ChildNodes(k)

                                                        Select Case ChildValue.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' This works like the land and building exemption,
                                                                ' but detail rows go to sprSTCG2_Sheet1 and the
                                                                ' grand total goes to row 51.
                                                                ImportCGDeduction(sprSTCG2_Sheet1, k, strVar, ChildValue)
                                                            Case "ExemptionGrandTotal"
                                                                Dim cmdMail_AO54 As New ButtonCellType
                                                                If ChildValue.InnerText = "" Then
                                                                    cmdMail_AO54.Text = "Details"
                                                                Else
                                                                    cmdMail_AO54.Text = Val(ChildValue.InnerText)
                                                                End If
                                                                sprSTCG_Sheet1.Cells(51, newCol).Value = Val(ChildValue.InnerText)
                                                                sprSTCG_Sheet1.Cells(51, newCol).CellType = cmdMail_AO54
                                                            Case Else
                                                        End Select

                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' As with row 11, row 51 gets 0 when no exemption
                                                ' grand total was imported before the capital gain
                                                ' element.
                                                If sprSTCG_Sheet1.Cells(51, newCol).Text = "" Then
                                                    sprSTCG_Sheet1.Cells(51, newCol).Value = 0
                                                End If
                                                sprSTCG_Sheet1.Cells(52, newCol).Text = Val(ChildNodeValue.InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' Y and N become Yes and No in row 53; any other text, including an empty
                        ' flag, becomes NA.
                        Case "UnutilizedStcgFlag"       ' First row of short term capital
                            If ChildNode.InnerText = "Y" Then
                                sprSTCG_Sheet1.Cells(53, newCol).Text = "Yes"

                            ElseIf ChildNode.InnerText = "N" Then
                                sprSTCG_Sheet1.Cells(53, newCol).Text = "No"
                            Else
                                sprSTCG_Sheet1.Cells(53, newCol).Text = "NA"

                            End If
                        Case "UnutilizedCg"
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    ' The sheet grows when the row to fill is its last row or
                                    ' beyond, which keeps one spare row below the last filled
                                    ' entry. For example, with RowCount 3 and newRow 2, RowCount
                                    ' becomes 4 before row 2 is written.
                                    If newRow >= sprSTCG3_Sheet1.RowCount - 1 Then
                                        sprSTCG3_Sheet1.RowCount += 1
                                    End If

                                    Dim ChildNodeValue As XmlNode
                                    ChildNodeValue = ChildNode.ChildNodes.Item(j)
                                    ' Each entry's five children are taken by position: the first
                                    ' three as raw text and the last two as numbers through Val.
                                    sprSTCG3_Sheet1.Cells(newRow, 0).Text = ChildNodeValue.ChildNodes(0).InnerText
                                    sprSTCG3_Sheet1.Cells(newRow, 1).Text = ChildNodeValue.ChildNodes(1).InnerText
                                    sprSTCG3_Sheet1.Cells(newRow, 2).Text = ChildNodeValue.ChildNodes(2).InnerText
                                    sprSTCG3_Sheet1.Cells(newRow, 3).Value = Val(ChildNodeValue.ChildNodes(3).InnerText)
                                    sprSTCG3_Sheet1.Cells(newRow, 4).Value = Val(ChildNodeValue.ChildNodes(4).InnerText)


                                    newRow = newRow + 1

                                Next
                            End If
                        Case "AmtDeemedStcg"

                            ' The sprSTCG3 change handler is called directly with no sender or
                            ' event arguments. This happens after the UnutilizedCg rows are
                            ' filled, provided that element comes first in the XML. The imported
                            ' amount is written to row 55 after the handler runs, so the handler
                            ' cannot overwrite it.
                            sprSTCG3_Change(Nothing, Nothing)
                            sprSTCG_Sheet1.Cells(55, newCol).Text = Val(ChildNode.InnerText)
                        Case "TotalAmtDeemedStcg"
                            sprSTCG_Sheet1.Cells(56, newCol).Text = Val(ChildNode.InnerText)

                        Case "NRICgDTAA"
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNodeValue As XmlNode
                                    ChildNodeValue = ChildNode.ChildNodes.Item(j)
                                    ' Unlike the sprSTCG3 loop, this grows the sheet only when the
                                    ' row index reaches RowCount, so no spare row is kept. Six
                                    ' children are taken by position, and only the sixth is
                                    ' converted with Val.
                                    If CountNatureofRemuneration >= sprSTCG4_Sheet1.RowCount Then
                                        sprSTCG4_Sheet1.RowCount += 1
                                    End If
                                    sprSTCG4_Sheet1.Cells(CountNatureofRemuneration, 0).Text = ChildNodeValue.ChildNodes(0).InnerText
                                    sprSTCG4_Sheet1.Cells(CountNatureofRemuneration, 1).Text = ChildNodeValue.ChildNodes(1).InnerText
                                    sprSTCG4_Sheet1.Cells(CountNatureofRemuneration, 2).Text = ChildNodeValue.ChildNodes(2).InnerText
                                    sprSTCG4_Sheet1.Cells(CountNatureofRemuneration, 3).Text = ChildNodeValue.ChildNodes(3).InnerText
                                    sprSTCG4_Sheet1.Cells(CountNatureofRemuneration, 4).Text = ChildNodeValue.ChildNodes(4).InnerText
                                    sprSTCG4_Sheet1.Cells(CountNatureofRemuneration, 5).Value = Val(ChildNodeValue.ChildNodes(5).InnerText)
                                    CountNatureofRemuneration = CountNatureofRemuneration + 1
                                Next
                            End If

                        Case "TotalSTCG"
                            sprSTCG_Sheet1.Cells(58, newCol).Text = Val(ChildNode.InnerText)
                            ' The total is shown both in row 58 of the grid and in the
                            ' txtTotalCGSTCG text box.
                            txtTotalCGSTCG.Text = Val(ChildNode.InnerText)


                    End Select
                End If
            Next
        End If

        ' This runs once after the whole section has been processed, even when no NRICgDTAA
        ' entries were present. It does not run when the section node is missing, because the sub
        ' has already exited.
        sprSTCG4_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Writes one exemption detail into row Row of the given sheet: the section code goes to column
    ''' 0 and the amount to column 1, both as raw text without Val. Other child elements are
    ''' ignored. strVar is the prefix removed from element names, and the caller passes it in.
    ''' Errors are skipped by On Error Resume Next, and a Nothing node leaves the sheet unchanged.
    ''' </summary>
    Private Sub ImportCGDeduction(ByRef spread As FarPoint.Win.Spread.SheetView, Row As Integer, strVar As String, RootNode As XmlNode)
        On Error Resume Next
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes Then
            For i = 0 To RootNode.ChildNodes.Count - 1
                Dim ChildNode As XmlNode
                ChildNode = RootNode.ChildNodes(i)
                If ChildNode IsNot Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "ExemptionSecCode"
                            spread.Cells(Row, 0).Text = ChildNode.InnerText
                        Case "ExemptionAmount"
                            spread.Cells(Row, 1).Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
#End Region
End Class
