' Loads the quantitative-details part of an XML return into three grids on the form: goods traded,
' raw material, and finished or by-products. The single method finds the root element by XPath,
' then walks two branches, TradingConcern and ManfactrConcern, removing the strVar text from each
' element name before matching it. Each QuantitDet element that has children becomes one grid row,
' and its child elements are routed to fixed columns by name. Each grid has its own row counter,
' and the grid grows by one row whenever that counter reaches its last row.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports NorraVio.TPITRMod1

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' strVar is both prepended to RootNodeName in the "//" XPath query and removed from every
	''' element name before comparison, so matching is done on the bare names below. The ByRef
	''' parameters are only read here and never reassigned.
	''' </summary>
	Private Sub ImportPARTA_QD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim n As XmlNode
        Dim Srno, intRow As Integer
        Dim blnRowExists As Boolean
        ' Any failing statement is skipped and execution carries on with the next one. A bad value
        ' or a failed lookup therefore leaves that one cell unwritten rather than stopping the
        ' import.
        On Error Resume Next

        'Part A - Quantitative Details
        Dim ni As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Srno is set to zero only once, before the loop over root children. Rows from more than
        ' one TradingConcern element therefore append one after another in the goods traded grid
        ' instead of overwriting each other.
        Srno = 0
        ' When the root element is absent, no grid is touched and nothing already in them is
        ' cleared.
        If ni Is Nothing Then Exit Sub
            If ni.HasChildNodes = True Then
                For i = 0 To ni.ChildNodes.Count - 1
                    n = ni.ChildNodes.Item(i)
                    If n Is Nothing Then Continue For
                    ' Replace removes strVar wherever it occurs in the name, not only at the
                    ' start. Elements other than TradingConcern and ManfactrConcern are ignored.
                    Select Case n.Name.Replace(strVar, "")
                        Case "TradingConcern"
                            If n.HasChildNodes = True Then
                                For j = 0 To n.ChildNodes.Count - 1
                                    Select Case n.ChildNodes.Item(j).Name.Replace(strVar, "")
                                        Case "QuantitDet"
                                            If n.ChildNodes.Item(j).HasChildNodes = True Then
                                                ' The grid grows before a row is written, so one
                                                ' spare row stays after the data. For example, with
                                                ' RowCount 3 and Srno 2, 2 >= 2 raises RowCount to
                                                ' 4, row 2 is filled and row 3 stays blank. With
                                                ' RowCount 5, Srno values 0 to 3 add no rows.
                                                If Srno >= sprGoodsTraded_Sheet1.RowCount - 1 Then sprGoodsTraded_Sheet1.RowCount += 1
                                                ' Fields are matched by name, so their order in the
                                                ' XML does not matter. Unknown children are ignored,
                                                ' and a repeated child overwrites the same cell.
                                                For k = 0 To n.ChildNodes.Item(j).ChildNodes.Count - 1

                                                    Select Case n.ChildNodes.Item(j).ChildNodes.Item(k).Name.Replace(strVar, "")
                                                        Case "ItemName"
                                                            ' Goods traded columns run from 0 to 6: item, unit,
                                                            ' opening stock, purchases, sales, closing stock and
                                                            ' shortage or excess.
                                                            sprGoodsTraded_Sheet1.Cells(Srno, 0).Text = n.ChildNodes.Item(j).ChildNodes.Item(k).InnerText

                                                        Case "UnitOfMeasure"
                                                            ' Only the unit column goes through GetSetCode. The
                                                            ' other columns take the element text exactly as it
                                                            ' is.
                                                            sprGoodsTraded_Sheet1.Cells(Srno, 1).Text = GetSetCode(n.ChildNodes.Item(j).ChildNodes.Item(k).InnerText)

                                                        Case "OpeningStock"
                                                            sprGoodsTraded_Sheet1.Cells(Srno, 2).Text = n.ChildNodes.Item(j).ChildNodes.Item(k).InnerText

                                                        Case "PurchaseQty"
                                                            sprGoodsTraded_Sheet1.Cells(Srno, 3).Text = n.ChildNodes.Item(j).ChildNodes.Item(k).InnerText

                                                        Case "SaleQty"
                                                            sprGoodsTraded_Sheet1.Cells(Srno, 4).Text = n.ChildNodes.Item(j).ChildNodes.Item(k).InnerText

                                                        Case "ClgStock"
                                                            sprGoodsTraded_Sheet1.Cells(Srno, 5).Text = n.ChildNodes.Item(j).ChildNodes.Item(k).InnerText

                                                        Case "AnyShortExces"
                                                            sprGoodsTraded_Sheet1.Cells(Srno, 6).Text = n.ChildNodes.Item(j).ChildNodes.Item(k).InnerText

                                                    End Select
                                                Next k
                                                ' The counter advances only after a QuantitDet that
                                                ' had children, so an empty QuantitDet uses up no
                                                ' row.
                                                Srno += 1
                                            End If

                                    End Select

                                Next j

                            End If


                        Case "ManfactrConcern"
                            ' Both counters restart at zero for each ManfactrConcern element. A
                            ' second such element would therefore write from row 0 again, unlike
                            ' Srno in the trading branch.
                            Dim rm_sr, fp_sr As Integer
                            rm_sr = 0
                            fp_sr = 0

                            If n.HasChildNodes = True Then
                                For j = 0 To n.ChildNodes.Count - 1
                                    Select Case n.ChildNodes.Item(j).Name.Replace(strVar, "")
                                        ' Raw material rows sit one level deeper than trading
                                        ' rows: RawMaterial, then QuantitDet, then the fields.
                                        Case "RawMaterial"
                                            If n.ChildNodes.Item(j).HasChildNodes = True Then
                                                For k = 0 To n.ChildNodes.Item(j).ChildNodes.Count - 1
                                                    Dim Node_Var As XmlNode = n.ChildNodes.Item(j).ChildNodes.Item(k)
                                                    Select Case Node_Var.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If Node_Var.HasChildNodes = True Then
                                                                ' This uses the same grow-before-write rule as the
                                                                ' goods traded grid, applied to the raw material
                                                                ' counter.
                                                                If rm_sr >= sprRawmaterial_Sheet1.RowCount - 1 Then sprRawmaterial_Sheet1.RowCount += 1
                                                                For l = 0 To Node_Var.ChildNodes.Count - 1

                                                                    Select Case Node_Var.ChildNodes.Item(l).Name.Replace(strVar, "")
                                                                        Case "ItemName"
                                                                            sprRawmaterial_Sheet1.Cells(rm_sr, 0).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        Case "UnitOfMeasure"
                                                                            sprRawmaterial_Sheet1.Cells(rm_sr, 1).Text = GetSetCode(Node_Var.ChildNodes.Item(l).InnerText)

                                                                        Case "OpeningStock"
                                                                            sprRawmaterial_Sheet1.Cells(rm_sr, 2).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        Case "PurchaseQty"
                                                                            sprRawmaterial_Sheet1.Cells(rm_sr, 3).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        ' The raw material grid places previous-year
                                                                        ' consumption at column 4. This pushes sales,
                                                                        ' closing stock, yield, yield percent and shortage
                                                                        ' to columns 5 through 9.
                                                                        Case "PrevYrConsum"
                                                                            sprRawmaterial_Sheet1.Cells(rm_sr, 4).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        Case "SaleQty"
                                                                            sprRawmaterial_Sheet1.Cells(rm_sr, 5).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        Case "ClgStock"
                                                                            sprRawmaterial_Sheet1.Cells(rm_sr, 6).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        Case "yldFinisProd"
                                                                            sprRawmaterial_Sheet1.Cells(rm_sr, 7).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        Case "PercentYld"
                                                                            ' With Option Strict Off, the string is converted to
                                                                            ' a number before dividing, so "85" becomes 0.85 in
                                                                            ' the cell. Non-numeric text raises an error that
                                                                            ' Resume Next skips, leaving the cell unchanged.
                                                                            sprRawmaterial_Sheet1.Cells(rm_sr, 8).Text = Node_Var.ChildNodes.Item(l).InnerText / 100

                                                                        Case "AnyShortExces"
                                                                            sprRawmaterial_Sheet1.Cells(rm_sr, 9).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                    End Select
                                                                Next
                                                                ' The raw material counter moves on only after a
                                                                ' populated QuantitDet, in the same way as Srno.
                                                                rm_sr += 1
                                                            End If
                                                    End Select
                                                Next k
                                            End If
                                        ' Finished and by-product rows use their own counter fp_sr
                                        ' and a separate grid. These rows have no yield columns,
                                        ' so the grid has eight columns, from 0 to 7.
                                        Case "FinishrByProd"
                                            If n.ChildNodes.Item(j).HasChildNodes = True Then
                                                For k = 0 To n.ChildNodes.Item(j).ChildNodes.Count - 1
                                                    Dim Node_Var As XmlNode = n.ChildNodes.Item(j).ChildNodes.Item(k)
                                                    Select Case Node_Var.Name.Replace(strVar, "")

                                                        Case "QuantitDet"
                                                            If Node_Var.HasChildNodes = True Then
                                                                ' This is the same grow-before-write check, which
                                                                ' keeps a blank trailing row in the finished product
                                                                ' grid.
                                                                If fp_sr >= sprFinishedProduct_Sheet1.RowCount - 1 Then sprFinishedProduct_Sheet1.RowCount += 1
                                                                For l = 0 To Node_Var.ChildNodes.Count - 1

                                                                    Select Case Node_Var.ChildNodes.Item(l).Name.Replace(strVar, "")
                                                                        Case "ItemName"
                                                                            sprFinishedProduct_Sheet1.Cells(fp_sr, 0).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        Case "UnitOfMeasure"
                                                                            sprFinishedProduct_Sheet1.Cells(fp_sr, 1).Text = GetSetCode(Node_Var.ChildNodes.Item(l).InnerText)

                                                                        Case "OpeningStock"
                                                                            sprFinishedProduct_Sheet1.Cells(fp_sr, 2).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        Case "PurchaseQty"
                                                                            sprFinishedProduct_Sheet1.Cells(fp_sr, 3).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        ' Previous-year manufacture takes column 4 here,
                                                                        ' where the raw material grid holds previous-year
                                                                        ' consumption.
                                                                        Case "PrevyrManfact"
                                                                            sprFinishedProduct_Sheet1.Cells(fp_sr, 4).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        Case "SaleQty"
                                                                            sprFinishedProduct_Sheet1.Cells(fp_sr, 5).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        Case "ClgStock"
                                                                            sprFinishedProduct_Sheet1.Cells(fp_sr, 6).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                        Case "AnyShortExces"
                                                                            sprFinishedProduct_Sheet1.Cells(fp_sr, 7).Text = Node_Var.ChildNodes.Item(l).InnerText

                                                                    End Select
                                                                Next l
                                                                ' fp_sr counts only the finished-product QuantitDet
                                                                ' entries that had children, so empty entries leave
                                                                ' no gaps in the grid.
                                                                fp_sr += 1
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next j

                            End If


                    End Select

                Next i

            End If

    End Sub

End Class
