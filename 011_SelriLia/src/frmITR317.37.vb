' Reads the short-term capital gains section of an XML return into the form's Spread grids.
' ImportShortTermCapGainFor23 finds the section element by XPath and walks its children. It strips
' the strVar prefix from each element name and dispatches on the rest, writing values to fixed
' rows of sprSTCG_Sheet1 and appending list rows to sprSTCG3_Sheet1 and sprSTCG4_Sheet1. Exemption
' detail lines are handed to ImportCGDeduction, which fills one row of a detail sheet per element.
' The row and column counters live for one call only, and the sprSTCG3 and sprSTCG4 change
' handlers are called once every child has been processed.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Xml
Imports System.IO

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

#Region "Import Functions STCG"
    ''' <summary>
    ''' XmlDoc and nsmgr are only read here. strVar is the element-name prefix: it is put in front
    ''' of RootNodeName to build the XPath, and it is removed from each child's Name before the name
    ''' is matched.
    ''' </summary>
    Private Sub ImportShortTermCapGainFor23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, an error such as reading ChildNodes(3) on a node that has only three
        ' children is ignored. That one assignment is skipped, the cell keeps its old content, and
        ' the import carries on with the next statement.
        On Error Resume Next
        Dim c As Integer
        ' c is the column that every fixed-row field of sprSTCG_Sheet1 is written to, while each
        ' case below picks its own fixed row.
        c = 4
        Dim OFF_Row As Integer
        ' OFF_Row starts at the same column as c but moves right once per equity detail block, so
        ' repeated EquityMFonSTTDtls elements fill columns 4, 5, 6 and so on.
        OFF_Row = c
        Dim DtlNodeParent As XmlNode
        Dim DtlNode As XmlNode
        Dim i, j, k As Integer
        ' i counts rows written to sprSTCG3_Sheet1 across both unutilized-gain lists, and k counts
        ' rows in sprSTCG4_Sheet1. Both start at the first row.
        i = 0
        j = 0
        k = 0
        'TO PARSE THE XML FILE TO RETRIVE VALUES
        DtlNodeParent = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the section is absent, the method returns before the closing handler calls, so none
        ' of the grids is touched.
        If DtlNodeParent Is Nothing Then Exit Sub
        If DtlNodeParent.HasChildNodes Then
            ' Children are visited in document order, and some cases depend on it: CapgainonAssets
            ' looks at the exemption cell that an earlier sibling may have filled.
            For l As Integer = 0 To DtlNodeParent.ChildNodes.Count - 1
                DtlNode = DtlNodeParent.ChildNodes(l)
                If DtlNode IsNot Nothing Then
                    ' Replace removes strVar wherever it occurs in the name, not only at the
                    ' start. Names that match no case are ignored.
                    Select Case DtlNode.Name.Replace(strVar, "")
                        'sprSTCG
                        Case "SaleofLandBuild"
                            If DtlNode.HasChildNodes Then
                                For m As Integer = 0 To DtlNode.ChildNodes.Count - 1
                                    Dim SaleOfLandbuildNode As XmlNode
                                    SaleOfLandbuildNode = DtlNode.ChildNodes(m)
                                    If SaleOfLandbuildNode IsNot Nothing Then
                                        Select Case SaleOfLandbuildNode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' Rows 2 to 12 of column c hold the land and
                                                ' building block. Values are copied as text, with no
                                                ' numeric conversion.
                                                sprSTCG_Sheet1.Cells(2, c).Text = SaleOfLandbuildNode.InnerText
                                            Case "PropertyValuation"
                                                sprSTCG_Sheet1.Cells(3, c).Text = SaleOfLandbuildNode.InnerText
                                            Case "FullConsideration50C"
                                                ' FullConsideration50C goes to row 4. Row 5 is not
                                                ' written by this import.
                                                sprSTCG_Sheet1.Cells(4, c).Text = SaleOfLandbuildNode.InnerText
                                            Case "DeductSec48"
                                                ' DeductSec48 children are taken by position, not by
                                                ' name: the first four children go to rows 6 to 9. A
                                                ' reordered list therefore puts values in other
                                                ' rows, and a shorter list leaves the later rows
                                                ' unchanged.
                                                sprSTCG_Sheet1.Cells(6, c).Text = SaleOfLandbuildNode.ChildNodes(0).InnerText
                                                sprSTCG_Sheet1.Cells(7, c).Text = SaleOfLandbuildNode.ChildNodes(1).InnerText
                                                sprSTCG_Sheet1.Cells(8, c).Text = SaleOfLandbuildNode.ChildNodes(2).InnerText
                                                sprSTCG_Sheet1.Cells(9, c).Text = SaleOfLandbuildNode.ChildNodes(3).InnerText
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(10, c).Text = SaleOfLandbuildNode.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If SaleOfLandbuildNode.HasChildNodes Then
                                                    For n As Integer = 0 To SaleOfLandbuildNode.ChildNodes.Count - 1
                                                        Dim ExemptionOrDednUs54Node As XmlNode
                                                        ExemptionOrDednUs54Node = SaleOfLandbuildNode.ChildNodes(n)
                                                        Select Case ExemptionOrDednUs54Node.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' The child index n doubles as the row in
                                                                ' sprSTCG1_Sheet1. With three detail elements
                                                                ' followed by the grand total, the details fill rows
                                                                ' 0, 1 and 2. Any other child placed before them
                                                                ' shifts the rows down.
                                                                ImportCGDeduction(sprSTCG1_Sheet1, n, strVar, ExemptionOrDednUs54Node)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btnCell As New ButtonCellType
                                                                ' An empty total gives the button the caption
                                                                ' Details. Otherwise the caption is the parsed
                                                                ' number: "1500.50" shows as 1500.5, and "1,500"
                                                                ' shows as 1 because Val stops at the comma.
                                                                If ExemptionOrDednUs54Node.InnerText = "" Then
                                                                    btnCell.Text = "Details"
                                                                Else
                                                                    btnCell.Text = Val(ExemptionOrDednUs54Node.InnerText)
                                                                End If
                                                                ' The cell value is Val of the text, so an empty
                                                                ' total stores 0 while the button still reads
                                                                ' Details.
                                                                sprSTCG_Sheet1.Cells(11, c).Value = Val(ExemptionOrDednUs54Node.InnerText)
                                                                sprSTCG_Sheet1.Cells(11, c).CellType = btnCell
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' If no exemption total has been read before this
                                                ' sibling, row 11 is set to 0 so the cell is not
                                                ' left blank. A total that comes after
                                                ' CapgainonAssets in the file overwrites this.
                                                If sprSTCG_Sheet1.Cells(11, c).Text = "" Then
                                                    sprSTCG_Sheet1.Cells(11, c).Value = 0
                                                End If
                                                sprSTCG_Sheet1.Cells(12, c).Text = SaleOfLandbuildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "SlumpSaleInStcg"
                            ' The slump sale rows use Value with Val, so these three rows hold
                            ' numbers (0 for empty text) rather than raw strings. The three
                            ' children are read by position.
                            sprSTCG_Sheet1.Cells(14, c).Value = Val(DtlNode.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(15, c).Value = Val(DtlNode.ChildNodes(1).InnerText)
                            sprSTCG_Sheet1.Cells(16, c).Value = Val(DtlNode.ChildNodes(2).InnerText)
                        Case "EquityMFonSTT"
                            If DtlNode.HasChildNodes Then
                                For m As Integer = 0 To DtlNode.ChildNodes.Count - 1
                                    Dim EquityNode As XmlNode
                                    EquityNode = DtlNode.ChildNodes(m)
                                    If EquityNode IsNot Nothing Then
                                        Select Case EquityNode.Name.Replace(strVar, "")
                                            Case "MFSectionCode"
                                                ' The section code goes into the current equity
                                                ' column, so element order decides where it lands.
                                                ' With the code before its details, both end up in
                                                ' column 4 and the next code goes to column 5.
                                                Select Case EquityNode.InnerText
                                                    Case "1A"
                                                        sprSTCG_Sheet1.Cells(17, OFF_Row).Text = "111A (For Others)"
                                                    Case "5AD1biip"
                                                        sprSTCG_Sheet1.Cells(17, OFF_Row).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)"
                                                    ' Any code other than the two handled ones clears
                                                    ' the cell.
                                                    Case Else
                                                        sprSTCG_Sheet1.Cells(17, OFF_Row).Text = ""
                                                End Select
                                            Case "EquityMFonSTTDtls"
                                                If EquityNode.HasChildNodes Then
                                                    For z As Integer = 0 To EquityNode.ChildNodes.Count - 1
                                                        Dim EquityDtlsNode As XmlNode
                                                        EquityDtlsNode = EquityNode.ChildNodes(z)
                                                        Select Case EquityDtlsNode.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                sprSTCG_Sheet1.Cells(18, OFF_Row).Text = EquityDtlsNode.InnerText
                                                            Case "DeductSec48"
                                                                ' This uses the same positional layout as the land
                                                                ' block, moved to rows 20 to 23 of the equity
                                                                ' column.
                                                                sprSTCG_Sheet1.Cells(20, OFF_Row).Text = EquityDtlsNode.ChildNodes(0).InnerText
                                                                sprSTCG_Sheet1.Cells(21, OFF_Row).Text = EquityDtlsNode.ChildNodes(1).InnerText
                                                                sprSTCG_Sheet1.Cells(22, OFF_Row).Text = EquityDtlsNode.ChildNodes(2).InnerText
                                                                sprSTCG_Sheet1.Cells(23, OFF_Row).Text = EquityDtlsNode.ChildNodes(3).InnerText
                                                            Case "BalanceCG"
                                                                sprSTCG_Sheet1.Cells(24, OFF_Row).Text = EquityDtlsNode.InnerText
                                                            Case "LossSec94of7Or94of8"
                                                                ' Here the loss and the capital gain are read from
                                                                ' the first child. The NRI and other-asset blocks
                                                                ' read them from the element's own text instead.
                                                                sprSTCG_Sheet1.Cells(25, OFF_Row).Text = EquityDtlsNode.ChildNodes(0).InnerText
                                                            Case "CapgainonAssets"
                                                                sprSTCG_Sheet1.Cells(26, OFF_Row).Text = EquityDtlsNode.ChildNodes(0).InnerText

                                                        End Select
                                                    Next
                                                    ' The column moves on only when the details element
                                                    ' has children, so an empty details element does not
                                                    ' use up a column. The counter is not reset between
                                                    ' separate EquityMFonSTT elements, so a later block
                                                    ' continues in the following columns.
                                                    OFF_Row += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        Case "NRITransacSec48Dtl"
                            ' The two children are stored through Value as strings, without Val,
                            ' unlike the slump sale rows.
                            sprSTCG_Sheet1.Cells(29, c).Value = DtlNode.ChildNodes(0).InnerText
                            sprSTCG_Sheet1.Cells(30, c).Value = DtlNode.ChildNodes(1).InnerText
                        Case "NRISecur115AD"
                            If DtlNode.HasChildNodes Then
                                For m As Integer = 0 To DtlNode.ChildNodes.Count - 1
                                    Dim NRINode115AD As XmlNode
                                    NRINode115AD = DtlNode.ChildNodes(m)
                                    If NRINode115AD IsNot Nothing Then
                                        Select Case NRINode115AD.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' Rows 32 to 40 follow the land layout for this
                                                ' block, including the four positional DeductSec48
                                                ' children, and copy text as it is.
                                                sprSTCG_Sheet1.Cells(32, c).Text = NRINode115AD.InnerText
                                            Case "DeductSec48"
                                                sprSTCG_Sheet1.Cells(34, c).Text = NRINode115AD.ChildNodes(0).InnerText
                                                sprSTCG_Sheet1.Cells(35, c).Text = NRINode115AD.ChildNodes(1).InnerText
                                                sprSTCG_Sheet1.Cells(36, c).Text = NRINode115AD.ChildNodes(2).InnerText
                                                sprSTCG_Sheet1.Cells(37, c).Text = NRINode115AD.ChildNodes(3).InnerText
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(38, c).Text = NRINode115AD.InnerText
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(39, c).Text = NRINode115AD.InnerText
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(40, c).Text = NRINode115AD.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "SaleOnOtherAssets"
                            If DtlNode.HasChildNodes Then
                                For m As Integer = 0 To DtlNode.ChildNodes.Count - 1
                                    Dim othAssetsNode As XmlNode
                                    othAssetsNode = DtlNode.ChildNodes(m)
                                    If othAssetsNode IsNot Nothing Then
                                        Select Case othAssetsNode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' The other-assets block uses rows 42 to 52. Its
                                                ' exemption details go to sprSTCG2_Sheet1, and its
                                                ' total goes to row 51.
                                                sprSTCG_Sheet1.Cells(42, c).Text = othAssetsNode.InnerText
                                            Case "DeductSec48"
                                                sprSTCG_Sheet1.Cells(44, c).Text = othAssetsNode.ChildNodes(0).InnerText
                                                sprSTCG_Sheet1.Cells(45, c).Text = othAssetsNode.ChildNodes(1).InnerText
                                                sprSTCG_Sheet1.Cells(46, c).Text = othAssetsNode.ChildNodes(2).InnerText
                                                sprSTCG_Sheet1.Cells(47, c).Text = othAssetsNode.ChildNodes(3).InnerText
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(48, c).Text = othAssetsNode.InnerText
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(49, c).Text = othAssetsNode.InnerText
                                            Case "DeemedStcgOnAssets"
                                                sprSTCG_Sheet1.Cells(50, c).Text = othAssetsNode.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If othAssetsNode.HasChildNodes Then
                                                    For n As Integer = 0 To othAssetsNode.ChildNodes.Count - 1
                                                        Dim ExemptionOrDednUs54Node As XmlNode
                                                        ExemptionOrDednUs54Node = othAssetsNode.ChildNodes(n)
                                                        Select Case ExemptionOrDednUs54Node.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' As in the land block, the child index n is the row
                                                                ' written in sprSTCG2_Sheet1.
                                                                ImportCGDeduction(sprSTCG2_Sheet1, n, strVar, ExemptionOrDednUs54Node)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btnCell As New ButtonCellType
                                                                If ExemptionOrDednUs54Node.InnerText = "" Then
                                                                    btnCell.Text = "Details"
                                                                Else
                                                                    btnCell.Text = Val(ExemptionOrDednUs54Node.InnerText)
                                                                End If
                                                                sprSTCG_Sheet1.Cells(51, c).Value = Val(ExemptionOrDednUs54Node.InnerText)
                                                                sprSTCG_Sheet1.Cells(51, c).CellType = btnCell
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Same rule as row 11: row 51 gets 0 if no exemption
                                                ' total was read earlier in this block.
                                                If sprSTCG_Sheet1.Cells(51, c).Text = "" Then
                                                    sprSTCG_Sheet1.Cells(51, c).Value = 0
                                                End If
                                                sprSTCG_Sheet1.Cells(52, c).Text = othAssetsNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "UnutilizedStcgFlag"
                            ' Only an exact Y or N maps to Yes or No. Anything else, including
                            ' empty text or lower case, shows NA.
                            If DtlNode.InnerText = "Y" Then
                                sprSTCG_Sheet1.Cells(53, c).Text = "Yes"
                            ElseIf DtlNode.InnerText = "N" Then
                                sprSTCG_Sheet1.Cells(53, c).Text = "No"
                            Else
                                sprSTCG_Sheet1.Cells(53, c).Text = "NA"
                            End If
                        Case "UnutilizedCg"
                            If DtlNode.HasChildNodes Then
                                For m As Integer = 0 To DtlNode.ChildNodes.Count - 1
                                    Dim UnutilizedCg As XmlNode
                                    UnutilizedCg = DtlNode.ChildNodes(m)
                                    ' Each child is one list row whose first five children are
                                    ' read by position. Columns 3 and 4 are converted with Val,
                                    ' and the first three columns stay as text.
                                    sprSTCG3_Sheet1.Cells(i, 0).Text = UnutilizedCg.ChildNodes(0).InnerText
                                    sprSTCG3_Sheet1.Cells(i, 1).Text = UnutilizedCg.ChildNodes(1).InnerText
                                    sprSTCG3_Sheet1.Cells(i, 2).Text = UnutilizedCg.ChildNodes(2).InnerText
                                    sprSTCG3_Sheet1.Cells(i, 3).Value = Val(UnutilizedCg.ChildNodes(3).InnerText)
                                    sprSTCG3_Sheet1.Cells(i, 4).Value = Val(UnutilizedCg.ChildNodes(4).InnerText)
                                    i += 1
                                Next
                            End If
                        Case "UnutilizedCgConst"
                            If DtlNode.HasChildNodes Then
                                For m As Integer = 0 To DtlNode.ChildNodes.Count - 1
                                    Dim UnutilizedCg As XmlNode
                                    UnutilizedCg = DtlNode.ChildNodes(m)
                                    ' Rows continue where the UnutilizedCg list stopped, because i
                                    ' is shared by both lists. The sheet grows by one row whenever
                                    ' i reaches RowCount: with 2 rows and i = 2, the count becomes
                                    ' 3 before the write.
                                    If i >= sprSTCG3_Sheet1.RowCount Then
                                        sprSTCG3_Sheet1.RowCount += 1
                                    End If
                                    sprSTCG3_Sheet1.Cells(i, 0).Text = UnutilizedCg.ChildNodes(0).InnerText
                                    sprSTCG3_Sheet1.Cells(i, 1).Text = UnutilizedCg.ChildNodes(1).InnerText
                                    sprSTCG3_Sheet1.Cells(i, 2).Text = UnutilizedCg.ChildNodes(2).InnerText
                                    sprSTCG3_Sheet1.Cells(i, 3).Value = Val(UnutilizedCg.ChildNodes(3).InnerText)
                                    sprSTCG3_Sheet1.Cells(i, 4).Value = Val(UnutilizedCg.ChildNodes(4).InnerText)
                                    i += 1
                                Next
                            End If
                        Case "AmtDeemedStcg"
                            ' The sprSTCG3 handler is called directly with Nothing for sender and
                            ' arguments, after whatever unutilized rows have been read so far. Row
                            ' 55 is written after the call, so the file's value replaces anything
                            ' the call may have put in that cell.
                            sprSTCG3_Change(Nothing, Nothing)
                            sprSTCG_Sheet1.Cells(55, c).Text = DtlNode.InnerText
                        Case "TotalAmtDeemedStcg"
                            ' The total of deemed gains is copied as text into row 56.
                            sprSTCG_Sheet1.Cells(56, c).Text = DtlNode.InnerText
                        Case "NRICgDTAA"
                            If DtlNode.HasChildNodes Then
                                For m As Integer = 0 To DtlNode.ChildNodes.Count - 1
                                    Dim NRIDTAAnode As XmlNode
                                    NRIDTAAnode = DtlNode.ChildNodes(m)
                                    ' This follows the same grow-by-one pattern as the unutilized
                                    ' list, using k. Only column 5 is converted with Val, and the
                                    ' other five columns keep the raw text.
                                    If k >= sprSTCG4_Sheet1.RowCount Then
                                        sprSTCG4_Sheet1.RowCount += 1
                                    End If
                                    sprSTCG4_Sheet1.Cells(k, 0).Text = NRIDTAAnode.ChildNodes(0).InnerText
                                    sprSTCG4_Sheet1.Cells(k, 1).Text = NRIDTAAnode.ChildNodes(1).InnerText
                                    sprSTCG4_Sheet1.Cells(k, 2).Text = NRIDTAAnode.ChildNodes(2).InnerText
                                    sprSTCG4_Sheet1.Cells(k, 3).Text = NRIDTAAnode.ChildNodes(3).InnerText
                                    sprSTCG4_Sheet1.Cells(k, 4).Text = NRIDTAAnode.ChildNodes(4).InnerText
                                    sprSTCG4_Sheet1.Cells(k, 5).Value = Val(NRIDTAAnode.ChildNodes(5).InnerText)
                                    k += 1
                                Next
                            End If
                        Case "TotalSTCG"
                            ' The total is shown in two places: the text box and row 58 of the
                            ' grid, both copied as text.
                            txtTotalSTCG.Text = DtlNode.InnerText
                            sprSTCG_Sheet1.Cells(58, c).Text = DtlNode.InnerText
                    End Select
                End If
            Next
        End If
        ' Both handlers run once more after all children are processed, even when the section
        ' element has no children. They are skipped only when the section node was not found.
        sprSTCG3_Change(Nothing, Nothing)
        sprSTCG4_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Fills one row of the given sheet from one exemption detail element: the section code goes to
    ''' column 0 and the amount to column 1, both as text. Children are matched by name after strVar
    ''' is removed, so their order does not matter. Unknown children are ignored, and a later
    ''' duplicate overwrites an earlier one.
    ''' </summary>
    Private Sub ImportCGDeduction(ByRef spread As SheetView, ByVal Row As Integer, ByVal strVar As String, ByVal RootNode As XmlNode)
        On Error Resume Next
        ' A Nothing node leaves the row unchanged, and errors are swallowed as in the caller.
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes Then
            For m As Integer = 0 To RootNode.ChildNodes.Count - 1
                Dim DeductionNode As XmlNode
                DeductionNode = RootNode.ChildNodes(m)
                If DeductionNode IsNot Nothing Then
                    Select Case DeductionNode.Name.Replace(strVar, "")
                        Case "ExemptionSecCode"
                            spread.Cells(Row, 0).Text = DeductionNode.InnerText
                        Case "ExemptionAmount"
                            spread.Cells(Row, 1).Text = DeductionNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
#End Region
End Class
