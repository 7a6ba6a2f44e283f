' Copies a depreciation schedule held in an XML document into the sprDOA_Sheet1 grid of the form,
' one cell per value. ImportScheduleDOA finds the section root with an XPath built from strVar and
' RootNodeName. It walks the category elements under that root, turns each rate element beneath a
' category into a grid column, and turns each field element beneath that rate into a grid row.
' Element names are compared only after strVar is removed from them, so the same prefix string
' drives both the XPath and the name matching. Values are written as raw text, and this method
' does no parsing, validation or totalling and does not clear the grid first.
Option Strict Off
Option Explicit On
Imports BusinessLayer
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprDOA_Sheet1 in place from the element found under RootNodeName; nothing is returned
    ''' and the document is only read. nsmgr must resolve any prefix that strVar puts into the
    ''' XPath, or the lookup fails and the grid is left untouched. Column layout: Building Rate5,
    ''' Rate10 and Rate100 go to columns 1 to 3, FurnitureFittings Rate10 to column 4,
    ''' IntangibleAssets Rate25 to column 5 and Ships Rate20 to column 6. All categories share the
    ''' row layout, rows 0 to 12, in the order of the field cases.
    ''' </summary>
    Private Sub ImportScheduleDOA(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Any run-time error, such as an XPath exception or a failed cell assignment, moves on to
        ' the next statement instead of stopping the import. A partial or odd document therefore
        ' still fills whatever cells it can, and no problem is reported to the caller.
        On Error Resume Next

        Dim oXmlNode As System.Xml.XmlNode
        Dim ocolXmlNode As System.Xml.XmlNodeList
        Dim rwIndex As Integer
        Dim colIndex As Integer

        ' The XPath of "//" plus strVar plus RootNodeName picks the first such element anywhere in
        ' the document, and later ones are ignored. If the call throws, the error handler leaves
        ' oXmlNode as Nothing, which the next check turns into an early exit.
        oXmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        rwIndex = 0


        ' When no root matches, nothing is imported and the grid keeps its previous contents.
        If oXmlNode Is Nothing Then Exit Sub

        colIndex = 0

        ' A root element with no children also imports nothing.
        If oXmlNode.HasChildNodes Then
            Dim itemsNode As System.Xml.XmlNode
            ' Each direct child of the root is treated as a category. Children whose name matches
            ' none of the four cases below are skipped, and so are text or comment nodes, because
            ' their names never match.
            For iCount As Integer = 0 To oXmlNode.ChildNodes.Count - 1
                itemsNode = oXmlNode.ChildNodes(iCount)
                If Not itemsNode Is Nothing Then

                    ' Replace strips every occurrence of strVar from the name, not only a leading
                    ' one. The comparison follows the project's Option Compare setting, which is
                    ' case sensitive under the default Binary, so "building" would not match
                    ' there.
                    Select Case itemsNode.Name.Replace(strVar, "")

                        Case "Building"
                            Dim BuildingNode As System.Xml.XmlNode
                            If itemsNode.HasChildNodes Then
                                ' Each child of Building is a rate element, and the rate name
                                ' alone picks the grid column. If two children share a rate name,
                                ' both write to the same column, and the later one wins for any
                                ' field it repeats.
                                For jCount As Integer = 0 To itemsNode.ChildNodes.Count - 1

                                    BuildingNode = itemsNode.ChildNodes(jCount)
                                    ' colIndex is reset for every rate element so the column
                                    ' chosen for the previous rate never carries over. A rate name
                                    ' not listed below leaves it at 0, and that rate's fields land
                                    ' in column 0; for example, a Rate15 under Building would fill
                                    ' column 0.
                                    colIndex = 0

                                    Select Case BuildingNode.Name.Replace(strVar, "")
                                        Case "Rate5"
                                            colIndex = 1
                                        Case "Rate10"
                                            colIndex = 2
                                        Case "Rate100"
                                            colIndex = 3
                                    End Select


                                    ' Only the first child of the rate element is read. Its own
                                    ' element name is never checked, and any further children of
                                    ' the rate are ignored. If that first child is a comment or
                                    ' text node, it has no element children and the whole rate is
                                    ' skipped.
                                    If BuildingNode.HasChildNodes Then

                                        If BuildingNode.ChildNodes(0).HasChildNodes Then
                                            For kCount As Integer = 0 To BuildingNode.ChildNodes(0).ChildNodes.Count - 1
                                                ' Each field name maps to a fixed row. Fields not
                                                ' listed are ignored, and a field that appears twice
                                                ' overwrites the earlier value in the same cell.
                                                Select Case BuildingNode.ChildNodes(0).ChildNodes(kCount).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' InnerText joins all the text beneath the field. A
                                                        ' value of 1500 is therefore copied as the string
                                                        ' "1500" into row 0 of the chosen column, and for a
                                                        ' Building Rate10 that is cell (0, 2).
                                                        sprDOA_Sheet1.Cells(0, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    ' This case name ends in lowercase "days", unlike
                                                    ' "Days" in the neighbouring field names. The
                                                    ' incoming element name must match it exactly under
                                                    ' a case-sensitive comparison.
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(10, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(11, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "WDVLastDay"
                                                        ' Row 12 is the last row written; rows 0 to 12
                                                        ' follow the order of these thirteen cases.
                                                        sprDOA_Sheet1.Cells(12, colIndex).Text = BuildingNode.ChildNodes(0).ChildNodes(kCount).InnerText

                                                End Select
                                            Next kCount
                                        End If

                                    End If
                                Next jCount
                            End If


                        ' FurnitureFittings recognises only Rate10, which goes to column 4. It
                        ' repeats the Building row mapping, so any change to the rows must be made
                        ' in all four category blocks to keep them aligned.
                        Case "FurnitureFittings"

                            If itemsNode.HasChildNodes Then
                                For jCount As Integer = 0 To itemsNode.ChildNodes.Count - 1

                                    Dim FurniNode As System.Xml.XmlNode
                                    FurniNode = itemsNode.ChildNodes(jCount)
                                    ' Reset for each rate element, so any name other than Rate10
                                    ' falls back to column 0, as in the Building block.
                                    colIndex = 0

                                    Select Case FurniNode.Name.Replace(strVar, "")
                                        Case "Rate10"
                                            colIndex = 4
                                    End Select
                                    ' As in the Building block, only the first child of the rate
                                    ' element supplies field values.
                                    If FurniNode.HasChildNodes Then

                                        If FurniNode.ChildNodes(0).HasChildNodes Then
                                            For kCount As Integer = 0 To FurniNode.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case FurniNode.ChildNodes(0).ChildNodes(kCount).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(10, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(11, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(12, colIndex).Text = FurniNode.ChildNodes(0).ChildNodes(kCount).InnerText

                                                End Select
                                            Next kCount
                                        End If

                                    End If
                                Next jCount
                            End If

                        ' IntangibleAssets recognises only Rate25, which goes to column 5, with
                        ' the same thirteen-row field mapping.
                        Case "IntangibleAssets"

                            If itemsNode.HasChildNodes Then
                                For jCount As Integer = 0 To itemsNode.ChildNodes.Count - 1

                                    Dim AssetNode As System.Xml.XmlNode
                                    AssetNode = itemsNode.ChildNodes(jCount)
                                    ' Reset for each rate element; a name other than Rate25 leaves
                                    ' column 0 as the target.
                                    colIndex = 0

                                    Select Case AssetNode.Name.Replace(strVar, "")
                                        Case "Rate25"
                                            colIndex = 5
                                    End Select


                                    If AssetNode.HasChildNodes Then

                                        ' If the first child of the rate element has no children,
                                        ' the rate contributes nothing, and any values already in
                                        ' column 5 stay as they were.
                                        If AssetNode.ChildNodes(0).HasChildNodes Then
                                            For kCount As Integer = 0 To AssetNode.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case AssetNode.ChildNodes(0).ChildNodes(kCount).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(10, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(11, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(12, colIndex).Text = AssetNode.ChildNodes(0).ChildNodes(kCount).InnerText

                                                End Select
                                            Next kCount
                                        End If

                                    End If
                                Next jCount
                            End If

                        ' Ships recognises only Rate20, which goes to column 6. That is the
                        ' highest column this method fills, so columns beyond 6 are never touched
                        ' here.
                        Case "Ships"

                            If itemsNode.HasChildNodes Then
                                For jCount As Integer = 0 To itemsNode.ChildNodes.Count - 1

                                    Dim ShipNode As System.Xml.XmlNode
                                    ShipNode = itemsNode.ChildNodes(jCount)
                                    ' Reset for each rate element; a name other than Rate20 sends
                                    ' its fields to column 0.
                                    colIndex = 0
                                    Select Case ShipNode.Name.Replace(strVar, "")
                                        Case "Rate20"
                                            colIndex = 6
                                    End Select

                                    ' The same first-child rule applies here. For example, a
                                    ' Rate20 wrapper holding TotalDepreciation 800 sets cell (9,
                                    ' 6) to "800".
                                    If ShipNode.HasChildNodes Then

                                        If ShipNode.ChildNodes(0).HasChildNodes Then
                                            For kCount As Integer = 0 To ShipNode.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case ShipNode.ChildNodes(0).ChildNodes(kCount).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(10, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(11, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText
                                                    ' WDVLastDay goes to row 12 in every category, so
                                                    ' the bottom row collects the WDVLastDay values
                                                    ' across columns 1 to 6.
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(12, colIndex).Text = ShipNode.ChildNodes(0).ChildNodes(kCount).InnerText

                                                End Select

                                            Next kCount
                                        End If

                                    End If
                                Next jCount
                            End If
                    End Select
                End If
            Next iCount
        End If
    End Sub

End Class
