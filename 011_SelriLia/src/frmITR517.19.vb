' Copies the PARTA_QD section of the form's loaded XML document into three spreadsheet grids.
' Goods from TradingConcern go to sprGoodsTraded_Sheet1. Items under ManfactrConcern/RawMaterial
' go to sprRawmaterial_Sheet1, and items under ManfactrConcern/FinishrByProd go to
' sprFinishedProduct_Sheet1. Each QuantitDet element becomes one grid row, and each of its known
' child tags fills a fixed column. The code relies on the form fields XmlDoc, nsmgr and strVar
' already holding the parsed document, its namespace manager and the text put before every element
' name.
Imports System.Xml
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Walks PARTA_QD child by child and dispatches on element name. It keeps separate row counters
    ''' for each target grid, so rows are filled from row 0 downward in document order. Rows already
    ''' in a grid are overwritten, not cleared. Cells whose tag is absent in a QuantitDet keep their
    ''' earlier text.
    ''' </summary>
    Private Sub ImportPARTA_QD()

        ' Any runtime error skips just the failing statement and the import carries on. For
        ' example, a non-numeric PercentYld leaves that one cell unchanged instead of aborting the
        ' whole load.
        On Error Resume Next
        Dim XmlNodes As XmlNode
        Dim ChilXmlNode As XmlNode
        Dim I As Integer
        Dim k As Integer
        ' The "//" XPath takes the first PARTA_QD anywhere in the document. nsmgr is needed so the
        ' strVar-qualified name resolves against the document's namespaces.
        XmlNodes = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_QD", nsmgr)
        I = 0

        ' With no PARTA_QD section, the method returns and all three grids keep their current
        ' contents.
        If XmlNodes Is Nothing Then Exit Sub
        If XmlNodes.HasChildNodes Then
            For intCtr As Integer = 0 To XmlNodes.ChildNodes.Count - 1
                ChilXmlNode = XmlNodes.ChildNodes(intCtr)
                If ChilXmlNode Is Nothing Then Continue For
                ' Removes every occurrence of strVar from the qualified name, so the cases can
                ' compare bare tag names. ChildNodes also holds comment and text nodes, whose
                ' names match no case and are skipped.
                Select Case ChilXmlNode.Name.Replace(strVar, "")
                    Case "TradingConcern"
                        If ChilXmlNode.HasChildNodes Then
                            For intCount As Integer = 0 To ChilXmlNode.ChildNodes.Count - 1
                                Select Case ChilXmlNode.ChildNodes(intCount).Name.Replace(strVar, "")
                                    Case "QuantitDet"
                                        If ChilXmlNode.ChildNodes(intCount).HasChildNodes Then
                                            If I >= sprGoodsTraded_Sheet1.RowCount - 1 Then sprGoodsTraded_Sheet1.RowCount += 1
                                            For intCountSub As Integer = 0 To ChilXmlNode.ChildNodes(intCount).ChildNodes.Count - 1
                                                Dim AnnexuNode As XmlNode
                                                Dim AnnexXmlNode As XmlNode
                                                AnnexuNode = ChilXmlNode.ChildNodes(intCount)
                                                AnnexXmlNode = AnnexuNode.ChildNodes(intCountSub)
                                                Select Case AnnexXmlNode.Name.Replace(strVar, "")
                                                    Case "ItemName"
                                                        ' Column layout for traded goods: 0 item name, 1
                                                        ' unit, 2 opening stock, 3 purchase quantity, 4 sale
                                                        ' quantity, 5 closing stock, 6 shortage or excess.
                                                        sprGoodsTraded_Sheet1.Cells(I, 0).Text = ChilXmlNode.ChildNodes(intCount).ChildNodes(intCountSub).InnerText

                                                    Case "UnitOfMeasure"
                                                        ' The unit text is passed through GetSetCode before
                                                        ' it is shown, while every other column stores the
                                                        ' raw InnerText.
                                                        sprGoodsTraded_Sheet1.Cells(I, 1).Text = GetSetCode(ChilXmlNode.ChildNodes(intCount).ChildNodes(intCountSub).InnerText)

                                                    Case "OpeningStock"
                                                        sprGoodsTraded_Sheet1.Cells(I, 2).Text = ChilXmlNode.ChildNodes(intCount).ChildNodes(intCountSub).InnerText

                                                    Case "PurchaseQty"
                                                        sprGoodsTraded_Sheet1.Cells(I, 3).Text = ChilXmlNode.ChildNodes(intCount).ChildNodes(intCountSub).InnerText

                                                    Case "SaleQty"
                                                        sprGoodsTraded_Sheet1.Cells(I, 4).Text = ChilXmlNode.ChildNodes(intCount).ChildNodes(intCountSub).InnerText

                                                    Case "ClgStock"
                                                        sprGoodsTraded_Sheet1.Cells(I, 5).Text = ChilXmlNode.ChildNodes(intCount).ChildNodes(intCountSub).InnerText

                                                    Case "AnyShortExces"
                                                        sprGoodsTraded_Sheet1.Cells(I, 6).Text = ChilXmlNode.ChildNodes(intCount).ChildNodes(intCountSub).InnerText

                                                End Select
                                            Next
                                            I = I + 1
                                        End If
                                End Select
                            Next
                        End If

                    Case "ManfactrConcern"
                        ' These counters are declared with initializers inside the loop body, so
                        ' they are reset to 0 each time a ManfactrConcern element is reached. Raw
                        ' materials and finished products are numbered independently of each other
                        ' and of I.
                        Dim intAnexCtr As Integer = 0
                        Dim intAnexCtr1 As Integer = 0
                        If ChilXmlNode.HasChildNodes Then
                            For intCountSub1 As Integer = 0 To ChilXmlNode.ChildNodes.Count - 1
                                Select Case ChilXmlNode.ChildNodes(intCountSub1).Name.Replace(strVar, "")
                                    Case "RawMaterial"
                                        ' Only QuantitDet children of RawMaterial are read. Other
                                        ' elements beside them are passed over.
                                        If ChilXmlNode.ChildNodes(intCountSub1).HasChildNodes Then
                                            For intCountL1 As Integer = 0 To ChilXmlNode.ChildNodes(intCountSub1).ChildNodes.Count - 1
                                                Dim AnnexuNode1 As XmlNode
                                                Dim AnnexuNode As XmlNode
                                                AnnexuNode = ChilXmlNode.ChildNodes(intCountSub1)
                                                AnnexuNode1 = AnnexuNode.ChildNodes(intCountL1)
                                                Select Case AnnexuNode1.Name.Replace(strVar, "")
                                                    Case "QuantitDet"
                                                        If AnnexuNode1.HasChildNodes Then
                                                            ' Same growth rule as the trading grid, applied to
                                                            ' the raw-material row counter.
                                                            If intAnexCtr >= sprRawmaterial_Sheet1.RowCount - 1 Then sprRawmaterial_Sheet1.RowCount += 1
                                                            For intCountL As Integer = 0 To AnnexuNode1.ChildNodes.Count - 1
                                                                Dim AnnexXmlNode As XmlNode
                                                                AnnexXmlNode = AnnexuNode1.ChildNodes(intCountL)
                                                                Select Case AnnexXmlNode.Name.Replace(strVar, "")
                                                                    Case "ItemName"
                                                                        ' Raw-material columns: 0 item, 1 unit, 2 opening
                                                                        ' stock, 3 purchase, 4 previous-year consumption, 5
                                                                        ' sale, 6 closing stock, 7 yield of finished
                                                                        ' product, 8 percent yield, 9 shortage or excess.
                                                                        sprRawmaterial_Sheet1.Cells(intAnexCtr, 0).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "UnitOfMeasure"
                                                                        sprRawmaterial_Sheet1.Cells(intAnexCtr, 1).Text = GetSetCode(AnnexuNode1.ChildNodes(intCountL).InnerText)
                                                                    Case "OpeningStock"
                                                                        sprRawmaterial_Sheet1.Cells(intAnexCtr, 2).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "PurchaseQty"
                                                                        sprRawmaterial_Sheet1.Cells(intAnexCtr, 3).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "PrevYrConsum"
                                                                        sprRawmaterial_Sheet1.Cells(intAnexCtr, 4).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "SaleQty"
                                                                        sprRawmaterial_Sheet1.Cells(intAnexCtr, 5).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "ClgStock"
                                                                        sprRawmaterial_Sheet1.Cells(intAnexCtr, 6).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "yldFinisProd"
                                                                        sprRawmaterial_Sheet1.Cells(intAnexCtr, 7).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "PercentYld"
                                                                        ' The percentage is stored as a fraction. For
                                                                        ' example, InnerText "85" becomes 85 / 100 = 0.85,
                                                                        ' written with the current culture's number format.
                                                                        ' If CDbl cannot parse the text, the resumed error
                                                                        ' skips this assignment.
                                                                        sprRawmaterial_Sheet1.Cells(intAnexCtr, 8).Text = CStr(CDbl(AnnexuNode1.ChildNodes(intCountL).InnerText) / 100)
                                                                    Case "AnyShortExces"
                                                                        sprRawmaterial_Sheet1.Cells(intAnexCtr, 9).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                End Select
                                                            Next
                                                            intAnexCtr = intAnexCtr + 1
                                                        End If
                                                End Select
                                            Next
                                        End If
                                    ' Finished and by-products are read the same way as raw
                                    ' materials, but into their own sheet, using intAnexCtr1 and a
                                    ' shorter column set.
                                    Case "FinishrByProd"
                                        If ChilXmlNode.ChildNodes(intCountSub1).HasChildNodes Then
                                            For intCountL1 As Integer = 0 To ChilXmlNode.ChildNodes(intCountSub1).ChildNodes.Count - 1
                                                Dim AnnexuNode1 As XmlNode
                                                Dim AnnexuNode As XmlNode
                                                AnnexuNode = ChilXmlNode.ChildNodes(intCountSub1)
                                                AnnexuNode1 = AnnexuNode.ChildNodes(intCountL1)
                                                Select Case AnnexuNode1.Name.Replace(strVar, "")
                                                    Case "QuantitDet"
                                                        If AnnexuNode1.HasChildNodes Then
                                                            ' Keeps at least one row after the finished-product
                                                            ' row being filled, using the same test as the other
                                                            ' two grids.
                                                            If intAnexCtr1 >= sprFinishedProduct_Sheet1.RowCount - 1 Then sprFinishedProduct_Sheet1.RowCount += 1
                                                            For intCountL As Integer = 0 To AnnexuNode1.ChildNodes.Count - 1
                                                                Dim AnnexXmlNode As XmlNode
                                                                AnnexXmlNode = AnnexuNode1.ChildNodes(intCountL)
                                                                Select Case AnnexXmlNode.Name.Replace(strVar, "")
                                                                    Case "ItemName"
                                                                        ' Finished-product columns: 0 item, 1 unit, 2
                                                                        ' opening stock, 3 purchase, 4 previous-year
                                                                        ' manufacture, 5 sale, 6 closing stock, 7 shortage
                                                                        ' or excess. This sheet has no yield columns.
                                                                        sprFinishedProduct_Sheet1.Cells(intAnexCtr1, 0).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "UnitOfMeasure"
                                                                        sprFinishedProduct_Sheet1.Cells(intAnexCtr1, 1).Text = GetSetCode(AnnexuNode1.ChildNodes(intCountL).InnerText)
                                                                    Case "OpeningStock"
                                                                        sprFinishedProduct_Sheet1.Cells(intAnexCtr1, 2).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "PurchaseQty"
                                                                        sprFinishedProduct_Sheet1.Cells(intAnexCtr1, 3).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "PrevyrManfact"
                                                                        sprFinishedProduct_Sheet1.Cells(intAnexCtr1, 4).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "SaleQty"
                                                                        sprFinishedProduct_Sheet1.Cells(intAnexCtr1, 5).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "ClgStock"
                                                                        sprFinishedProduct_Sheet1.Cells(intAnexCtr1, 6).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                    Case "AnyShortExces"
                                                                        sprFinishedProduct_Sheet1.Cells(intAnexCtr1, 7).Text = AnnexuNode1.ChildNodes(intCountL).InnerText
                                                                End Select
                                                            Next
                                                            ' Moves to the next finished-product row once this
                                                            ' QuantitDet's fields have been written.
                                                            intAnexCtr1 = intAnexCtr1 + 1
                                                        End If
                                                End Select
                                            Next
                                        End If
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
    End Sub
End Class
