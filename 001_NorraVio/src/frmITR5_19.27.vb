' Copies a depreciation schedule from a loaded XML document into the sprDOA_Sheet1 grid on this
' form. ImportScheduleDOA finds the first ScheduleDOA element through the shared XmlDoc and nsmgr,
' then walks its asset-class children (Land, Building, FurnitureFittings, IntangibleAssets,
' Ships). Each rate sub-element picks a fixed grid column and each value element picks a fixed
' grid row. XmlDoc, nsmgr and strVar are class state that has to be set before the call for
' anything to be imported. strVar is removed from element names so the matching works on bare
' names. The method only writes cells and never clears them, so a cell with no matching element
' keeps its earlier contents.
Imports System.Xml
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Elements are found by position, not by full path: for each rate element the values are read
    ''' from the children of its first child only. Later siblings of that first child are never
    ''' examined. Within each class the column is fixed, and each value element's name picks a row
    ''' from 0 to 15.
    ''' </summary>
    Private Sub ImportScheduleDOA()
        ' Any runtime error in the method is swallowed and execution moves to the next statement.
        ' A failure on one element therefore does not stop the remaining elements from being read,
        ' and no error ever reaches the caller.
        On Error Resume Next
        ' The leading "//" searches the whole document. Only the first ScheduleDOA element found
        ' is imported; any later ones are ignored.
        Dim nodImpSch As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDOA", nsmgr)
        Dim i As Integer = 0
        Dim j As Integer
        ' With no schedule element, or if the lookup failed, the grid is left exactly as it was.
        If nodImpSch Is Nothing Then
            Exit Sub
        End If
        i = 0
        ' An empty schedule element imports nothing.
        If nodImpSch.HasChildNodes Then
            Dim nodeSchDOA As XmlNode
            ' Whitespace text nodes and XML comments are also counted as children. Their names,
            ' such as "#text", match no Case below, so they are passed over.
            For i = 0 To nodImpSch.ChildNodes.Count - 1
                nodeSchDOA = nodImpSch.ChildNodes(i)
                If Not nodeSchDOA Is Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not just a leading
                    ' one. For example, with strVar "p:", "p:Building" becomes "Building". A name
                    ' matching no Case (no Case Else exists) is skipped silently.
                    Select Case nodeSchDOA.Name.Replace(strVar, "")
                        ' Land fills only grid column 1, and only from a WDVFirstDay element.
                        Case "Land"
                            Dim nodDOA As XmlNode
                            If nodeSchDOA.HasChildNodes Then
                                ' Only Land's first child is examined; any other children of Land
                                ' are ignored.
                                nodDOA = nodeSchDOA.ChildNodes(0)
                                If nodDOA.HasChildNodes Then
                                    For j = 0 To nodDOA.ChildNodes(0).ChildNodes.Count - 1
                                        ' Names are read from nodDOA's own children, by the same
                                        ' index j.
                                        Select Case nodDOA.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "WDVFirstDay"
                                                ' Unlike the other classes, the raw InnerText is
                                                ' stored without going through Val, so text such as
                                                ' "1,50,000" keeps its commas. In the other classes
                                                ' Val("1,50,000") would stop at the first comma and
                                                ' store 1.
                                                sprDOA_Sheet1.Cells(0, 1).Text = nodDOA.ChildNodes(j).InnerText
                                                ' The same opening value also goes into row 15, the
                                                ' closing-value row, so for Land the opening and
                                                ' closing cells always show the same text.
                                                sprDOA_Sheet1.Cells(15, 1).Text = nodDOA.ChildNodes(j).InnerText
                                        End Select
                                    Next
                                End If
                            End If
                        ' Building has three recognised rates, and each one gets its own column in
                        ' the grid.
                        Case "Building"
                            Dim nodDOAName As XmlNode
                            Dim k As Integer
                            ' This holds a grid column index, not a node.
                            Dim nodeRateNode As Integer
                            If nodeSchDOA.HasChildNodes Then
                                For j = 0 To nodeSchDOA.ChildNodes.Count - 1
                                    nodDOAName = nodeSchDOA.ChildNodes(j)
                                    ' This is reset for every child. An unrecognised rate name
                                    ' therefore writes into column 0 instead of reusing the column
                                    ' of the previous rate element.
                                    nodeRateNode = 0
                                    Select Case nodDOAName.Name.Replace(strVar, "")
                                        ' Column mapping: Rate5 goes to column 2, Rate10 to column
                                        ' 3 and Rate40 to column 4.
                                        Case "Rate5"
                                            nodeRateNode = 2
                                        Case "Rate10"
                                            nodeRateNode = 3
                                        Case "Rate40"
                                            nodeRateNode = 4
                                    End Select
                                    ' These two guards skip a rate element that has no children,
                                    ' or whose first child has no children. Those columns then
                                    ' keep their existing values.
                                    If nodDOAName.HasChildNodes Then
                                        If nodDOAName.ChildNodes(0).HasChildNodes Then
                                            ' Only the first child's children are visited, so the
                                            ' order of value elements does not matter; each one is
                                            ' placed by its name.
                                            For k = 0 To nodDOAName.ChildNodes(0).ChildNodes.Count - 1
                                                ' Row layout, shared by every class below: 0
                                                ' WDVFirstDay, 1 AdditionsGrThan180Days, 2
                                                ' RealizationTotalPeriod, 3 FullRateDeprAmt, 4
                                                ' AdditionsLessThan180Days, 5
                                                ' RealizationPeriodDuringYear, 6 HalfRateDeprAmt, 7
                                                ' DepreciationAtFullRate, 8 DepreciationAtHalfRate,
                                                ' 9 TotalDepreciation, 10 DepDisAllowUs38_2, 11
                                                ' NetAggregateDepreciation, 12
                                                ' ProportionateAggDepreciation, 13
                                                ' ExpdrOnTrforSaleAsset, 14 CapGainUs50, 15
                                                ' WDVLastDay.
                                                Select Case nodDOAName.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Val reads the leading number and returns a Double,
                                                        ' which is then stored as text. For example, "12.50"
                                                        ' is stored as "12.5", "300abc" as "300", and empty
                                                        ' or non-numeric text as "0".
                                                        sprDOA_Sheet1.Cells(0, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        ' If a name appears twice under the same first
                                                        ' child, the later element overwrites the earlier
                                                        ' value in the same cell.
                                                        sprDOA_Sheet1.Cells(1, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "TotalDepreciation"
                                                        ' Row 9 takes the total exactly as it appears in the
                                                        ' XML; it is not recomputed from the full-rate and
                                                        ' half-rate rows.
                                                        sprDOA_Sheet1.Cells(9, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepDisAllowUs38_2"
                                                        sprDOA_Sheet1.Cells(10, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "NetAggregateDepreciation"
                                                        sprDOA_Sheet1.Cells(11, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "ProportionateAggDepreciation"
                                                        sprDOA_Sheet1.Cells(12, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(13, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(14, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "WDVLastDay"
                                                        ' Row 15 is the last row written. It is the same row
                                                        ' that Land fills from its WDVFirstDay value.
                                                        sprDOA_Sheet1.Cells(15, nodeRateNode).Text = Val(nodDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        ' FurnitureFittings recognises a single rate, Rate10, which goes to column
                        ' 5. Any other rate name falls back to column 0.
                        Case "FurnitureFittings"
                            If nodeSchDOA.HasChildNodes Then
                                For j = 0 To nodeSchDOA.ChildNodes.Count - 1
                                    ' Both locals are declared inside the loop body with
                                    ' initialisers, so each child starts with column 0 regardless
                                    ' of the previous iteration.
                                    Dim nodeDOAName As XmlNode = nodeSchDOA.ChildNodes(j)
                                    Dim i1 As Integer = 0
                                    Select Case nodeDOAName.Name.Replace(strVar, "")
                                        Case "Rate10"
                                            ' Column 5 is used only for this class. Building's
                                            ' Rate10 uses column 3, so the same rate name maps to
                                            ' different columns depending on the class.
                                            i1 = 5
                                    End Select
                                    ' These are the same two guards as for Building: the rate
                                    ' element and its first child must both have children.
                                    If nodeDOAName.HasChildNodes Then
                                        If nodeDOAName.ChildNodes(0).HasChildNodes Then
                                            For k As Integer = 0 To nodeDOAName.ChildNodes(0).ChildNodes.Count - 1
                                                ' The row mapping here is identical to the Building
                                                ' block. Only the column variable differs.
                                                Select Case nodeDOAName.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Again Val parses the leading number; for example,
                                                        ' "4000" is stored as "4000" and "" as "0".
                                                        sprDOA_Sheet1.Cells(0, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepDisAllowUs38_2"
                                                        sprDOA_Sheet1.Cells(10, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "NetAggregateDepreciation"
                                                        sprDOA_Sheet1.Cells(11, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "ProportionateAggDepreciation"
                                                        sprDOA_Sheet1.Cells(12, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(13, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(14, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "WDVLastDay"
                                                        ' WDVLastDay fills the closing-value row for column
                                                        ' 5.
                                                        sprDOA_Sheet1.Cells(15, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        ' IntangibleAssets recognises only Rate25, which goes to column 6. Any
                        ' other rate name writes to column 0.
                        Case "IntangibleAssets"
                            If nodeSchDOA.HasChildNodes Then
                                For j = 0 To nodeSchDOA.ChildNodes.Count - 1
                                    Dim nodeDOAName As XmlNode = nodeSchDOA.ChildNodes(j)
                                    ' i1 restarts at 0 for each child, so an unrecognised name
                                    ' never inherits column 6.
                                    Dim i1 As Integer = 0
                                    Select Case nodeDOAName.Name.Replace(strVar, "")
                                        Case "Rate25"
                                            i1 = 6
                                    End Select
                                    ' A Rate25 element without a non-empty first child leaves
                                    ' column 6 unchanged.
                                    If nodeDOAName.HasChildNodes Then
                                        If nodeDOAName.ChildNodes(0).HasChildNodes Then
                                            For k As Integer = 0 To nodeDOAName.ChildNodes(0).ChildNodes.Count - 1
                                                ' The row mapping is the same as in the other
                                                ' blocks, so a value for this class lands in the
                                                ' same row as the matching Building or
                                                ' FurnitureFittings value.
                                                Select Case nodeDOAName.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepDisAllowUs38_2"
                                                        sprDOA_Sheet1.Cells(10, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "NetAggregateDepreciation"
                                                        sprDOA_Sheet1.Cells(11, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "ProportionateAggDepreciation"
                                                        sprDOA_Sheet1.Cells(12, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(13, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(14, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "WDVLastDay"
                                                        ' WDVLastDay fills the closing-value row for column
                                                        ' 6.
                                                        sprDOA_Sheet1.Cells(15, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        ' Ships recognises only Rate20, which goes to column 7, the highest column
                        ' this method writes. Any other rate name writes to column 0.
                        Case "Ships"
                            If nodeSchDOA.HasChildNodes Then
                                For j = 0 To nodeSchDOA.ChildNodes.Count - 1
                                    Dim nodeDOAName As XmlNode = nodeSchDOA.ChildNodes(j)
                                    ' i1 starts at 0 for each child, so an unrecognised name falls
                                    ' back to column 0 instead of column 7.
                                    Dim i1 As Integer = 0
                                    Select Case nodeDOAName.Name.Replace(strVar, "")
                                        Case "Rate20"
                                            i1 = 7
                                    End Select
                                    ' A Rate20 element that has no children, or whose first child
                                    ' has no children, is skipped and column 7 is left unchanged.
                                    If nodeDOAName.HasChildNodes Then
                                        If nodeDOAName.ChildNodes(0).HasChildNodes Then
                                            For k As Integer = 0 To nodeDOAName.ChildNodes(0).ChildNodes.Count - 1
                                                ' The row mapping is the same as in the other
                                                ' blocks. An element name outside the sixteen listed
                                                ' is ignored.
                                                Select Case nodeDOAName.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepDisAllowUs38_2"
                                                        sprDOA_Sheet1.Cells(10, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "NetAggregateDepreciation"
                                                        sprDOA_Sheet1.Cells(11, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "ProportionateAggDepreciation"
                                                        sprDOA_Sheet1.Cells(12, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(13, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(14, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "WDVLastDay"
                                                        ' WDVLastDay fills the closing-value row for column
                                                        ' 7, the last cell this method can write.
                                                        sprDOA_Sheet1.Cells(15, i1).Text = Val(nodeDOAName.ChildNodes(0).ChildNodes(k).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

End Class
