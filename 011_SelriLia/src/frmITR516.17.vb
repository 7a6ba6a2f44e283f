' Loads the quantitative-details section of an XML document that is already in memory into three
' spreadsheet grids on the form: goods traded, raw materials, and finished or by-products.
' ImportPARTA_QD finds the PARTA_QD element using the shared XmlDoc, the namespace manager nsmgr
' and the prefix string strVar, so all three must be set before it runs. It walks the element tree
' and maps each QuantitDet group to one grid row, placing each known child element in a fixed
' column. Each grid has its own row counter, and the grid adds a row when that counter reaches the
' last existing row. Runtime errors do not stop the import, because On Error Resume Next moves on
' to the next statement.
#Region "Imports"
Imports System.Data.OleDb
Imports System.Math
Imports System.Xml
Imports System.Decimal
Imports System.Data.Odbc
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
#End Region


Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

#Region "XML Imports"

    ''' <summary>
    ''' Reads PARTA_QD only into the grids and returns nothing; grid cells that no element targets
    ''' keep whatever they held before.
    ''' </summary>
    Private Sub ImportPARTA_QD()

        ' With this handler, a statement that throws is skipped and the loop carries on, so a bad
        ' value leaves its cell unchanged instead of ending the import.
        On Error Resume Next
        Dim nodeSel As XmlNode
        ' The "//" path finds the first PARTA_QD element anywhere in the document; strVar is put
        ' in front of the element name so the prefixed name resolves through nsmgr.
        nodeSel = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_QD", nsmgr)
        Dim i_cnt As Integer
        i_cnt = 0
        ' If there is no PARTA_QD element, the method returns before touching any grid.
        If nodeSel Is Nothing Then Exit Sub
        Dim j_cnt As Integer
        ' j_cnt is declared outside the child loop, so goods-traded rows keep counting across
        ' every TradingConcern element instead of restarting at row 0 for each one.
        j_cnt = 0
        If nodeSel.HasChildNodes Then
            Dim tcount As Integer
            ' Child counts are turned into last indexes for the inclusive For loops; the
            ' HasChildNodes check above keeps the loop from running with an index of -1.
            tcount = nodeSel.ChildNodes.Count - 1
            Dim m, n As Integer
            Dim child_node, sub_child_node As XmlNode
            For m = 0 To tcount
                child_node = nodeSel.ChildNodes(m)
                If Not child_node Is Nothing Then
                    ' Replace removes strVar from the element name so the comparisons below work
                    ' on bare names; for a prefix "p:", "p:TradingConcern" becomes
                    ' "TradingConcern". Every occurrence is removed, not only a leading one.
                    Select Case child_node.Name.Replace(strVar, "")
                        Case "TradingConcern"
                            If child_node.HasChildNodes Then
                                Dim chcount As Integer
                                chcount = child_node.ChildNodes.Count - 1
                                Dim o As Integer
                                For o = 0 To chcount
                                    ' Under TradingConcern, only QuantitDet children are read; any
                                    ' other child element is ignored.
                                    Select Case child_node.ChildNodes(o).Name.Replace(strVar, "")
                                        Case "QuantitDet"
                                            If child_node.ChildNodes(o).HasChildNodes Then
                                                ' The sheet grows when j_cnt >= RowCount - 1. With
                                                ' RowCount 3, rows 0 and 1 are written without
                                                ' growing, and writing row 2 first raises RowCount
                                                ' to 4, so one spare row always remains below the
                                                ' last written row.
                                                If Not j_cnt < sprGoodsTraded_Sheet1.RowCount - 1 Then
                                                    sprGoodsTraded_Sheet1.RowCount += 1
                                                End If
                                                Dim gcount As Integer
                                                gcount = child_node.ChildNodes(o).ChildNodes.Count - 1
                                                Dim p As Integer
                                                For p = 0 To gcount
                                                    sub_child_node = child_node.ChildNodes(o).ChildNodes(p)
                                                    Select Case sub_child_node.Name.Replace(strVar, "")
                                                        Case "ItemName"
                                                            ' Goods-traded columns are 0 item, 1 unit, 2 opening
                                                            ' stock, 3 purchase, 4 sale, 5 closing stock, 6
                                                            ' shortage or excess; element order inside
                                                            ' QuantitDet does not matter.
                                                            sprGoodsTraded_Sheet1.Cells(j_cnt, 0).Text = child_node.ChildNodes(o).ChildNodes(p).InnerText
                                                        Case "UnitOfMeasure"
                                                            ' The unit of measure is passed through
                                                            ' TPITRMod1.GetSetCode before it is shown, not
                                                            ' copied as it appears in the XML.
                                                            sprGoodsTraded_Sheet1.Cells(j_cnt, 1).Text = TPITRMod1.GetSetCode(child_node.ChildNodes(o).ChildNodes(p).InnerText)
                                                        Case "OpeningStock"
                                                            sprGoodsTraded_Sheet1.Cells(j_cnt, 2).Text = child_node.ChildNodes(o).ChildNodes(p).InnerText
                                                        Case "PurchaseQty"
                                                            sprGoodsTraded_Sheet1.Cells(j_cnt, 3).Text = child_node.ChildNodes(o).ChildNodes(p).InnerText
                                                        Case "SaleQty"
                                                            sprGoodsTraded_Sheet1.Cells(j_cnt, 4).Text = child_node.ChildNodes(o).ChildNodes(p).InnerText
                                                        Case "ClgStock"
                                                            sprGoodsTraded_Sheet1.Cells(j_cnt, 5).Text = child_node.ChildNodes(o).ChildNodes(p).InnerText
                                                        Case "AnyShortExces"
                                                            sprGoodsTraded_Sheet1.Cells(j_cnt, 6).Text = child_node.ChildNodes(o).ChildNodes(p).InnerText
                                                    End Select
                                                Next
                                                ' The row advances once for each QuantitDet that has
                                                ' children, even if none of those children matched a
                                                ' known name, which leaves that row blank.
                                                j_cnt = j_cnt + 1
                                            End If
                                    End Select
                                Next

                            End If
                        ' i_row and j_row are reset here for each ManfactrConcern element, so each
                        ' one starts writing raw materials and finished products at row 0 of their
                        ' grids.
                        Case "ManfactrConcern"
                            Dim i_row As Integer
                            i_row = 0
                            Dim j_row As Integer
                            j_row = 0
                            If child_node.HasChildNodes Then
                                Dim chcount As Integer
                                chcount = child_node.ChildNodes.Count - 1
                                Dim o As Integer
                                For o = 0 To chcount
                                    Select Case child_node.ChildNodes(o).Name.Replace(strVar, "")
                                        ' Raw materials are one level deeper than traded goods:
                                        ' RawMaterial contains QuantitDet elements, which contain
                                        ' the field elements.
                                        Case "RawMaterial"
                                            If child_node.ChildNodes(o).HasChildNodes Then
                                                Dim chrmcount As Integer
                                                chrmcount = child_node.ChildNodes(o).ChildNodes.Count - 1
                                                Dim o1 As Integer
                                                For o1 = 0 To chrmcount
                                                    sub_child_node = child_node.ChildNodes(o).ChildNodes(o1)
                                                    Select Case sub_child_node.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If sub_child_node.HasChildNodes Then
                                                                ' This uses the same growth rule as the goods grid,
                                                                ' applied to i_row and the raw-material sheet.
                                                                If Not i_row < sprRawmaterial_Sheet1.RowCount - 1 Then
                                                                    sprRawmaterial_Sheet1.RowCount += 1
                                                                End If
                                                                Dim gcount As Integer
                                                                gcount = sub_child_node.ChildNodes.Count - 1
                                                                Dim p As Integer
                                                                For p = 0 To gcount
                                                                    Select Case sub_child_node.ChildNodes(p).Name.Replace(strVar, "")
                                                                        Case "ItemName"
                                                                            sprRawmaterial_Sheet1.Cells(i_row, 0).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        Case "UnitOfMeasure"
                                                                            sprRawmaterial_Sheet1.Cells(i_row, 1).Text = TPITRMod1.GetSetCode(sub_child_node.ChildNodes(p).InnerText)
                                                                        Case "OpeningStock"
                                                                            sprRawmaterial_Sheet1.Cells(i_row, 2).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        Case "PurchaseQty"
                                                                            sprRawmaterial_Sheet1.Cells(i_row, 3).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        Case "PrevYrConsum"
                                                                            ' The raw-material layout adds previous-year
                                                                            ' consumption at column 4, which moves sale to 5,
                                                                            ' closing stock to 6, yield to 7, percentage to 8
                                                                            ' and shortage to 9.
                                                                            sprRawmaterial_Sheet1.Cells(i_row, 4).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        Case "SaleQty"
                                                                            sprRawmaterial_Sheet1.Cells(i_row, 5).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        Case "ClgStock"
                                                                            sprRawmaterial_Sheet1.Cells(i_row, 6).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        Case "yldFinisProd"
                                                                            sprRawmaterial_Sheet1.Cells(i_row, 7).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        Case "PercentYld"
                                                                            ' The text is implicitly converted to a number and
                                                                            ' divided by 100, so "25" is stored as 0.25. Text
                                                                            ' that cannot be converted raises an error, the
                                                                            ' assignment is skipped, and the cell keeps its
                                                                            ' earlier value.
                                                                            sprRawmaterial_Sheet1.Cells(i_row, 8).Text = sub_child_node.ChildNodes(p).InnerText / 100
                                                                        Case "AnyShortExces"
                                                                            sprRawmaterial_Sheet1.Cells(i_row, 9).Text = sub_child_node.ChildNodes(p).InnerText
                                                                    End Select
                                                                Next
                                                                ' i_row advances only for raw-material QuantitDet
                                                                ' groups and is independent of the finished-product
                                                                ' counter j_row.
                                                                i_row = i_row + 1
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                        ' Finished or by-products follow the same nested
                                        ' QuantitDet layout as raw materials but fill the
                                        ' finished-product grid through j_row.
                                        Case "FinishrByProd"
                                            If child_node.ChildNodes(o).HasChildNodes Then
                                                Dim chrmcount As Integer
                                                chrmcount = child_node.ChildNodes(o).ChildNodes.Count - 1
                                                Dim o1 As Integer
                                                For o1 = 0 To chrmcount
                                                    sub_child_node = child_node.ChildNodes(o).ChildNodes(o1)
                                                    Select Case sub_child_node.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If sub_child_node.HasChildNodes Then
                                                                ' The finished-product sheet grows when j_row
                                                                ' reaches its last existing row, which keeps one
                                                                ' spare row below the data, as in the other two
                                                                ' grids.
                                                                If Not j_row < sprFinishedProduct_Sheet1.RowCount - 1 Then
                                                                    sprFinishedProduct_Sheet1.RowCount += 1
                                                                End If
                                                                Dim gcount As Integer
                                                                gcount = sub_child_node.ChildNodes.Count - 1
                                                                Dim p As Integer
                                                                For p = 0 To gcount
                                                                    Select Case sub_child_node.ChildNodes(p).Name.Replace(strVar, "")
                                                                        Case "ItemName"
                                                                            sprFinishedProduct_Sheet1.Cells(j_row, 0).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        Case "UnitOfMeasure"
                                                                            sprFinishedProduct_Sheet1.Cells(j_row, 1).Text = TPITRMod1.GetSetCode(sub_child_node.ChildNodes(p).InnerText)
                                                                        Case "OpeningStock"
                                                                            sprFinishedProduct_Sheet1.Cells(j_row, 2).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        Case "PurchaseQty"
                                                                            sprFinishedProduct_Sheet1.Cells(j_row, 3).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        ' Previous-year manufacture sits at column 4, so
                                                                        ' sale, closing stock and shortage land at 5, 6 and
                                                                        ' 7; there are no yield columns in this grid.
                                                                        Case "PrevyrManfact"
                                                                            sprFinishedProduct_Sheet1.Cells(j_row, 4).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        Case "SaleQty"
                                                                            sprFinishedProduct_Sheet1.Cells(j_row, 5).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        Case "ClgStock"
                                                                            sprFinishedProduct_Sheet1.Cells(j_row, 6).Text = sub_child_node.ChildNodes(p).InnerText
                                                                        Case "AnyShortExces"
                                                                            sprFinishedProduct_Sheet1.Cells(j_row, 7).Text = sub_child_node.ChildNodes(p).InnerText
                                                                    End Select
                                                                Next
                                                                ' j_row advances only after a finished-product
                                                                ' QuantitDet that has children has been written, so
                                                                ' empty groups take no row.
                                                                j_row = j_row + 1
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
#End Region

End Class
