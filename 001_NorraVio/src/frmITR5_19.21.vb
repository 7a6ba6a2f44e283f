' Fills three spreadsheet grids on this form from a loaded XML return: a goods-traded grid, a
' raw-material grid and a finished-product grid, one row per quantity record. ImportPARTA_QD finds
' the PARTA_QD element in the shared XmlDoc, using the shared strVar prefix and nsmgr namespace
' manager. It then walks a fixed nesting of TradingConcern, ManfactrConcern, RawMaterial and
' FinishrByProd elements and copies each leaf's text into a fixed column. XmlDoc, strVar and nsmgr
' must already be set before it runs, and the grids must exist, because nothing here creates them.
Imports Microsoft.Win32
Imports Microsoft.Office.Interop
Imports System.Xml
Imports System.Deployment
Imports System.Deployment.Application
Imports System.Diagnostics.Process
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.XPath
Imports System.Xml.Xsl

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Performs the import as one pass over the PARTA_QD children. Each grid keeps its own running
    ''' row index, which advances only when a QuantitDet element has children, so an empty
    ''' QuantitDet adds no row. Child elements whose names match no Case are ignored, and a
    ''' duplicated leaf in one record overwrites the same cell. Cells for leaves missing from a
    ''' record keep whatever text they already held.
    ''' </summary>
    Private Sub ImportPARTA_QD()
        ' With errors resumed, a failing statement is skipped and the loop carries on. A bad value
        ' therefore leaves one cell unchanged instead of ending the import.
        On Error Resume Next

        Dim objNode As XmlNode
        Dim intCount As Integer
        ' The XPath "//" searches the whole document, so PARTA_QD is found at any depth. strVar is
        ' prepended so the name matches the prefixed element name resolved through nsmgr.
        objNode = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_QD", nsmgr)
        intCount = 0
        ' With no PARTA_QD element the grids are left exactly as they were.
        If objNode Is Nothing Then Exit Sub
        ' Declared outside the child loop, so goods-traded rows keep counting across every
        ' TradingConcern element under PARTA_QD, not just the first.
        Dim TotGdsTradRow As Integer = 0
        If objNode.HasChildNodes Then
            Dim i As Integer
            Dim j As Integer
            For i = 0 To objNode.ChildNodes.Count - 1
                Dim obj1Node As XmlNode
                obj1Node = objNode.ChildNodes(i)
                If Not obj1Node Is Nothing Then
                    ' Removing the strVar prefix lets the Case labels compare bare local names,
                    ' whatever prefix text strVar holds.
                    Select Case obj1Node.Name.Replace(strVar, "")
                        Case "TradingConcern"
                            If obj1Node.HasChildNodes Then
                                For j = 0 To obj1Node.ChildNodes.Count - 1
                                    Select Case obj1Node.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "QuantitDet"
                                            If obj1Node.ChildNodes(j).HasChildNodes Then
                                                ' Grows the grid by one row whenever the next write
                                                ' would reach its last row, which keeps a spare row
                                                ' after the data. Starting from RowCount 1, row 0
                                                ' raises it to 2, then row 1 raises it to 3. A grid
                                                ' that already has 5 rows fills rows 0 to 3 without
                                                ' growing and goes to 6 at row 4.
                                                If TotGdsTradRow >= sprGoodsTraded_Sheet1.RowCount - 1 Then
                                                    sprGoodsTraded_Sheet1.RowCount += 1
                                                End If
                                                Dim k As Integer
                                                Dim objNodeGoodsTraded As XmlNode
                                                For k = 0 To obj1Node.ChildNodes(j).ChildNodes.Count - 1
                                                    ' The same QuantitDet node is fetched again on each
                                                    ' pass, and k picks which of its children is read.
                                                    objNodeGoodsTraded = obj1Node.ChildNodes(j)
                                                    Select Case objNodeGoodsTraded.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "ItemName"
                                                            sprGoodsTraded_Sheet1.Cells(TotGdsTradRow, 0).Text = objNodeGoodsTraded.ChildNodes(k).InnerText
                                                        Case "UnitOfMeasure"
                                                            ' Column 1 receives the UnitOfMeasure text after it
                                                            ' goes through GetSetCode, not the raw XML text.
                                                            sprGoodsTraded_Sheet1.Cells(TotGdsTradRow, 1).Text = GetSetCode(objNodeGoodsTraded.ChildNodes(k).InnerText)
                                                        Case "OpeningStock"
                                                            sprGoodsTraded_Sheet1.Cells(TotGdsTradRow, 2).Text = objNodeGoodsTraded.ChildNodes(k).InnerText
                                                        Case "PurchaseQty"
                                                            sprGoodsTraded_Sheet1.Cells(TotGdsTradRow, 3).Text = objNodeGoodsTraded.ChildNodes(k).InnerText
                                                        Case "SaleQty"
                                                            sprGoodsTraded_Sheet1.Cells(TotGdsTradRow, 4).Text = objNodeGoodsTraded.ChildNodes(k).InnerText
                                                        Case "ClgStock"
                                                            sprGoodsTraded_Sheet1.Cells(TotGdsTradRow, 5).Text = objNodeGoodsTraded.ChildNodes(k).InnerText
                                                        Case "AnyShortExces"
                                                            sprGoodsTraded_Sheet1.Cells(TotGdsTradRow, 6).Text = objNodeGoodsTraded.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                                ' The row advances once per QuantitDet that has
                                                ' children, even if none of those children matched a
                                                ' column.
                                                TotGdsTradRow = TotGdsTradRow + 1
                                            End If
                                    End Select
                                Next
                            End If
                        Case "ManfactrConcern"
                            ' These counters are declared and set to 0 inside this Case, so they
                            ' start again at row 0 each time a ManfactrConcern element is reached.
                            ' They are kept apart from the goods-traded counter because each one
                            ' indexes its own grid.
                            Dim inRawMatRow As Integer = 0
                            Dim FinsheRow As Integer = 0
                            If obj1Node.HasChildNodes Then
                                For j = 0 To obj1Node.ChildNodes.Count - 1
                                    Select Case obj1Node.ChildNodes(j).Name.Replace(strVar, "")
                                        ' Manufacturing records sit one level deeper than trading
                                        ' records, under a RawMaterial or FinishrByProd container,
                                        ' so another loop over the container's children is needed
                                        ' before QuantitDet is reached.
                                        Case "RawMaterial"
                                            If obj1Node.ChildNodes(j).HasChildNodes Then
                                                Dim k As Integer
                                                Dim objNodeRawMat As XmlNode
                                                For k = 0 To obj1Node.ChildNodes(j).ChildNodes.Count - 1
                                                    objNodeRawMat = obj1Node.ChildNodes(j).ChildNodes(k)
                                                    Select Case objNodeRawMat.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If objNodeRawMat.HasChildNodes Then
                                                                ' Uses the same growth rule as the goods-traded
                                                                ' grid, applied to the raw-material grid's own
                                                                ' RowCount.
                                                                If inRawMatRow >= sprRawmaterial_Sheet1.RowCount - 1 Then
                                                                    sprRawmaterial_Sheet1.RowCount += 1
                                                                End If
                                                                Dim RawMat As Integer = 0
                                                                Dim objNodeRawDet As XmlNode
                                                                For RawMat = 0 To objNodeRawMat.ChildNodes.Count - 1
                                                                    objNodeRawDet = objNodeRawMat.ChildNodes(RawMat)
                                                                    Select Case objNodeRawDet.Name.Replace(strVar, "")
                                                                        Case "ItemName"
                                                                            ' Reads the same node as objNodeRawDet, through the
                                                                            ' parent's child list.
                                                                            sprRawmaterial_Sheet1.Cells(inRawMatRow, 0).Text = objNodeRawMat.ChildNodes(RawMat).InnerText
                                                                        Case "UnitOfMeasure"
                                                                            sprRawmaterial_Sheet1.Cells(inRawMatRow, 1).Text = GetSetCode(objNodeRawMat.ChildNodes(RawMat).InnerText)
                                                                        Case "OpeningStock"
                                                                            sprRawmaterial_Sheet1.Cells(inRawMatRow, 2).Text = objNodeRawMat.ChildNodes(RawMat).InnerText
                                                                        Case "PurchaseQty"
                                                                            sprRawmaterial_Sheet1.Cells(inRawMatRow, 3).Text = objNodeRawMat.ChildNodes(RawMat).InnerText
                                                                        Case "PrevYrConsum"
                                                                            sprRawmaterial_Sheet1.Cells(inRawMatRow, 4).Text = objNodeRawMat.ChildNodes(RawMat).InnerText
                                                                        Case "SaleQty"
                                                                            sprRawmaterial_Sheet1.Cells(inRawMatRow, 5).Text = objNodeRawMat.ChildNodes(RawMat).InnerText
                                                                        Case "ClgStock"
                                                                            sprRawmaterial_Sheet1.Cells(inRawMatRow, 6).Text = objNodeRawMat.ChildNodes(RawMat).InnerText
                                                                        Case "yldFinisProd"
                                                                            sprRawmaterial_Sheet1.Cells(inRawMatRow, 7).Text = objNodeRawMat.ChildNodes(RawMat).InnerText
                                                                        Case "PercentYld"
                                                                            ' The percentage is stored as a fraction, so "45"
                                                                            ' becomes 0.45 in column 8. If the text can't be
                                                                            ' converted by CDbl, such as an empty value, the
                                                                            ' assignment is skipped and the cell keeps its old
                                                                            ' text.
                                                                            sprRawmaterial_Sheet1.Cells(inRawMatRow, 8).Text = CDbl(objNodeRawMat.ChildNodes(RawMat).InnerText) / 100
                                                                        Case "AnyShortExces"
                                                                            sprRawmaterial_Sheet1.Cells(inRawMatRow, 9).Text = objNodeRawMat.ChildNodes(RawMat).InnerText
                                                                    End Select
                                                                Next
                                                                ' Advances only the raw-material row. FinsheRow is
                                                                ' unaffected, so the two grids fill independently
                                                                ' even when their records are interleaved in the
                                                                ' XML.
                                                                inRawMatRow = inRawMatRow + 1
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                        ' Mirrors the RawMaterial branch but writes to the
                                        ' finished-product grid. There are eight columns here,
                                        ' PrevyrManfact takes column 4, and no yield columns are
                                        ' filled.
                                        Case "FinishrByProd"
                                            If obj1Node.ChildNodes(j).HasChildNodes Then
                                                Dim k As Integer
                                                Dim objNodeFinish As XmlNode
                                                For k = 0 To obj1Node.ChildNodes(j).ChildNodes.Count - 1
                                                    objNodeFinish = obj1Node.ChildNodes(j).ChildNodes(k)
                                                    Select Case objNodeFinish.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If objNodeFinish.HasChildNodes Then
                                                                ' Uses the same one-row growth rule, applied to the
                                                                ' finished-product grid.
                                                                If FinsheRow >= sprFinishedProduct_Sheet1.RowCount - 1 Then
                                                                    sprFinishedProduct_Sheet1.RowCount += 1
                                                                End If
                                                                Dim FinshProd As Integer = 0
                                                                Dim objNodeFinishDet As XmlNode
                                                                For FinshProd = 0 To objNodeFinish.ChildNodes.Count - 1
                                                                    objNodeFinishDet = objNodeFinish.ChildNodes(FinshProd)
                                                                    Select Case objNodeFinishDet.Name.Replace(strVar, "")
                                                                        Case "ItemName"
                                                                            ' Reads the same node as objNodeFinishDet, through
                                                                            ' the parent's child list.
                                                                            sprFinishedProduct_Sheet1.Cells(FinsheRow, 0).Text = objNodeFinish.ChildNodes(FinshProd).InnerText
                                                                        Case "UnitOfMeasure"
                                                                            sprFinishedProduct_Sheet1.Cells(FinsheRow, 1).Text = GetSetCode(objNodeFinish.ChildNodes(FinshProd).InnerText)
                                                                        Case "OpeningStock"
                                                                            sprFinishedProduct_Sheet1.Cells(FinsheRow, 2).Text = objNodeFinish.ChildNodes(FinshProd).InnerText
                                                                        Case "PurchaseQty"
                                                                            sprFinishedProduct_Sheet1.Cells(FinsheRow, 3).Text = objNodeFinish.ChildNodes(FinshProd).InnerText
                                                                        Case "PrevyrManfact"
                                                                            sprFinishedProduct_Sheet1.Cells(FinsheRow, 4).Text = objNodeFinish.ChildNodes(FinshProd).InnerText
                                                                        Case "SaleQty"
                                                                            sprFinishedProduct_Sheet1.Cells(FinsheRow, 5).Text = objNodeFinish.ChildNodes(FinshProd).InnerText
                                                                        Case "ClgStock"
                                                                            sprFinishedProduct_Sheet1.Cells(FinsheRow, 6).Text = objNodeFinish.ChildNodes(FinshProd).InnerText
                                                                        Case "AnyShortExces"
                                                                            sprFinishedProduct_Sheet1.Cells(FinsheRow, 7).Text = objNodeFinish.ChildNodes(FinshProd).InnerText
                                                                    End Select
                                                                Next
                                                                ' Advances only the finished-product row, once per
                                                                ' non-empty QuantitDet under FinishrByProd.
                                                                FinsheRow = FinsheRow + 1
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
