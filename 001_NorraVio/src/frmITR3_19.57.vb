Option Strict Off
Option Explicit On
Imports System.Xml

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    Private Sub ImportPARTA_QD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error in this method moves on to the next statement. For example, a
        ' PercentYld text that cannot be converted to a number leaves that cell unchanged, and the
        ' rest of the record is still imported.
        On Error Resume Next
        Dim objXmlNode As XmlNode
        Dim objChildNode As XmlNode
        Dim intCnt As Integer = 0
        Dim intCnt1 As Integer = 0
        ' The XPath searches the whole document for the first element named strVar followed by
        ' RootNodeName. nsmgr must map whatever prefix strVar carries, or the lookup fails.
        objXmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim intResult As Integer = 0
        ' No matching root means the grids are left exactly as they were.
        If objXmlNode Is Nothing Then Exit Sub
        ' This counter is declared outside the loop, so rows from several TradingConcern elements
        ' are appended one after another in the goods-traded sheet rather than overwriting each
        ' other.
        Dim irowIndex1 As Integer = 0
        If objXmlNode.HasChildNodes Then
            For intCnt = 0 To objXmlNode.ChildNodes.Count - 1
                objChildNode = objXmlNode.ChildNodes(intCnt)
                If objChildNode IsNot Nothing Then
                    ' Every occurrence of strVar is removed from the element name, so the cases
                    ' below compare bare local names. Elements whose names match no case are
                    ' skipped silently.
                    Select Case objChildNode.Name.Replace(strVar, "")
                        Case "TradingConcern"
                            If objChildNode.HasChildNodes Then
                                For intCnt1 = 0 To objChildNode.ChildNodes.Count - 1
                                    Select Case objChildNode.ChildNodes(intCnt1).Name.Replace(strVar, "")
                                        ' Only QuantitDet children are read here. Any other child
                                        ' of TradingConcern is ignored.
                                        Case "QuantitDet"
                                            If objChildNode.ChildNodes(intCnt1).HasChildNodes Then
                                                ' The sheet grows by one row only when the target
                                                ' row is the last existing row or beyond it. With
                                                ' RowCount 3, rows 0 and 1 are written without
                                                ' growth; at row 2 the count becomes 4, so a spare
                                                ' empty row always follows the one being filled.
                                                If irowIndex1 >= sprGoodsTraded_Sheet1.RowCount - 1 Then sprGoodsTraded_Sheet1.RowCount += 1
                                                For i = 0 To objChildNode.ChildNodes(intCnt1).ChildNodes.Count - 1
                                                    Select Case objChildNode.ChildNodes(intCnt1).ChildNodes(i).Name.Replace(strVar, "")
                                                        Case "ItemName"
                                                            sprGoodsTraded_Sheet1.Cells(irowIndex1, 0).Text = objChildNode.ChildNodes(intCnt1).ChildNodes(i).InnerText
                                                        Case "UnitOfMeasure"
                                                            ' The unit of measure is passed through
                                                            ' TPITRMod1.GetSetCode before display, unlike the
                                                            ' other fields, which are copied as raw text.
                                                            sprGoodsTraded_Sheet1.Cells(irowIndex1, 1).Text = TPITRMod1.GetSetCode(objChildNode.ChildNodes(intCnt1).ChildNodes(i).InnerText)
                                                        Case "OpeningStock"
                                                            sprGoodsTraded_Sheet1.Cells(irowIndex1, 2).Text = objChildNode.ChildNodes(intCnt1).ChildNodes(i).InnerText
                                                        Case "PurchaseQty"
                                                            sprGoodsTraded_Sheet1.Cells(irowIndex1, 3).Text = objChildNode.ChildNodes(intCnt1).ChildNodes(i).InnerText
                                                        Case "SaleQty"
                                                            sprGoodsTraded_Sheet1.Cells(irowIndex1, 4).Text = objChildNode.ChildNodes(intCnt1).ChildNodes(i).InnerText
                                                        Case "ClgStock"
                                                            sprGoodsTraded_Sheet1.Cells(irowIndex1, 5).Text = objChildNode.ChildNodes(intCnt1).ChildNodes(i).InnerText
                                                        Case "AnyShortExces"
                                                            sprGoodsTraded_Sheet1.Cells(irowIndex1, 6).Text = objChildNode.ChildNodes(intCnt1).ChildNodes(i).InnerText
                                                    End Select
                                                Next
                                                ' The row index advances once per QuantitDet that
                                                ' has children. Fields missing from a record leave
                                                ' their cells holding whatever text was there
                                                ' before.
                                                irowIndex1 = irowIndex1 + 1
                                            End If
                                    End Select

                                Next
                            End If
                        Case "ManfactrConcern"
                            ' Both counters carry initializers, so they are reset to zero every
                            ' time a ManfactrConcern element is reached. A second ManfactrConcern
                            ' element therefore writes its raw-material and finished-product rows
                            ' starting again from row 0.
                            Dim intRow1 As Integer = 0
                            Dim intYldPer As Integer = 0
                            If objChildNode.HasChildNodes Then
                                For intCnt1 = 0 To objChildNode.ChildNodes.Count - 1
                                    Select Case objChildNode.ChildNodes(intCnt1).Name.Replace(strVar, "")
                                        ' Raw-material records sit one level deeper than trading
                                        ' records, under RawMaterial and then QuantitDet, which is
                                        ' why an extra loop with objChildNode1 is needed.
                                        Case "RawMaterial"
                                            If objChildNode.ChildNodes(intCnt1).HasChildNodes Then
                                                For i = 0 To objChildNode.ChildNodes(intCnt1).ChildNodes.Count - 1
                                                    Dim objChildNode1 As XmlNode = objChildNode.ChildNodes(intCnt1).ChildNodes(i)
                                                    Select Case objChildNode1.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If objChildNode1.HasChildNodes Then
                                                                ' Same growth rule as the goods-traded sheet,
                                                                ' keeping one spare row below the current
                                                                ' raw-material row.
                                                                If intRow1 >= sprRawmaterial_Sheet1.RowCount - 1 Then sprRawmaterial_Sheet1.RowCount += 1
                                                                For j = 0 To objChildNode1.ChildNodes.Count - 1
                                                                    Select Case objChildNode1.ChildNodes(j).Name.Replace(strVar, "")
                                                                        Case "ItemName"
                                                                            sprRawmaterial_Sheet1.Cells(intRow1, 0).Text = objChildNode1.ChildNodes(j).InnerText
                                                                        Case "UnitOfMeasure"
                                                                            ' The raw-material columns differ from the
                                                                            ' goods-traded layout. PrevYrConsum takes column 4,
                                                                            ' which pushes SaleQty and ClgStock to columns 5 and
                                                                            ' 6.
                                                                            sprRawmaterial_Sheet1.Cells(intRow1, 1).Text = TPITRMod1.GetSetCode(objChildNode1.ChildNodes(j).InnerText)
                                                                        Case "OpeningStock"
                                                                            sprRawmaterial_Sheet1.Cells(intRow1, 2).Text = objChildNode1.ChildNodes(j).InnerText
                                                                        Case "PurchaseQty"
                                                                            sprRawmaterial_Sheet1.Cells(intRow1, 3).Text = objChildNode1.ChildNodes(j).InnerText
                                                                        Case "PrevYrConsum"
                                                                            sprRawmaterial_Sheet1.Cells(intRow1, 4).Text = objChildNode1.ChildNodes(j).InnerText
                                                                        Case "SaleQty"
                                                                            sprRawmaterial_Sheet1.Cells(intRow1, 5).Text = objChildNode1.ChildNodes(j).InnerText
                                                                        Case "ClgStock"
                                                                            sprRawmaterial_Sheet1.Cells(intRow1, 6).Text = objChildNode1.ChildNodes(j).InnerText
                                                                        Case "yldFinisProd"
                                                                            ' Yield of finished product goes to column 7, and
                                                                            ' the yield percentage follows in column 8.
                                                                            sprRawmaterial_Sheet1.Cells(intRow1, 7).Text = objChildNode1.ChildNodes(j).InnerText
                                                                        Case "PercentYld"
                                                                            ' The percentage text is converted to a number and
                                                                            ' divided by 100 before display, so an element
                                                                            ' holding "85" shows as 0.85.
                                                                            sprRawmaterial_Sheet1.Cells(intRow1, 8).Text = objChildNode1.ChildNodes(j).InnerText / 100
                                                                        Case "AnyShortExces"
                                                                            ' Shortage or excess is the last raw-material
                                                                            ' column, index 9, making this sheet ten columns
                                                                            ' wide.
                                                                            sprRawmaterial_Sheet1.Cells(intRow1, 9).Text = objChildNode1.ChildNodes(j).InnerText
                                                                    End Select
                                                                Next
                                                                ' intRow1 only advances for QuantitDet records that
                                                                ' have children, so an empty QuantitDet does not use
                                                                ' up a row.
                                                                intRow1 = intRow1 + 1
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                        ' Finished and by-product records follow the same
                                        ' two-level shape as raw materials but fill a separate
                                        ' sheet, tracked by its own counter intYldPer.
                                        Case "FinishrByProd"
                                            If objChildNode.ChildNodes(intCnt1).HasChildNodes Then
                                                For k = 0 To objChildNode.ChildNodes(intCnt1).ChildNodes.Count - 1
                                                    Dim objChildNode2 As XmlNode = objChildNode.ChildNodes(intCnt1).ChildNodes(k)
                                                    Select Case objChildNode2.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If objChildNode2.HasChildNodes Then
                                                                ' Same growth rule again, applied to the
                                                                ' finished-product sheet.
                                                                If intYldPer >= sprFinishedProduct_Sheet1.RowCount - 1 Then sprFinishedProduct_Sheet1.RowCount += 1
                                                                For j = 0 To objChildNode2.ChildNodes.Count - 1
                                                                    Select Case objChildNode2.ChildNodes(j).Name.Replace(strVar, "")
                                                                        Case "ItemName"
                                                                            sprFinishedProduct_Sheet1.Cells(intYldPer, 0).Text = objChildNode2.ChildNodes(j).InnerText
                                                                        Case "UnitOfMeasure"
                                                                            sprFinishedProduct_Sheet1.Cells(intYldPer, 1).Text = TPITRMod1.GetSetCode(objChildNode2.ChildNodes(j).InnerText)
                                                                        Case "OpeningStock"
                                                                            sprFinishedProduct_Sheet1.Cells(intYldPer, 2).Text = objChildNode2.ChildNodes(j).InnerText
                                                                        Case "PurchaseQty"
                                                                            sprFinishedProduct_Sheet1.Cells(intYldPer, 3).Text = objChildNode2.ChildNodes(j).InnerText
                                                                        ' PrevyrManfact takes column 4 in this sheet, in the
                                                                        ' position that PrevYrConsum holds in the
                                                                        ' raw-material sheet. The name is matched exactly as
                                                                        ' written, including case.
                                                                        Case "PrevyrManfact"
                                                                            sprFinishedProduct_Sheet1.Cells(intYldPer, 4).Text = objChildNode2.ChildNodes(j).InnerText
                                                                        Case "SaleQty"
                                                                            sprFinishedProduct_Sheet1.Cells(intYldPer, 5).Text = objChildNode2.ChildNodes(j).InnerText
                                                                        Case "ClgStock"
                                                                            sprFinishedProduct_Sheet1.Cells(intYldPer, 6).Text = objChildNode2.ChildNodes(j).InnerText
                                                                        Case "AnyShortExces"
                                                                            ' This layout has no yield columns, so shortage or
                                                                            ' excess lands in column 7.
                                                                            sprFinishedProduct_Sheet1.Cells(intYldPer, 7).Text = objChildNode2.ChildNodes(j).InnerText
                                                                    End Select
                                                                Next
                                                                ' Despite its name, intYldPer is only the next row
                                                                ' index for the finished-product sheet.
                                                                intYldPer = intYldPer + 1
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
    End Sub
End Class
