' Copies the figures of a depreciation schedule from an XML document into the grid sprDOA_Sheet1
' on this form. One method finds the schedule element, walks its asset-block children and, for
' each known value element, writes its inner text into a fixed cell. The name of the value element
' picks the row: sixteen names map to rows 0 to 15. The asset block and its rate element pick the
' column, so each column holds one block-and-rate pair. Names are compared after the prefix text
' passed in has been removed. Nothing is parsed or computed, and every cell gets the raw text of
' its element.
Imports Microsoft.Office.Interop
Imports System.Xml
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprDOA_Sheet1 from the element named by strVar plus RootNodeName. Columns: Land is
    ''' column 1; Building's Rate5, Rate10 and Rate40 are columns 2, 3 and 4; FurnitureFittings
    ''' Rate10 is column 5; IntangibleAssets Rate25 is column 6; Ships Rate20 is column 7. Cells are
    ''' never cleared, so a cell whose element is absent keeps the text it had before the call. The
    ''' method returns nothing and reports no failure to the caller.
    ''' </summary>
    Private Sub ImportScheduleDOA(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any statement that raises an error is skipped and execution resumes at the next
        ' statement. An unexpected node shape therefore does not stop the import or reach the
        ' caller: cells already written stay written, and later elements may still be filled.
        On Error Resume Next

        ' The query "//" plus prefix plus name matches the element anywhere in the document, and
        ' only the first match in document order is used. For example, strVar "ITR3:" with
        ' RootNodeName "ScheduleDOA" gives "//ITR3:ScheduleDOA". The same strVar is later stripped
        ' from element names, so in this example it carries the trailing colon. The prefix must be
        ' declared in nsmgr; otherwise the query fails, ParentNode stays Nothing and the check
        ' below ends the method.
        Dim ParentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim RateCount As Integer = 0

        ' With no matching element there is nothing to import, and the grid keeps whatever it
        ' showed before.
        If ParentNode Is Nothing Then Exit Sub
        Dim j As Integer = 0
        ' An empty schedule element also writes nothing.
        If ParentNode.HasChildNodes = True Then
            Dim childNode As XmlNode
            ' Children are visited in document order. If two blocks of the same kind appear, the
            ' later block's values overwrite the earlier ones in the same cells.
            For i As Integer = 0 To ParentNode.ChildNodes.Count - 1
                childNode = ParentNode.ChildNodes.Item(i)

                If Not (childNode Is Nothing) Then
                    ' Replace removes every occurrence of strVar anywhere in the name, not only at
                    ' the start, so "ITR3:Building" becomes "Building". Child names other than the
                    ' five handled below fall through without writing anything.
                    Select Case childNode.Name.Replace(strVar, "")
                        ' Land has a single column, column 1. Only its opening and closing
                        ' written-down values are taken, into rows 0 and 15. These are the same
                        ' rows the other blocks use for WDVFirstDay and WDVLastDay, so the first
                        ' and last rows line up across all columns.
                        Case "Land"
                            If childNode.HasChildNodes = True Then
                                ' Only the first child of the Land element is examined; any later
                                ' children of Land are not visited.
                                Dim childNodeLand As XmlNode = childNode.ChildNodes(0)
                                If childNodeLand.HasChildNodes = True Then
                                    For j1 As Integer = 0 To childNodeLand.ChildNodes(0).ChildNodes.Count - 1
                                        ' The names compared here are those of childNodeLand's own
                                        ' children. Any name other than the two below writes
                                        ' nothing, so Land never fills rows 1 to 14.
                                        Select Case childNodeLand.ChildNodes(j1).Name.Replace(strVar, "")
                                            Case "WDVFirstDay"
                                                ' The text goes in as it is; for example, "150000"
                                                ' stays a string, and no numeric check or formatting
                                                ' is applied.
                                                sprDOA_Sheet1.Cells(0, 1).Text = childNodeLand.ChildNodes(j1).InnerText
                                            Case "WDVLastDay"
                                                sprDOA_Sheet1.Cells(15, 1).Text = childNodeLand.ChildNodes(j1).InnerText
                                        End Select
                                    Next
                                End If
                            End If
                        ' Building is the only block with several rate columns. Each child is a
                        ' rate element: its name chooses the column, and its first child holds the
                        ' value elements.
                        Case "Building"
                            If childNode.HasChildNodes = True Then
                                For p As Integer = 0 To childNode.ChildNodes.Count - 1
                                    ' Each rate element is handled on its own. Several rate
                                    ' elements under one Building fill different columns in the
                                    ' same pass.
                                    Dim childNodeRate As XmlNode = childNode.ChildNodes(p)
                                    ' colRate starts at 0 and stays 0 when the rate element's name
                                    ' matches none of the cases below. In that case the element's
                                    ' values are written into column 0 rather than skipped.
                                    Dim colRate As Integer = 0

                                    ' For example, "ITR3:Rate10" becomes "Rate10" after stripping,
                                    ' which selects column 3.
                                    Select Case childNodeRate.Name.Replace(strVar, "")
                                        Case "Rate5"
                                            colRate = 2
                                        Case "Rate10"
                                            colRate = 3
                                        Case "Rate40"
                                            colRate = 4
                                    End Select

                                    ' Both checks guard the ChildNodes(0) accesses that follow. A
                                    ' rate element with no children, or whose first child has no
                                    ' children, contributes nothing.
                                    If childNodeRate.HasChildNodes = True Then
                                        If childNodeRate.ChildNodes(0).HasChildNodes = True Then
                                            ' Only the first child of the rate element is read;
                                            ' any siblings after it are not visited.
                                            For q As Integer = 0 To childNodeRate.ChildNodes(0).ChildNodes.Count - 1
                                                ' The sixteen value names map to rows 0 to 15 in one
                                                ' fixed order, shared by every block that follows.
                                                ' Keeping that order the same in each block is what
                                                ' lines the columns up, so a new field must get the
                                                ' same row in every block. Names outside this list
                                                ' are ignored.
                                                Select Case childNodeRate.ChildNodes(0).ChildNodes(q).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Worked case: under Building, the element Rate40
                                                        ' sets colRate to 4, so its WDVFirstDay lands in
                                                        ' cell (0, 4) and its WDVLastDay in cell (15, 4).
                                                        sprDOA_Sheet1.Cells(0, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    ' Row 10 is taken from the element name exactly as
                                                    ' written, including the underscore.
                                                    Case "DepDisAllowUs38_2"
                                                        sprDOA_Sheet1.Cells(10, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "NetAggregateDepreciation"
                                                        sprDOA_Sheet1.Cells(11, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "ProportionateAggDepreciation"
                                                        sprDOA_Sheet1.Cells(12, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(13, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(14, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    ' Row 15 is also where Land writes its closing
                                                    ' value, in column 1.
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(15, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                End Select
                                            Next
                                        End If
                                    End If
                                Next

                            End If
                        ' FurnitureFittings has one rate column: Rate10 goes to column 5. The same
                        ' rate name maps to column 3 under Building, so the column depends on the
                        ' enclosing block and not on the rate name alone.
                        Case "FurnitureFittings"
                            If childNode.HasChildNodes = True Then
                                For p As Integer = 0 To childNode.ChildNodes.Count - 1
                                    Dim childNodeRate As XmlNode = childNode.ChildNodes(p)
                                    Dim colRate As Integer = 0

                                    ' Any other rate name under this block leaves colRate at 0,
                                    ' sending its values to column 0.
                                    Select Case childNodeRate.Name.Replace(strVar, "")
                                        Case "Rate10"
                                            colRate = 5
                                    End Select

                                    ' The same two guards as in the Building block protect the
                                    ' ChildNodes(0) reads.
                                    If childNodeRate.HasChildNodes = True Then
                                        If childNodeRate.ChildNodes(0).HasChildNodes = True Then
                                            For q As Integer = 0 To childNodeRate.ChildNodes(0).ChildNodes.Count - 1
                                                ' The row table here repeats the Building block's
                                                ' table unchanged. A change to one table needs the
                                                ' same change in the others, or the rows drift apart
                                                ' between columns.
                                                Select Case childNodeRate.ChildNodes(0).ChildNodes(q).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "DepDisAllowUs38_2"
                                                        sprDOA_Sheet1.Cells(10, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "NetAggregateDepreciation"
                                                        sprDOA_Sheet1.Cells(11, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "ProportionateAggDepreciation"
                                                        sprDOA_Sheet1.Cells(12, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(13, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(14, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(15, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                End Select
                                            Next
                                        End If
                                    End If
                                Next

                            End If
                        ' IntangibleAssets has one rate column: Rate25 goes to column 6, with
                        ' values placed using the same sixteen-row table.
                        Case "IntangibleAssets"
                            If childNode.HasChildNodes = True Then
                                For p As Integer = 0 To childNode.ChildNodes.Count - 1
                                    Dim childNodeRate As XmlNode = childNode.ChildNodes(p)
                                    Dim colRate As Integer = 0

                                    ' Only Rate25 is recognised here. Any other rate element keeps
                                    ' colRate at 0.
                                    Select Case childNodeRate.Name.Replace(strVar, "")
                                        Case "Rate25"
                                            colRate = 6
                                    End Select

                                    ' An empty rate element, or one whose first child has no
                                    ' children, leaves column 6 unchanged.
                                    If childNodeRate.HasChildNodes = True Then
                                        If childNodeRate.ChildNodes(0).HasChildNodes = True Then
                                            For q As Integer = 0 To childNodeRate.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case childNodeRate.ChildNodes(0).ChildNodes(q).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "DepDisAllowUs38_2"
                                                        sprDOA_Sheet1.Cells(10, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "NetAggregateDepreciation"
                                                        sprDOA_Sheet1.Cells(11, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "ProportionateAggDepreciation"
                                                        sprDOA_Sheet1.Cells(12, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(13, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(14, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(15, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                End Select
                                            Next
                                        End If
                                    End If
                                Next

                            End If
                        ' Ships has one rate column: Rate20 goes to column 7, the highest column
                        ' this method writes. Adding another block means a new Case with its own
                        ' column number and another copy of the row table.
                        Case "Ships"
                            If childNode.HasChildNodes = True Then
                                For p As Integer = 0 To childNode.ChildNodes.Count - 1
                                    Dim childNodeRate As XmlNode = childNode.ChildNodes(p)
                                    Dim colRate As Integer = 0

                                    ' Only Rate20 is recognised. Any other rate name here writes
                                    ' into column 0.
                                    Select Case childNodeRate.Name.Replace(strVar, "")
                                        Case "Rate20"
                                            colRate = 7
                                    End Select

                                    ' Only the first child of the rate element is read, as in the
                                    ' blocks above.
                                    If childNodeRate.HasChildNodes = True Then
                                        If childNodeRate.ChildNodes(0).HasChildNodes = True Then
                                            For q As Integer = 0 To childNodeRate.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case childNodeRate.ChildNodes(0).ChildNodes(q).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "DepDisAllowUs38_2"
                                                        sprDOA_Sheet1.Cells(10, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "NetAggregateDepreciation"
                                                        sprDOA_Sheet1.Cells(11, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "ProportionateAggDepreciation"
                                                        sprDOA_Sheet1.Cells(12, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(13, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(14, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

                                                    Case "WDVLastDay"
                                                        ' For Ships, the closing value ends up in cell (15,
                                                        ' 7), the bottom-right cell this method can fill.
                                                        sprDOA_Sheet1.Cells(15, colRate).Text = childNodeRate.ChildNodes(0).ChildNodes(q).InnerText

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
