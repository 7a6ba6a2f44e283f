' Loads capital-gain figures from an XML return document into the form's spreadsheet grids and a
' total text box. One routine copies an exemption section code and amount from a node's children
' into a caller-chosen row of a passed sheet. The other finds a root element by XPath and walks
' its children, matching each element name (with strVar removed) to fixed cells of sprSTCG_Sheet1,
' to growing rows of the two list sheets sprSTCG1 and sprSTCG2, or to txtTotalCGSTCG. Most values
' are matched by element name, but several blocks are read by child position, so the XML child
' order decides which row gets which value. After the walk, the change handlers of the two list
' grids are called directly so their own logic runs on the loaded rows.
Imports System.Xml
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the direct children of RootNode and writes into row Row of the given sheet:
    ''' ExemptionSecCode goes to column 0 and ExemptionAmount to column 1. Other elements are
    ''' ignored. A missing element leaves its cell unchanged. If an element appears twice, the later
    ''' one overwrites the earlier. Callers pick Row, so several deduction nodes can fill different
    ''' rows of the same sheet.
    ''' </summary>
    Private Sub ImportCGDeduction(ByRef spread As FarPoint.Win.Spread.SheetView, ByVal Row As Integer, ByVal strVar As String, ByVal RootNode As XmlNode)
        Dim childNode As XmlNode
        Dim strName As String

        If RootNode Is Nothing Then Exit Sub

        If RootNode.HasChildNodes = True Then
            For intFields = 0 To RootNode.ChildNodes.Count - 1
                childNode = RootNode.ChildNodes(intFields)
                If childNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not only a leading
                    ' one, so an element named strVar & "ExemptionAmount" compares as
                    ' "ExemptionAmount".
                    strName = childNode.Name.Replace(strVar, "")
                    Select Case strName
                        Case "ExemptionSecCode" : spread.Cells(Row, 0).Text = childNode.InnerText
                        Case "ExemptionAmount" : spread.Cells(Row, 1).Text = childNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' The XPath "//" &amp; strVar &amp; RootNodeName selects the first matching element anywhere
    ''' in the document, resolved through nsmgr, so the prefix in strVar has to be known to nsmgr
    ''' for the query to match. With no match the sub returns before touching any grid and before
    ''' the change handlers at the end are called.
    ''' </summary>
    Private Sub ImportShortTermCapGainFor23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Every single-value section writes into this fixed column 4 of sprSTCG_Sheet1. Only the
        ' equity/MF blocks move on to later columns, through colCountSTCG.
        Dim ColIndex As Integer = 4
        ' RowIndex is the next free row of sprSTCG1 and is shared by both unutilized-loss lists.
        ' RowIndexCF is the next free row of sprSTCG2. Both start at 0, so the lists fill from the
        ' top row.
        Dim RowIndex As Short = 0, RowIndex1 As Short = 0, RowIndexCF As Short = 0
        ' Declared at method level, so its value carries across every EquityMFonSTT element under
        ' the root, not just one.
        Dim colCountSTCG As Integer = ColIndex
        Dim RootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If RootNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        Dim strName As String
        If RootNode.HasChildNodes = True Then
            For intFields = 0 To RootNode.ChildNodes.Count - 1
                childNode = RootNode.ChildNodes(intFields)
                If childNode IsNot Nothing Then
                    strName = childNode.Name.Replace(strVar, "")
                    Select Case strName
                        ' Land and building sale values go to rows 2, 3, 4 and 6 to 12 of column
                        ' 4. Row 5 is not written by this block.
                        Case "SaleofLandBuild"
                            If childNode.HasChildNodes = True Then
                                Dim SaleLandBuildNod As XmlNode
                                For chldCounter = 0 To childNode.ChildNodes.Count - 1
                                    SaleLandBuildNod = childNode.ChildNodes(chldCounter)
                                    If SaleLandBuildNod IsNot Nothing Then
                                        strName = SaleLandBuildNod.Name.Replace(strVar, "")
                                        Select Case strName
                                            Case "FullConsideration" : sprSTCG_Sheet1.Cells(2, ColIndex).Text = SaleLandBuildNod.InnerText
                                            Case "PropertyValuation" : sprSTCG_Sheet1.Cells(3, ColIndex).Text = SaleLandBuildNod.InnerText
                                            Case "FullConsideration50C" : sprSTCG_Sheet1.Cells(4, ColIndex).Text = SaleLandBuildNod.InnerText
                                            ' The four deduction children are read by position
                                            ' into rows 6 to 9 and their names are never checked,
                                            ' so the XML must list them in that order for each
                                            ' figure to land in its intended row.
                                            Case "DeductSec48" : sprSTCG_Sheet1.Cells(6, ColIndex).Text = IIf(SaleLandBuildNod.ChildNodes(0) Is Nothing, 0, SaleLandBuildNod.ChildNodes(0).InnerText) 'cost of acq
                                                sprSTCG_Sheet1.Cells(7, ColIndex).Text = IIf(SaleLandBuildNod.ChildNodes(1) Is Nothing, 0, SaleLandBuildNod.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(8, ColIndex).Text = IIf(SaleLandBuildNod.ChildNodes(2) Is Nothing, 0, SaleLandBuildNod.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(9, ColIndex).Text = IIf(SaleLandBuildNod.ChildNodes(3) Is Nothing, 0, SaleLandBuildNod.ChildNodes(3).InnerText)
                                            Case "BalanceCG" : sprSTCG_Sheet1.Cells(10, ColIndex).Text = SaleLandBuildNod.InnerText
                                            ' Only the text of the first child of the exemption
                                            ' element goes into row 11.
                                            Case "ExemptionOrDednUs54" : sprSTCG_Sheet1.Cells(11, ColIndex).Text = SaleLandBuildNod.ChildNodes(0).InnerText
                                            Case "CapgainonAssets" : sprSTCG_Sheet1.Cells(12, ColIndex).Text = SaleLandBuildNod.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Each EquityMFonSTT element under the root is walked on its own, and its
                        ' section label and detail figures are written into the current
                        ' colCountSTCG column.
                        Case "EquityMFonSTT"
                            If childNode.HasChildNodes = True Then
                                For chldCounter = 0 To childNode.ChildNodes.Count - 1
                                    Dim EqMFonSTTNode As XmlNode = childNode.ChildNodes(chldCounter)
                                    If EqMFonSTTNode IsNot Nothing Then
                                        strName = EqMFonSTTNode.Name.Replace(strVar, "")
                                        Select Case strName
                                            ' Both recognised codes, "1A" and "5AD1biip", write
                                            ' the same label into row 13. Any other code leaves
                                            ' row 13 of that column unchanged.
                                            Case "MFSectionCode" : If EqMFonSTTNode.InnerText = "1A" Then
                                                    sprSTCG_Sheet1.Cells(13, colCountSTCG).Text = "111A (For Others)"
                                                ElseIf EqMFonSTTNode.InnerText = "5AD1biip" Then
                                                    sprSTCG_Sheet1.Cells(13, colCountSTCG).Text = "111A (For Others)"
                                                End If
                                            ' Detail figures are matched by name into rows 14 and
                                            ' 16 to 22 of the current column. Row 15 is not
                                            ' written. The inner children are used without a
                                            ' Nothing check.
                                            Case "EquityMFonSTTDtls"
                                                If EqMFonSTTNode.HasChildNodes = True Then
                                                    For IhldCn = 0 To EqMFonSTTNode.ChildNodes.Count - 1
                                                        Dim EqMFonSTT As XmlNode = EqMFonSTTNode.ChildNodes(IhldCn)
                                                        Dim EqMFonSTTName As String = EqMFonSTT.Name.Replace(strVar, "")
                                                        Select Case EqMFonSTTName
                                                            Case "FullConsideration" : sprSTCG_Sheet1.Cells(14, colCountSTCG).Text = EqMFonSTT.InnerText
                                                            ' Same positional rule as the land block: children 0
                                                            ' to 3 of DeductSec48 fill rows 16 to 19 in that
                                                            ' order.
                                                            Case "DeductSec48" : sprSTCG_Sheet1.Cells(16, colCountSTCG).Text = IIf(EqMFonSTT.ChildNodes(0) Is Nothing, 0, EqMFonSTT.ChildNodes(0).InnerText) 'cost of acq
                                                                sprSTCG_Sheet1.Cells(17, colCountSTCG).Text = IIf(EqMFonSTT.ChildNodes(1) Is Nothing, 0, EqMFonSTT.ChildNodes(1).InnerText)
                                                                sprSTCG_Sheet1.Cells(18, colCountSTCG).Text = IIf(EqMFonSTT.ChildNodes(2) Is Nothing, 0, EqMFonSTT.ChildNodes(2).InnerText)
                                                                sprSTCG_Sheet1.Cells(19, colCountSTCG).Text = IIf(EqMFonSTT.ChildNodes(3) Is Nothing, 0, EqMFonSTT.ChildNodes(3).InnerText)
                                                            Case "BalanceCG" : sprSTCG_Sheet1.Cells(20, colCountSTCG).Text = EqMFonSTT.InnerText
                                                            ' In this block, the loss and capital-gain rows take
                                                            ' the first child's text. The NRI and other-assets
                                                            ' blocks below take the element's own InnerText.
                                                            Case "LossSec94of7Or94of8" : sprSTCG_Sheet1.Cells(21, colCountSTCG).Text = EqMFonSTT.ChildNodes(0).InnerText
                                                            Case "CapgainonAssets" : sprSTCG_Sheet1.Cells(22, colCountSTCG).Text = EqMFonSTT.ChildNodes(0).InnerText
                                                        End Select
                                                    Next
                                                    ' The column advances once per details element that
                                                    ' has children. Example: two EquityMFonSTT elements,
                                                    ' each with details, fill columns 4 and then 5,
                                                    ' leaving colCountSTCG at 6. A MFSectionCode placed
                                                    ' after its details would therefore land in the next
                                                    ' column, so it has to come first to share a column.
                                                    colCountSTCG += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        Case "NRITransacSec48Dtl"
                            ' The first two children, taken by position, fill rows 25 and 26 of
                            ' column 4.
                            sprSTCG_Sheet1.Cells(25, ColIndex).Text = IIf(childNode.ChildNodes(0) Is Nothing, 0, childNode.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(26, ColIndex).Text = IIf(childNode.ChildNodes(1) Is Nothing, 0, childNode.ChildNodes(1).InnerText)
                        ' NRI securities values go to rows 28 and 30 to 36 of column 4, with the
                        ' deduction children again taken by position for rows 30 to 33. Row 29 is
                        ' not written.
                        Case "NRISecur115AD"
                            If childNode.HasChildNodes = True Then
                                For chldCounter = 0 To childNode.ChildNodes.Count - 1
                                    Dim NriSecur115Node As XmlNode = childNode.ChildNodes(chldCounter)
                                    If NriSecur115Node IsNot Nothing Then
                                        strName = NriSecur115Node.Name.Replace(strVar, "")
                                        Select Case strName
                                            Case "FullConsideration" : sprSTCG_Sheet1.Cells(28, ColIndex).Text = NriSecur115Node.InnerText
                                            Case "DeductSec48" : sprSTCG_Sheet1.Cells(30, ColIndex).Text = IIf(NriSecur115Node.ChildNodes(0) Is Nothing, 0, NriSecur115Node.ChildNodes(0).InnerText) 'cost of acq
                                                sprSTCG_Sheet1.Cells(31, ColIndex).Text = IIf(NriSecur115Node.ChildNodes(1) Is Nothing, 0, NriSecur115Node.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(32, ColIndex).Text = IIf(NriSecur115Node.ChildNodes(2) Is Nothing, 0, NriSecur115Node.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(33, ColIndex).Text = IIf(NriSecur115Node.ChildNodes(3) Is Nothing, 0, NriSecur115Node.ChildNodes(3).InnerText)
                                            Case "BalanceCG" : sprSTCG_Sheet1.Cells(34, ColIndex).Text = NriSecur115Node.InnerText
                                            Case "LossSec94of7Or94of8" : sprSTCG_Sheet1.Cells(35, ColIndex).Text = NriSecur115Node.InnerText
                                            Case "CapgainonAssets" : sprSTCG_Sheet1.Cells(36, ColIndex).Text = NriSecur115Node.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Other-asset sale values go to rows 38 and 40 to 46 of column 4, with
                        ' positional deduction children in rows 40 to 43. Row 39 is not written.
                        Case "SaleOnOtherAssets"
                            If childNode.HasChildNodes = True Then
                                Dim SaleOnOtherAssetsNode As XmlNode
                                For chldCounter = 0 To childNode.ChildNodes.Count - 1
                                    SaleOnOtherAssetsNode = childNode.ChildNodes(chldCounter)
                                    If SaleOnOtherAssetsNode IsNot Nothing Then
                                        strName = SaleOnOtherAssetsNode.Name.Replace(strVar, "")
                                        Select Case strName
                                            Case "FullConsideration" : sprSTCG_Sheet1.Cells(38, ColIndex).Text = SaleOnOtherAssetsNode.InnerText
                                            Case "DeductSec48" : sprSTCG_Sheet1.Cells(40, ColIndex).Text = IIf(SaleOnOtherAssetsNode.ChildNodes(0) Is Nothing, 0, SaleOnOtherAssetsNode.ChildNodes(0).InnerText) 'cost of acq
                                                sprSTCG_Sheet1.Cells(41, ColIndex).Text = IIf(SaleOnOtherAssetsNode.ChildNodes(1) Is Nothing, 0, SaleOnOtherAssetsNode.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(42, ColIndex).Text = IIf(SaleOnOtherAssetsNode.ChildNodes(2) Is Nothing, 0, SaleOnOtherAssetsNode.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(43, ColIndex).Text = IIf(SaleOnOtherAssetsNode.ChildNodes(3) Is Nothing, 0, SaleOnOtherAssetsNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG" : sprSTCG_Sheet1.Cells(44, ColIndex).Text = SaleOnOtherAssetsNode.InnerText
                                            Case "LossSec94of7Or94of8" : sprSTCG_Sheet1.Cells(45, ColIndex).Text = SaleOnOtherAssetsNode.InnerText
                                            Case "CapgainonAssets" : sprSTCG_Sheet1.Cells(46, ColIndex).Text = SaleOnOtherAssetsNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The flag text is copied unchanged into row 47.
                        Case "UnutilizedStcgFlag" : sprSTCG_Sheet1.Cells(47, ColIndex).Text = childNode.InnerText
                        ' Each child is one loss record and becomes one row of sprSTCG1, with its
                        ' first five children taken by position into columns 0 to 4. Every record
                        ' is assumed to have at least five children.
                        Case "UnutilizedCg"
                            If childNode.HasChildNodes = True Then
                                Dim UnutilizedCg As XmlNode
                                For chldCounter = 0 To childNode.ChildNodes.Count - 1
                                    UnutilizedCg = childNode.ChildNodes(chldCounter)
                                    sprSTCG1_Sheet1.Cells(RowIndex, 0).Text = UnutilizedCg.ChildNodes(0).InnerText 'SrNo
                                    sprSTCG1_Sheet1.Cells(RowIndex, 1).Text = UnutilizedCg.ChildNodes(1).InnerText 'AssessmentYear
                                    sprSTCG1_Sheet1.Cells(RowIndex, 2).Text = UnutilizedCg.ChildNodes(2).InnerText 'NatureofLoss
                                    ' Val converts the leading numeric part of the text to a
                                    ' Double and gives 0 for non-numeric text. These two columns
                                    ' receive a numeric Value, while the first three receive plain
                                    ' Text.
                                    sprSTCG1_Sheet1.Cells(RowIndex, 3).Value = Val(UnutilizedCg.ChildNodes(3).InnerText) '"LossStcg"
                                    sprSTCG1_Sheet1.Cells(RowIndex, 4).Value = Val(UnutilizedCg.ChildNodes(4).InnerText) '"BalanceLoss"
                                    RowIndex = RowIndex + 1
                                Next
                            End If
                        ' RowIndex is not reset, so these rows continue after the UnutilizedCg
                        ' rows. Example: three UnutilizedCg records fill rows 0 to 2, and the
                        ' first UnutilizedCgConst record then goes to row 3. The order of the two
                        ' elements in the XML therefore decides the row order.
                        Case "UnutilizedCgConst"
                            If childNode.HasChildNodes = True Then
                                Dim UnutilizedCgCns As XmlNode
                                For chldCounter = 0 To childNode.ChildNodes.Count - 1
                                    UnutilizedCgCns = childNode.ChildNodes(chldCounter)
                                    sprSTCG1_Sheet1.Cells(RowIndex, 0).Text = UnutilizedCgCns.ChildNodes(0).InnerText 'SrNo
                                    sprSTCG1_Sheet1.Cells(RowIndex, 1).Text = UnutilizedCgCns.ChildNodes(1).InnerText 'AssessmentYear
                                    sprSTCG1_Sheet1.Cells(RowIndex, 2).Text = UnutilizedCgCns.ChildNodes(2).InnerText 'NatureofLoss
                                    sprSTCG1_Sheet1.Cells(RowIndex, 3).Value = Val(UnutilizedCgCns.ChildNodes(3).InnerText) '"LossStcg"
                                    sprSTCG1_Sheet1.Cells(RowIndex, 4).Value = Val(UnutilizedCgCns.ChildNodes(4).InnerText) '"BalanceLoss"
                                    RowIndex = RowIndex + 1
                                Next
                            End If
                        ' The deemed-gain amount and its total go to rows 49 and 50 of column 4.
                        Case "AmtDeemedStcg" : sprSTCG_Sheet1.Cells(49, ColIndex).Text = childNode.InnerText
                        Case "TotalAmtDeemedStcg" : sprSTCG_Sheet1.Cells(50, ColIndex).Text = childNode.InnerText
                        ' Each child becomes one row of sprSTCG2 from RowIndexCF onward, with six
                        ' positional children in columns 0 to 5. Only the amount in column 5 is
                        ' converted with Val. The others stay text.
                        Case "NRICgDTAA"
                            If childNode.HasChildNodes = True Then
                                Dim NRICgDTAA As XmlNode
                                For chldCounter = 0 To childNode.ChildNodes.Count - 1
                                    NRICgDTAA = childNode.ChildNodes(chldCounter)
                                    sprSTCG2_Sheet1.Cells(RowIndexCF, 0).Text = NRICgDTAA.ChildNodes(0).InnerText 'SrNo
                                    sprSTCG2_Sheet1.Cells(RowIndexCF, 1).Text = NRICgDTAA.ChildNodes(1).InnerText 'AssessmentYear
                                    sprSTCG2_Sheet1.Cells(RowIndexCF, 2).Text = NRICgDTAA.ChildNodes(2).InnerText 'NatureofLoss
                                    sprSTCG2_Sheet1.Cells(RowIndexCF, 3).Text = NRICgDTAA.ChildNodes(3).InnerText 'CountryCode
                                    sprSTCG2_Sheet1.Cells(RowIndexCF, 4).Text = NRICgDTAA.ChildNodes(4).InnerText 'TaxIdNumber
                                    sprSTCG2_Sheet1.Cells(RowIndexCF, 5).Value = Val(NRICgDTAA.ChildNodes(5).InnerText) 'Amount
                                    RowIndexCF = RowIndexCF + 1
                                Next
                            End If
                        ' The DTAA tax total goes to row 52 of column 4.
                        Case "TotalAmtTaxUsDTAAStcg" : sprSTCG_Sheet1.Cells(52, ColIndex).Text = childNode.InnerText
                        ' The overall short-term total goes to the text box, not to any grid cell.
                        Case "TotalSTCG" : txtTotalCGSTCG.Text = childNode.InnerText
                    End Select
                End If
            Next
        End If

        ' The two handlers are called directly, with a new Object as the sender and a
        ' ChangeEventArgs for row 0, column 0 on a new SpreadView of each grid. This runs whenever
        ' the root element was found, even when it had no children or neither list received rows.
        sprSTCG1_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSTCG1), 0, 0))
        sprSTCG2_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSTCG2), 0, 0))
    End Sub
End Class
