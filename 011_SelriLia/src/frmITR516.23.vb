' Reads the depreciation-schedule section of a loaded XML document into a grid on the form. The
' import walks four asset blocks and, within each, the rate elements that choose a grid column.
' The fields under each rate element choose a row, and each value is passed through Val before it
' lands in the cell. The form's xmlDoc, nsmgr and strVar must be set before the import runs:
' strVar is put in front of element names in the XPath query and removed from each node name
' before matching. Option Strict Off lets the Double returned by Val be assigned straight to a
' cell's Text property.
Option Strict Off
Option Explicit On

Imports System.Xml
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

#Region "Import Data"
    ''' <summary>
    ''' Fills sprDOA_Sheet1 with one column per asset/rate pair and one row per schedule field.
    ''' Building uses columns 1 to 3, FurnitureFittings column 4, IntangibleAssets column 5 and
    ''' Ships column 6. Rows 0 to 14 hold the same fields in the same order in every block. Cells
    ''' whose elements are absent keep whatever text they already held, because nothing is cleared
    ''' first.
    ''' </summary>
    Private Sub ImportScheduleDOA()
        ' Any runtime error moves execution on to the next statement, so a bad node or cell write
        ' skips only that one value. For example, if SelectSingleNode throws, tmpNode is never
        ' assigned and stays Nothing, and the method exits on the next test.
        On Error Resume Next
        Dim tmpNode As XmlNode
        Dim DOARow As Integer
        ' The "//" axis matches the first element with this name at any depth. The namespace
        ' manager lets a prefixed name in strVar resolve against the document's namespaces.
        tmpNode = xmlDoc.SelectSingleNode("//" & strVar & "ScheduleDOA", nsmgr)
        ' When the document has no schedule section, the grid is left untouched and no error is
        ' raised.
        If tmpNode Is Nothing Then Exit Sub
        DOARow = 0

        Dim node As XmlNode
        Dim nodeNo As Integer
        Dim headerNodeNo As Integer
        Dim subNodeNo As Integer
        ' Only the schedule element's direct children are examined. Children with names other than
        ' the four asset blocks fall through the Select Case and are ignored.
        If tmpNode.HasChildNodes Then
            For nodeNo = 0 To tmpNode.ChildNodes.Count - 1
                node = tmpNode.ChildNodes(nodeNo)
                If Not node Is Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not only a leading
                    ' one. Names must match the Case labels exactly after that removal, since the
                    ' comparison is case-sensitive.
                    Select Case node.Name.Replace(strVar, "")
                        Case "Building"
                            If node.HasChildNodes() Then
                                Dim node1 As XmlNode
                                For headerNodeNo = 0 To node.ChildNodes.Count - 1
                                    node1 = node.ChildNodes(headerNodeNo)
                                    ' The column is reset for each rate element, so a value from
                                    ' an earlier element cannot carry over. Any name not listed
                                    ' below leaves the column at 0.
                                    subNodeNo = 0
                                    ' Building is the only block with three rates. Rate5 maps to
                                    ' column 1, Rate10 to column 2 and Rate100 to column 3.
                                    Select Case node1.Name.Replace(strVar, "")
                                        Case "Rate5"
                                            subNodeNo = 1
                                        Case "Rate10"
                                            subNodeNo = 2
                                        Case "Rate100"
                                            subNodeNo = 3
                                    End Select

                                    ' Values sit one level further down. Only the first child of
                                    ' the rate element is read, and its children are the
                                    ' individual fields. Any later children of the rate element
                                    ' are skipped.
                                    If node1.HasChildNodes Then
                                        ' If the first child is a text or whitespace node, it has
                                        ' no children, so nothing is written for this rate.
                                        If node1.ChildNodes(0).HasChildNodes Then
                                            Dim i As Integer
                                            ' Field order in the XML does not matter, because each
                                            ' field is matched by name. If a field name repeats,
                                            ' the later element overwrites the earlier value in
                                            ' the same cell.
                                            For i = 0 To node1.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case node1.ChildNodes(0).ChildNodes(i).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Val parses leading numeric text and returns a
                                                        ' Double, which is then converted to text for the
                                                        ' cell. For example, "250000" under Building/Rate10
                                                        ' gives Cells(0, 2).Text = "250000". Empty or
                                                        ' non-numeric text gives "0", and "1,200" gives "1"
                                                        ' because Val stops at the comma.
                                                        sprDOA_Sheet1.Cells(0, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        ' Row 1 holds the additions of more than 180 days.
                                                        ' The row numbers here must stay aligned with the
                                                        ' matching rows in the other three blocks so that
                                                        ' each row means the same field in every column.
                                                        sprDOA_Sheet1.Cells(1, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        ' Row 4 holds the additions of less than 180 days,
                                                        ' kept apart from row 1. The two are read as
                                                        ' separate elements and are never summed here.
                                                        sprDOA_Sheet1.Cells(4, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        ' Rows 7 and 8 take the full-rate and half-rate
                                                        ' depreciation exactly as the XML states them.
                                                        ' Nothing in this method recomputes them from the
                                                        ' amounts in rows 3 and 6.
                                                        sprDOA_Sheet1.Cells(7, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDOA_Sheet1.Cells(10, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "TotalDepreciation"
                                                        ' Row 11 receives the stated total as-is. It is not
                                                        ' checked against rows 7 to 10.
                                                        sprDOA_Sheet1.Cells(11, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "WDVLastDay"
                                                        ' Row 14 is the last row this method writes. A grid
                                                        ' with fewer than 15 rows would fail on the higher
                                                        ' rows, and On Error Resume Next would silently skip
                                                        ' those writes.
                                                        sprDOA_Sheet1.Cells(14, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        ' FurnitureFittings accepts only Rate10, which goes to column 4. It reuses
                        ' the same field-to-row table as Building.
                        Case "FurnitureFittings"
                            If node.HasChildNodes() Then
                                Dim node1 As XmlNode
                                For headerNodeNo = 0 To node.ChildNodes.Count - 1
                                    node1 = node.ChildNodes(headerNodeNo)
                                    ' The column is reset per rate element here as well, so the
                                    ' Case Else below leaves the column at 0 for any other rate
                                    ' name.
                                    subNodeNo = 0
                                    Select Case node1.Name.Replace(strVar, "")
                                        Case "Rate10"
                                            subNodeNo = 4
                                        Case Else

                                    End Select

                                    ' The same two-level descent applies here: only the first
                                    ' child of the rate element supplies the fields.
                                    If node1.HasChildNodes Then
                                        If node1.ChildNodes(0).HasChildNodes Then
                                            Dim i As Integer
                                            For i = 0 To node1.ChildNodes(0).ChildNodes.Count - 1
                                                ' The field names and target rows repeat the
                                                ' Building table exactly. A row change made in one
                                                ' block has to be made in all four blocks.
                                                Select Case node1.ChildNodes(0).ChildNodes(i).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        ' Same row mapping as the other blocks. For example,
                                                        ' AdditionsLessThan180Days of "4500" under Rate10
                                                        ' sets Cells(4, 4).Text to "4500".
                                                        sprDOA_Sheet1.Cells(4, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDOA_Sheet1.Cells(10, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(14, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        ' IntangibleAssets accepts only Rate25, which goes to column 5.
                        Case "IntangibleAssets"
                            If node.HasChildNodes() Then
                                Dim node1 As XmlNode
                                For headerNodeNo = 0 To node.ChildNodes.Count - 1
                                    node1 = node.ChildNodes(headerNodeNo)
                                    ' The reset to 0 means an unrecognized rate name under this
                                    ' block writes into column 0 rather than column 5.
                                    subNodeNo = 0
                                    Select Case node1.Name.Replace(strVar, "")
                                        Case "Rate25"
                                            subNodeNo = 5
                                        Case Else

                                    End Select

                                    ' Missing or empty rate elements produce no writes, so the
                                    ' column keeps its earlier contents.
                                    If node1.HasChildNodes Then
                                        If node1.ChildNodes(0).HasChildNodes Then
                                            Dim i As Integer
                                            For i = 0 To node1.ChildNodes(0).ChildNodes.Count - 1
                                                ' Same name-to-row mapping as the blocks above, with
                                                ' rows 0 to 14 in the same order.
                                                Select Case node1.ChildNodes(0).ChildNodes(i).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDOA_Sheet1.Cells(10, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "TotalDepreciation"
                                                        ' For example, TotalDepreciation of "31250.75" under
                                                        ' Rate25 sets Cells(11, 5).Text to "31250.75". Val
                                                        ' keeps the decimal part, because only the period is
                                                        ' treated as a decimal separator.
                                                        sprDOA_Sheet1.Cells(11, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(14, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        ' Ships accepts only Rate20, which goes to column 6, the highest column
                        ' this method fills.
                        Case "Ships"
                            If node.HasChildNodes() Then
                                Dim node1 As XmlNode
                                For headerNodeNo = 0 To node.ChildNodes.Count - 1
                                    node1 = node.ChildNodes(headerNodeNo)
                                    ' The column is reset per rate element, as in the other
                                    ' blocks, so other rate names fall back to column 0.
                                    subNodeNo = 0
                                    Select Case node1.Name.Replace(strVar, "")
                                        Case "Rate20"
                                            subNodeNo = 6
                                        Case Else

                                    End Select

                                    ' Only the first child of Rate20 is read for the field values.
                                    If node1.HasChildNodes Then
                                        If node1.ChildNodes(0).HasChildNodes Then
                                            Dim i As Integer
                                            For i = 0 To node1.ChildNodes(0).ChildNodes.Count - 1
                                                ' This is the last copy of the shared field table.
                                                ' Val also strips blanks, so "12 500" under Rate20
                                                ' gives "12500" in the chosen row of column 6.
                                                Select Case node1.ChildNodes(0).ChildNodes(i).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDOA_Sheet1.Cells(10, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "WDVLastDay"
                                                        ' WDVLastDay under Ships fills Cells(14, 6), the
                                                        ' bottom-right cell of the area this import writes.
                                                        sprDOA_Sheet1.Cells(14, subNodeNo).Text = Val(node1.ChildNodes(0).ChildNodes(i).InnerText)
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
#End Region
End Class
