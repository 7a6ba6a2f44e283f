' Copies the short-term capital gain section of the form's loaded XML return into the sprSTCG
' spread sheets and the total text box. XmlDoc, nsmgr and the prefix strVar are form state: the
' section is found through the namespace manager, and strVar is stripped from every element name
' before it is matched. ImportShortTermCapGainFor23 walks the section's children in document order
' and writes most single amounts into the fixed rows of sprSTCG_Sheet1. It hands each exemption
' detail row to ImportCGDeduction, fills two growable list sheets from repeated elements, and runs
' the sprSTCG3 and sprSTCG4 change handlers directly with Nothing arguments.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps each known child of ShortTermCapGain to fixed rows of sprSTCG_Sheet1, mostly in column
    ''' 4. Repeated entries go to sprSTCG1–4 instead. Unknown element names match no Case and are
    ''' ignored. Some results depend on element order, because later elements read cells that
    ''' earlier ones wrote.
    ''' </summary>
    Private Sub ImportShortTermCapGainFor23()
        ' A failing statement is skipped and the next one runs. So if a positional child is
        ' absent, ChildNodes(n) yields Nothing, the .InnerText call throws, and that one cell
        ' keeps its previous content while the rest of the import carries on.
        On Error Resume Next
        ' IncCol stays at column 4 for single-valued blocks. IndexCol starts there and moves right
        ' once per EquityMFonSTTDtls block, giving each mutual-fund entry its own column.
        Dim IncCol = 4
        Dim IndexCol = IncCol
        ' These are the next free row in sprSTCG3 (UnutilizedCg) and in sprSTCG4 (NRICgDTAA). Both
        ' start at 0 on every import, so rows are overwritten from the top.
        Dim refRow As Integer = 0
        Dim refRowDec As Integer = 0
        Dim refRowDeprAsset As Integer = 0
        Dim RootNode As XmlNode, ChildNode As XmlNode
        ' The "//" path finds the element at any depth. Without it the method returns at once, and
        ' the sprSTCG4_Change call at the end is not reached either.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & "ShortTermCapGain", nsmgr)
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes Then
            For K = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(K)
                If Not ChildNode Is Nothing Then
                    ' Replace removes the prefix wherever it occurs, so "ns:FullConsideration" and
                    ' "FullConsideration" both match the same Case.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "SaleofLandBuild"
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode1 = ChildNode.ChildNodes(j)
                                    If Not ChildNode1 Is Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            ' Val reads the leading number and ignores the rest,
                                            ' so "1500.50" becomes 1500.5 and "" or "abc" becomes
                                            ' 0. With Option Strict Off the Double is converted to
                                            ' text implicitly.
                                            Case "FullConsideration" : sprSTCG_Sheet1.Cells(2, IncCol).Text = Val(ChildNode1.InnerText)
                                            Case "PropertyValuation" : sprSTCG_Sheet1.Cells(3, IncCol).Text = Val(ChildNode1.InnerText)
                                            Case "FullConsideration50C" : sprSTCG_Sheet1.Cells(4, IncCol).Text = Val(ChildNode1.InnerText)
                                            ' The four DeductSec48 children are read purely by
                                            ' position into rows 6–9, so their order in the XML
                                            ' decides which row each lands in.
                                            Case "DeductSec48" : sprSTCG_Sheet1.Cells(6, IncCol).Text = Val(ChildNode1.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(7, IncCol).Text = Val(ChildNode1.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(8, IncCol).Text = Val(ChildNode1.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(9, IncCol).Text = Val(ChildNode1.ChildNodes(3).InnerText)
                                            Case "BalanceCG" : sprSTCG_Sheet1.Cells(10, IncCol).Text = Val(ChildNode1.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If ChildNode1.HasChildNodes Then
                                                    For y As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                        Dim ChildNode2 = ChildNode1.ChildNodes(y)
                                                        Select Case ChildNode2.Name.Replace(strVar, "")
                                                            ' The loop index y doubles as the sprSTCG1 row. With
                                                            ' details at indexes 0 and 1 and the grand total at
                                                            ' index 2, the details fill rows 0 and 1. A
                                                            ' non-detail sibling placed first would shift every
                                                            ' detail down one row.
                                                            Case "ExemptionOrDednUs54Dtls" : ImportCGDeduction(sprSTCG1_Sheet1, y, strVar, ChildNode2)
                                                            Case "ExemptionGrandTotal"
                                                                ' Row 11 becomes a button whose caption shows the
                                                                ' total, or "Details" when the element is empty,
                                                                ' while the cell Value holds the number. An empty
                                                                ' total therefore stores Val("") = 0.
                                                                Dim btnCGDetails As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If ChildNode2.InnerText = "" Then
                                                                    btnCGDetails.Text = "Details"
                                                                Else
                                                                    btnCGDetails.Text = Val(ChildNode2.InnerText)
                                                                End If

                                                                sprSTCG_Sheet1.Cells(11, IncCol).Value = Val(ChildNode2.InnerText)
                                                                sprSTCG_Sheet1.Cells(11, IncCol).CellType = btnCGDetails

                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Row 11 gets 0 only if no ExemptionGrandTotal was
                                                ' written before this element. An exemption block
                                                ' that comes after CapgainonAssets still overwrites
                                                ' it later.
                                                If sprSTCG_Sheet1.Cells(11, IncCol).Text = "" Then sprSTCG_Sheet1.Cells(11, IncCol).Value = 0
                                                sprSTCG_Sheet1.Cells(12, IncCol).Text = Val(ChildNode1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' The three slump-sale amounts are taken by position into rows 14–16 and
                        ' stored as numeric Values rather than text.
                        Case "SlumpSaleInStcg" : sprSTCG_Sheet1.Cells(14, IncCol).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(15, IncCol).Value = Val(ChildNode.ChildNodes(1).InnerText)
                            sprSTCG_Sheet1.Cells(16, IncCol).Value = Val(ChildNode.ChildNodes(2).InnerText)
                        Case "EquityMFonSTT"
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode11 As XmlNode
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode11 = ChildNode.ChildNodes(j)
                                    If Not ChildNode11 Is Nothing Then
                                        Select Case ChildNode11.Name.Replace(strVar, "")
                                            Case "MFSectionCode"
                                                Select Case ChildNode11.InnerText
                                                    ' The section code is written to row 17 of the
                                                    ' current IndexCol. Because IndexCol moves only
                                                    ' after a details block, a code that comes before
                                                    ' its details shares that block's column: code,
                                                    ' details, code, details fill columns 4, 4, 5, 5.
                                                    Case "1A" : sprSTCG_Sheet1.Cells(17, IndexCol).Text = "111A (For Others)"
                                                    Case "5AD1biip" : sprSTCG_Sheet1.Cells(17, IndexCol).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)"
                                                    Case Else : sprSTCG_Sheet1.Cells(17, IndexCol).Text = ""
                                                End Select
                                            ' Each details block fills rows 18–26 of the current
                                            ' IndexCol column. Rows 19, 27 and 28 are not written
                                            ' by this block.
                                            Case "EquityMFonSTTDtls"
                                                If ChildNode11.HasChildNodes Then
                                                    Dim ChildNode12 As XmlNode
                                                    For i As Integer = 0 To ChildNode11.ChildNodes.Count - 1
                                                        ChildNode12 = ChildNode11.ChildNodes(i)
                                                        Select Case ChildNode12.Name.Replace(strVar, "")
                                                            Case "FullConsideration" : sprSTCG_Sheet1.Cells(18, IndexCol).Text = Val(ChildNode12.InnerText)
                                                            Case "DeductSec48"
                                                                sprSTCG_Sheet1.Cells(20, IndexCol).Text = Val(ChildNode12.ChildNodes(0).InnerText)
                                                                sprSTCG_Sheet1.Cells(21, IndexCol).Text = Val(ChildNode12.ChildNodes(1).InnerText)
                                                                sprSTCG_Sheet1.Cells(22, IndexCol).Text = Val(ChildNode12.ChildNodes(2).InnerText)
                                                                sprSTCG_Sheet1.Cells(23, IndexCol).Text = Val(ChildNode12.ChildNodes(3).InnerText)
                                                            Case "BalanceCG" : sprSTCG_Sheet1.Cells(24, IndexCol).Text = Val(ChildNode12.InnerText)
                                                            ' Unlike the other blocks, this one reads the first
                                                            ' child node. For an element holding only text, that
                                                            ' child is the text node, which carries the same
                                                            ' value as InnerText.
                                                            Case "LossSec94of7Or94of8" : sprSTCG_Sheet1.Cells(25, IndexCol).Text = Val(ChildNode12.ChildNodes(0).InnerText)
                                                            Case "CapgainonAssets" : sprSTCG_Sheet1.Cells(26, IndexCol).Text = Val(ChildNode12.ChildNodes(0).InnerText)
                                                        End Select
                                                    Next
                                                    ' The column advances only when the details element
                                                    ' had children. An empty details element leaves the
                                                    ' next entry writing over the same column.
                                                    IndexCol += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If

                        ' The two NRI section 48 amounts come by position into rows 29 and 30 as
                        ' numeric Values.
                        Case "NRITransacSec48Dtl" : sprSTCG_Sheet1.Cells(29, IncCol).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(30, IncCol).Value = Val(ChildNode.ChildNodes(1).InnerText)
                        ' The layout matches the land/building block but targets rows 32–40, and
                        ' it has no exemption handling.
                        Case "NRISecur115AD"
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode1 As XmlNode
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(j)
                                    If Not ChildNode1 Is Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "FullConsideration" : sprSTCG_Sheet1.Cells(32, IncCol).Text = Val(ChildNode1.InnerText)
                                            Case "DeductSec48"
                                                sprSTCG_Sheet1.Cells(34, IncCol).Text = Val(ChildNode1.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(35, IncCol).Text = Val(ChildNode1.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(36, IncCol).Text = Val(ChildNode1.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(37, IncCol).Text = Val(ChildNode1.ChildNodes(3).InnerText)
                                            Case "BalanceCG" : sprSTCG_Sheet1.Cells(38, IncCol).Text = Val(ChildNode1.InnerText)
                                            Case "LossSec94of7Or94of8" : sprSTCG_Sheet1.Cells(39, IncCol).Text = Val(ChildNode1.InnerText)
                                            Case "CapgainonAssets" : sprSTCG_Sheet1.Cells(40, IncCol).Text = Val(ChildNode1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' This block targets rows 42–52. It adds a deemed-STCG amount in row 50
                        ' and reuses the exemption handling, with details going to sprSTCG2 and
                        ' the total to row 51.
                        Case "SaleOnOtherAssets"
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode11 As XmlNode
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode11 = ChildNode.ChildNodes(j)
                                    If Not ChildNode11 Is Nothing Then
                                        Select Case ChildNode11.Name.Replace(strVar, "")
                                            Case "FullConsideration" : sprSTCG_Sheet1.Cells(42, IncCol).Text = Val(ChildNode11.InnerText)
                                            Case "DeductSec48"
                                                sprSTCG_Sheet1.Cells(44, IncCol).Text = Val(ChildNode11.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(45, IncCol).Text = Val(ChildNode11.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(46, IncCol).Text = Val(ChildNode11.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(47, IncCol).Text = Val(ChildNode11.ChildNodes(3).InnerText)
                                            Case "BalanceCG" : sprSTCG_Sheet1.Cells(48, IncCol).Text = Val(ChildNode11.InnerText)
                                            Case "LossSec94of7Or94of8" : sprSTCG_Sheet1.Cells(49, IncCol).Text = Val(ChildNode11.InnerText)
                                            Case "DeemedSTCGDeprAsset" : sprSTCG_Sheet1.Cells(50, IncCol).Text = Val(ChildNode11.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If ChildNode11.HasChildNodes Then
                                                    For y As Integer = 0 To ChildNode11.ChildNodes.Count - 1
                                                        Dim ChildNode2 = ChildNode11.ChildNodes(y)
                                                        Select Case ChildNode2.Name.Replace(strVar, "")
                                                            ' As with sprSTCG1, the child index y is the
                                                            ' sprSTCG2 row, so details fill rows in the order
                                                            ' they appear among their siblings.
                                                            Case "ExemptionOrDednUs54Dtls" : ImportCGDeduction(sprSTCG2_Sheet1, y, strVar, ChildNode2)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btnCGDetails As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If ChildNode2.InnerText = "" Then
                                                                    btnCGDetails.Text = "Details"
                                                                Else
                                                                    btnCGDetails.Text = Val(ChildNode2.InnerText)
                                                                End If

                                                                sprSTCG_Sheet1.Cells(51, IncCol).Value = Val(ChildNode2.InnerText)
                                                                sprSTCG_Sheet1.Cells(51, IncCol).CellType = btnCGDetails

                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' The same order rule as row 11 applies: row 51
                                                ' defaults to 0 only when no exemption total has
                                                ' been written yet.
                                                If sprSTCG_Sheet1.Cells(51, IncCol).Text = "" Then sprSTCG_Sheet1.Cells(51, IncCol).Value = 0
                                                sprSTCG_Sheet1.Cells(52, IncCol).Text = Val(ChildNode11.InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        Case "UnutilizedStcgFlag"
                            ' Only exact "Y" and "N" are recognised. Any other text, including
                            ' empty or lowercase, shows as "NA".
                            If ChildNode.InnerText = "Y" Then
                                sprSTCG_Sheet1.Cells(53, IncCol).Text = "Yes"
                            Else
                                If ChildNode.InnerText = "N" Then
                                    sprSTCG_Sheet1.Cells(53, IncCol).Text = "No"
                                Else
                                    sprSTCG_Sheet1.Cells(53, IncCol).Text = "NA"
                                End If
                            End If

                        Case "UnutilizedCg"
                            If ChildNode.HasChildNodes Then
                                For L = 0 To ChildNode.ChildNodes.Count - 1
                                    ' The sheet grows when the next row is the last one, so a
                                    ' spare empty row always follows the data. With RowCount 3,
                                    ' writing row 2 first raises RowCount to 4.
                                    If refRow >= sprSTCG3_Sheet1.RowCount - 1 Then
                                        sprSTCG3_Sheet1.RowCount += 1
                                    End If
                                    Dim ChildNode1 As XmlNode = ChildNode.ChildNodes(L)
                                    ' Each entry's five children are read by position. The first
                                    ' three are kept as raw text, while the last two go through
                                    ' Val into numeric Values.
                                    sprSTCG3_Sheet1.Cells(refRow, 0).Text = ChildNode1.ChildNodes(0).InnerText
                                    sprSTCG3_Sheet1.Cells(refRow, 1).Text = ChildNode1.ChildNodes(1).InnerText
                                    sprSTCG3_Sheet1.Cells(refRow, 2).Text = ChildNode1.ChildNodes(2).InnerText
                                    sprSTCG3_Sheet1.Cells(refRow, 3).Value = Val(ChildNode1.ChildNodes(3).InnerText)
                                    sprSTCG3_Sheet1.Cells(refRow, 4).Value = Val(ChildNode1.ChildNodes(4).InnerText)
                                    refRow = refRow + 1
                                Next
                            End If

                        ' The sprSTCG3 change handler runs here as a direct call, with no real
                        ' sender or event arguments. Rows loaded by an earlier UnutilizedCg
                        ' element are already present, and row 55 is written after the call, so it
                        ' ends up holding the imported amount.
                        Case "AmtDeemedStcg" : sprSTCG3_Change(Nothing, Nothing)
                            sprSTCG_Sheet1.Cells(55, IncCol).Text = Val(ChildNode.InnerText)

                        Case "TotalAmtDeemedStcg" : sprSTCG_Sheet1.Cells(56, IncCol).Text = Val(ChildNode.InnerText)
                        Case "NRICgDTAA"
                            If ChildNode.HasChildNodes Then
                                For L = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode5 As XmlNode = ChildNode.ChildNodes(L)
                                    ' Unlike sprSTCG3, this sheet grows only when the next row is
                                    ' past the end, so no spare row is kept. With RowCount 2,
                                    ' writing row 2 raises RowCount to 3.
                                    If refRowDeprAsset >= sprSTCG4_Sheet1.RowCount Then
                                        sprSTCG4_Sheet1.RowCount += 1
                                    End If
                                    ' The first five children are copied as raw text, and only the
                                    ' sixth, the amount, is converted with Val.
                                    sprSTCG4_Sheet1.Cells(refRowDeprAsset, 0).Text = ChildNode5.ChildNodes(0).InnerText
                                    sprSTCG4_Sheet1.Cells(refRowDeprAsset, 1).Text = ChildNode5.ChildNodes(1).InnerText
                                    sprSTCG4_Sheet1.Cells(refRowDeprAsset, 2).Text = ChildNode5.ChildNodes(2).InnerText
                                    sprSTCG4_Sheet1.Cells(refRowDeprAsset, 3).Text = ChildNode5.ChildNodes(3).InnerText
                                    sprSTCG4_Sheet1.Cells(refRowDeprAsset, 4).Text = ChildNode5.ChildNodes(4).InnerText
                                    sprSTCG4_Sheet1.Cells(refRowDeprAsset, 5).Value = Val(ChildNode5.ChildNodes(5).InnerText)
                                    refRowDeprAsset = refRowDeprAsset + 1
                                Next
                            End If

                        ' The same total goes both to row 58 and to the form's total text box.
                        Case "TotalSTCG" : sprSTCG_Sheet1.Cells(58, IncCol).Text = Val(ChildNode.InnerText)
                            txtTotalCGSTCG.Text = Val(ChildNode.InnerText)
                    End Select
                End If
            Next
        End If
        ' This runs once after every element has been processed, whether or not NRICgDTAA was
        ' present, so the sprSTCG4 handler sees the final state of all the sheets.
        sprSTCG4_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Fills one row of an exemption sheet: the section code goes to column 0 and the amount to
    ''' column 1, both as raw text without Val. If a child name repeats, the last one wins. The
    ''' caller chooses both the sheet and the row.
    ''' </summary>
    Private Sub ImportCGDeduction(ByRef spread As FarPoint.Win.Spread.SheetView, ByVal Row As Integer, ByVal strVar As String, ByVal RootNode As XmlNode)
        ' With errors skipped, a failed cell write leaves that cell as it was, and processing
        ' continues with the next child.
        On Error Resume Next
        Dim ChildNode As XmlNode
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes Then
            For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(i)
                If Not ChildNode Is Nothing Then
                    ' The caller's prefix is passed in as a parameter, which shadows the
                    ' form-level strVar inside this method.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "ExemptionSecCode" : spread.Cells(Row, 0).Text = ChildNode.InnerText
                        Case "ExemptionAmount" : spread.Cells(Row, 1).Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
End Class
