' Imports capital-gains data from an XML tax-return document into this form's FarPoint grids.
' ImportShortTermCapGainFor23 finds one root element by XPath and walks its children. It strips
' the namespace prefix from each element name and writes inner texts into fixed rows of
' sprSTCG_Sheet1. Repeating records are appended as rows of sprSTCG1 and sprSTCG2, and the total
' goes to txtTotalSTCG. The Change handlers of those two grids run once at the end.
' ImportCGDeduction is a smaller helper that fills a code and amount pair into one row of any
' sheet passed to it.
Imports System.Xml
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans only the direct children of RootNode: ExemptionSecCode goes to column 0 and
    ''' ExemptionAmount to column 1 of the given row, and any other element is ignored. A repeated
    ''' element overwrites the earlier value, so the last one wins. A Nothing root leaves the sheet
    ''' untouched.
    ''' </summary>
    Private Sub ImportCGDeduction(ByRef spread As FarPoint.Win.Spread.SheetView, ByVal Row As Integer, ByVal strVar As String, ByVal RootNode As XmlNode)
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes = True Then
            Dim xNode As XmlNode
            For l As Integer = 0 To RootNode.ChildNodes.Count - 1
                xNode = RootNode.ChildNodes(l)
                If xNode Is Nothing Then Continue For
                ' Replace removes every occurrence of strVar in the name, not only a leading one.
                ' For example, with strVar "ITR:", the name "ITR:ExemptionAmount" becomes
                ' "ExemptionAmount".
                Select Case xNode.Name.Replace(strVar, "")
                    Case "ExemptionSecCode"
                        spread.Cells(Row, 0).Text = xNode.InnerText
                    Case "ExemptionAmount"
                        spread.Cells(Row, 1).Text = xNode.InnerText
                End Select
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills the short-term capital gains grids from the element named strVar &amp; RootNodeName.
    ''' Elements are matched by their name without the prefix, so an unrecognised element is
    ''' silently skipped.
    ''' </summary>
    Private Sub ImportShortTermCapGainFor23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)

        ' In FarPoint, Cells takes (row, column), so every fixed item below sits in its own row
        ' while sharing column iSpr1Row. That column stays 4 for the whole method. iSpr2Row and
        ' iSpr3Row are the next free rows of sprSTCG1 and sprSTCG2.
        Dim iSpr1Row As Integer = 4
        Dim iSpr2Row As Short = 0
        Dim iSpr3Row As Short = 0
        ' Starts at the same column 4 but moves right after each EquityMFonSTTDtls block, so a
        ' second block is written to column 5.
        Dim SPrIncome1splRowSpcl115AC As Integer = iSpr1Row

        Dim RootNode As XmlNode
        ' The "//" axis searches the whole document and returns only the first match. nsmgr must
        ' map the prefix in strVar, or the query finds nothing.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no root element the method returns early, so the grid Change handlers at the end
        ' are not called either.
        If RootNode Is Nothing Then Exit Sub

        If RootNode.HasChildNodes = True Then
            Dim xNode As XmlNode

            For k As Integer = 0 To RootNode.ChildNodes.Count - 1
                xNode = RootNode.ChildNodes(k)
                If xNode Is Nothing Then Continue For
                Select Case xNode.Name.Replace(strVar, "")
                    Case "SaleofLandBuild"
                        If xNode.HasChildNodes = True Then
                            Dim xNode1 As XmlNode

                            For m As Integer = 0 To xNode.ChildNodes.Count - 1
                                xNode1 = xNode.ChildNodes(m)
                                If xNode1 Is Nothing Then Continue For
                                Select Case xNode1.Name.Replace(strVar, "")
                                    Case "FullConsideration"
                                        sprSTCG_Sheet1.Cells(2, iSpr1Row).Text = xNode1.InnerText
                                    Case "PropertyValuation"
                                        sprSTCG_Sheet1.Cells(3, iSpr1Row).Text = xNode1.InnerText
                                    Case "FullConsideration50C"
                                        sprSTCG_Sheet1.Cells(4, iSpr1Row).Text = xNode1.InnerText

                                    Case "DeductSec48"
                                        ' The four cost items under DeductSec48 are taken by
                                        ' position rather than by name, so their order in the XML
                                        ' decides which of rows 6 to 9 each one lands in.
                                        sprSTCG_Sheet1.Cells(6, iSpr1Row).Text = IIf(xNode1.ChildNodes(0) Is Nothing, 0, xNode1.ChildNodes(0).InnerText)
                                        sprSTCG_Sheet1.Cells(7, iSpr1Row).Text = IIf(xNode1.ChildNodes(1) Is Nothing, 0, xNode1.ChildNodes(1).InnerText)
                                        sprSTCG_Sheet1.Cells(8, iSpr1Row).Text = IIf(xNode1.ChildNodes(2) Is Nothing, 0, xNode1.ChildNodes(2).InnerText)
                                        sprSTCG_Sheet1.Cells(9, iSpr1Row).Text = IIf(xNode1.ChildNodes(3) Is Nothing, 0, xNode1.ChildNodes(3).InnerText)

                                    Case "BalanceCG"
                                        sprSTCG_Sheet1.Cells(10, iSpr1Row).Text = xNode1.InnerText

                                    Case "ExemptionOrDednUs54"
                                        ' Only the first child of ExemptionOrDednUs54 is read,
                                        ' into row 11; any further children are ignored.
                                        sprSTCG_Sheet1.Cells(11, iSpr1Row).Text = xNode1.ChildNodes(0).InnerText
                                    Case "CapgainonAssets"
                                        sprSTCG_Sheet1.Cells(12, iSpr1Row).Text = xNode1.InnerText

                                End Select
                            Next
                        End If

                    Case "EquityMFonSTT"
                        If xNode.HasChildNodes = True Then
                            Dim xNode1 As XmlNode

                            For m As Integer = 0 To xNode.ChildNodes.Count - 1
                                xNode1 = xNode.ChildNodes(m)
                                If xNode1 Is Nothing Then Continue For
                                Select Case xNode1.Name.Replace(strVar, "")
                                    Case "MFSectionCode"
                                        ' Both codes produce the same label in row 13, and any
                                        ' other code leaves that cell unchanged. The label goes
                                        ' into the current equity column, so it applies to the
                                        ' block whose details follow it.
                                        If xNode1.InnerText = "1A" Then
                                            sprSTCG_Sheet1.Cells(13, SPrIncome1splRowSpcl115AC).Text = "111A (For Others)"
                                        ElseIf xNode1.InnerText = "5AD1biip" Then
                                            sprSTCG_Sheet1.Cells(13, SPrIncome1splRowSpcl115AC).Text = "111A (For Others)"
                                        End If

                                    Case "EquityMFonSTTDtls"
                                        If xNode1.HasChildNodes = True Then
                                            Dim xNode2 As XmlNode
                                            For n As Integer = 0 To xNode1.ChildNodes.Count - 1
                                                xNode2 = xNode1.ChildNodes(n)
                                                ' Maps one detail block to rows 14 and 16 to 22 of
                                                ' the current column. Loss and gain take the text of
                                                ' their first child, while BalanceCG uses the
                                                ' element's own text.
                                                Select Case xNode2.Name.Replace(strVar, "")
                                                    Case "FullConsideration"
                                                        sprSTCG_Sheet1.Cells(14, SPrIncome1splRowSpcl115AC).Text = xNode2.InnerText
                                                    Case "DeductSec48"
                                                        sprSTCG_Sheet1.Cells(16, SPrIncome1splRowSpcl115AC).Text = IIf(xNode2.ChildNodes(0) Is Nothing, 0, xNode2.ChildNodes(0).InnerText)
                                                        sprSTCG_Sheet1.Cells(17, SPrIncome1splRowSpcl115AC).Text = IIf(xNode2.ChildNodes(1) Is Nothing, 0, xNode2.ChildNodes(1).InnerText)
                                                        sprSTCG_Sheet1.Cells(18, SPrIncome1splRowSpcl115AC).Text = IIf(xNode2.ChildNodes(2) Is Nothing, 0, xNode2.ChildNodes(2).InnerText)
                                                        sprSTCG_Sheet1.Cells(19, SPrIncome1splRowSpcl115AC).Text = IIf(xNode2.ChildNodes(3) Is Nothing, 0, xNode2.ChildNodes(3).InnerText)
                                                    Case "BalanceCG"
                                                        sprSTCG_Sheet1.Cells(20, SPrIncome1splRowSpcl115AC).Text = xNode2.InnerText
                                                    Case "LossSec94of7Or94of8"
                                                        sprSTCG_Sheet1.Cells(21, SPrIncome1splRowSpcl115AC).Text = xNode2.ChildNodes(0).InnerText
                                                    Case "CapgainonAssets"
                                                        sprSTCG_Sheet1.Cells(22, SPrIncome1splRowSpcl115AC).Text = xNode2.ChildNodes(0).InnerText
                                                End Select
                                            Next
                                            ' Advances once per details block, even if the block
                                            ' contained none of the expected elements. For
                                            ' example, two blocks fill columns 4 and 5.
                                            SPrIncome1splRowSpcl115AC += 1
                                        End If

                                End Select
                            Next
                        End If

                    Case "NRITransacSec48Dtl"
                        ' The first two children are read by position into rows 25 and 26.
                        sprSTCG_Sheet1.Cells(25, iSpr1Row).Text = IIf(xNode.ChildNodes(0) Is Nothing, 0, xNode.ChildNodes(0).InnerText)
                        sprSTCG_Sheet1.Cells(26, iSpr1Row).Text = IIf(xNode.ChildNodes(1) Is Nothing, 0, xNode.ChildNodes(1).InnerText)
                    Case "NRISecur115AD"
                        ' Uses the same layout as the land block, shifted to rows 28 to 36 of
                        ' column 4. Here the loss and gain come from the element's own inner text,
                        ' not from a child.
                        If xNode.HasChildNodes = True Then
                            Dim xNode1 As XmlNode
                            For m As Integer = 0 To xNode.ChildNodes.Count - 1
                                xNode1 = xNode.ChildNodes(m)
                                If xNode1 Is Nothing Then Continue For
                                Select Case xNode1.Name.Replace(strVar, "")
                                    Case "FullConsideration"
                                        sprSTCG_Sheet1.Cells(28, iSpr1Row).Text = xNode1.InnerText
                                    Case "DeductSec48"
                                        sprSTCG_Sheet1.Cells(30, iSpr1Row).Text = IIf(xNode1.ChildNodes(0) Is Nothing, 0, xNode1.ChildNodes(0).InnerText)
                                        sprSTCG_Sheet1.Cells(31, iSpr1Row).Text = IIf(xNode1.ChildNodes(1) Is Nothing, 0, xNode1.ChildNodes(1).InnerText)
                                        sprSTCG_Sheet1.Cells(32, iSpr1Row).Text = IIf(xNode1.ChildNodes(2) Is Nothing, 0, xNode1.ChildNodes(2).InnerText)
                                        sprSTCG_Sheet1.Cells(33, iSpr1Row).Text = IIf(xNode1.ChildNodes(3) Is Nothing, 0, xNode1.ChildNodes(3).InnerText)

                                    Case "BalanceCG"
                                        sprSTCG_Sheet1.Cells(34, iSpr1Row).Text = xNode1.InnerText
                                    Case "LossSec94of7Or94of8"
                                        sprSTCG_Sheet1.Cells(35, iSpr1Row).Text = xNode1.InnerText
                                    Case "CapgainonAssets"
                                        sprSTCG_Sheet1.Cells(36, iSpr1Row).Text = xNode1.InnerText

                                End Select
                            Next

                        End If

                    Case "SaleOnOtherAssets"
                        ' Uses the same pattern for other assets, in rows 38 to 46.
                        If xNode.HasChildNodes = True Then
                            Dim xNode1 As XmlNode
                            For m As Integer = 0 To xNode.ChildNodes.Count - 1
                                xNode1 = xNode.ChildNodes(m)
                                If xNode1 Is Nothing Then Continue For
                                Select Case xNode1.Name.Replace(strVar, "")
                                    Case "FullConsideration"
                                        sprSTCG_Sheet1.Cells(38, iSpr1Row).Text = xNode1.InnerText
                                    Case "DeductSec48"
                                        sprSTCG_Sheet1.Cells(40, iSpr1Row).Text = IIf(xNode1.ChildNodes(0) Is Nothing, 0, xNode1.ChildNodes(0).InnerText)
                                        sprSTCG_Sheet1.Cells(41, iSpr1Row).Text = IIf(xNode1.ChildNodes(1) Is Nothing, 0, xNode1.ChildNodes(1).InnerText)
                                        sprSTCG_Sheet1.Cells(42, iSpr1Row).Text = IIf(xNode1.ChildNodes(2) Is Nothing, 0, xNode1.ChildNodes(2).InnerText)
                                        sprSTCG_Sheet1.Cells(43, iSpr1Row).Text = IIf(xNode1.ChildNodes(3) Is Nothing, 0, xNode1.ChildNodes(3).InnerText)

                                    Case "BalanceCG"
                                        sprSTCG_Sheet1.Cells(44, iSpr1Row).Text = xNode1.InnerText
                                    Case "LossSec94of7Or94of8"
                                        sprSTCG_Sheet1.Cells(45, iSpr1Row).Text = xNode1.InnerText
                                    Case "CapgainonAssets"
                                        sprSTCG_Sheet1.Cells(46, iSpr1Row).Text = xNode1.InnerText

                                End Select
                            Next

                        End If

                    Case "UnutilizedStcgFlag"
                        sprSTCG_Sheet1.Cells(47, iSpr1Row).Text = xNode.InnerText
                    Case "UnutilizedCg"
                        ' Each child is one record whose first five children, taken by position,
                        ' become columns 0 to 4 of a new sprSTCG1 row. Columns 3 and 4 are stored
                        ' as numbers through Val, which parses the leading digits, so "120abc"
                        ' gives 120 and "" gives 0.
                        If xNode.HasChildNodes = True Then
                            Dim xNode2 As XmlNode
                            For n As Integer = 0 To xNode.ChildNodes.Count - 1
                                xNode2 = xNode.ChildNodes(n)
                                sprSTCG1_Sheet1.Cells(iSpr2Row, 0).Text = xNode2.ChildNodes(0).InnerText
                                sprSTCG1_Sheet1.Cells(iSpr2Row, 1).Text = xNode2.ChildNodes(1).InnerText
                                sprSTCG1_Sheet1.Cells(iSpr2Row, 2).Text = xNode2.ChildNodes(2).InnerText
                                sprSTCG1_Sheet1.Cells(iSpr2Row, 3).Value = Val(xNode2.ChildNodes(3).InnerText)
                                sprSTCG1_Sheet1.Cells(iSpr2Row, 4).Value = Val(xNode2.ChildNodes(4).InnerText)
                                iSpr2Row += 1
                            Next
                        End If

                    Case "UnutilizedCgConst"
                        ' Shares iSpr2Row with UnutilizedCg, so these records are appended after
                        ' the earlier ones in the same grid. For example, two UnutilizedCg records
                        ' and then one of these fill rows 0, 1 and 2.
                        If xNode.HasChildNodes = True Then
                            Dim xNode2 As XmlNode
                            For n As Integer = 0 To xNode.ChildNodes.Count - 1
                                xNode2 = xNode.ChildNodes(n)
                                sprSTCG1_Sheet1.Cells(iSpr2Row, 0).Text = xNode2.ChildNodes(0).InnerText
                                sprSTCG1_Sheet1.Cells(iSpr2Row, 1).Text = xNode2.ChildNodes(1).InnerText
                                sprSTCG1_Sheet1.Cells(iSpr2Row, 2).Text = xNode2.ChildNodes(2).InnerText
                                sprSTCG1_Sheet1.Cells(iSpr2Row, 3).Value = Val(xNode2.ChildNodes(3).InnerText)
                                sprSTCG1_Sheet1.Cells(iSpr2Row, 4).Value = Val(xNode2.ChildNodes(4).InnerText)
                                iSpr2Row += 1
                            Next
                        End If

                    ' Deemed gain amounts go to rows 49 and 50 as plain text.
                    Case "AmtDeemedStcg"
                        Me.sprSTCG_Sheet1.Cells(49, iSpr1Row).Text = xNode.InnerText
                    Case "TotalAmtDeemedStcg"
                        Me.sprSTCG_Sheet1.Cells(50, iSpr1Row).Text = xNode.InnerText
                    Case "NRICgDTAA"
                        ' Each record fills six columns of a new sprSTCG2 row. The first five are
                        ' text and the last is numeric through Val, so text that does not start
                        ' with a number becomes 0.
                        If xNode.HasChildNodes = True Then
                            Dim xNode2 As XmlNode
                            For n As Integer = 0 To xNode.ChildNodes.Count - 1
                                xNode2 = xNode.ChildNodes(n)
                                sprSTCG2_Sheet1.Cells(iSpr3Row, 0).Text = xNode2.ChildNodes(0).InnerText
                                sprSTCG2_Sheet1.Cells(iSpr3Row, 1).Text = xNode2.ChildNodes(1).InnerText
                                sprSTCG2_Sheet1.Cells(iSpr3Row, 2).Text = xNode2.ChildNodes(2).InnerText
                                sprSTCG2_Sheet1.Cells(iSpr3Row, 3).Text = xNode2.ChildNodes(3).InnerText
                                sprSTCG2_Sheet1.Cells(iSpr3Row, 4).Text = xNode2.ChildNodes(4).InnerText
                                sprSTCG2_Sheet1.Cells(iSpr3Row, 5).Value = Val(xNode2.ChildNodes(5).InnerText)
                                iSpr3Row += 1
                            Next
                        End If
                    ' Goes to row 52, which leaves row 51 untouched by this import.
                    Case "TotalAmtTaxUsDTAAStcg"
                        Me.sprSTCG_Sheet1.Cells(52, iSpr1Row).Text = xNode.InnerText
                    Case "TotalSTCG"
                        ' The overall total goes to a text box and is not calculated from the grid
                        ' cells.
                        txtTotalSTCG.Text = xNode.InnerText
                End Select
            Next
        End If
        ' Calls each grid's Change handler directly with a dummy sender and a change event for
        ' cell (0, 0). This makes those handlers run after all rows are in place, since filling
        ' cells from code here does not go through them.
        sprSTCG1_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSTCG1), 0, 0))
        sprSTCG2_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSTCG2), 0, 0))
    End Sub


End Class
