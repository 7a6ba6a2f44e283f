' Fills a grid on this form from one schedule section of an already loaded XML document: it finds
' the section element, walks its asset-category children, and copies element text into cells of
' sprDOA_Sheet1 by fixed row and column positions. Each recognised category, and for most
' categories each rate element inside it, picks a column; each recognised field name picks a row
' (0 to 15). Values go in as raw text, with no parsing or totals. The caller must pass the same
' prefix that the document's element names carry, and a namespace manager that can resolve that
' prefix in the XPath query.
Imports System.Xml

Partial Public Class frmITR6
    Inherits Form

    ''' <summary>
    ''' Reads the section element named strVar &amp; RootNodeName and writes its values into
    ''' sprDOA_Sheet1. Column layout: 1 for Land, 2, 3 and 4 for Building Rate5, Rate10 and Rate40,
    ''' 5 for FurnitureFittings Rate10, 6 for IntangibleAssets Rate25, 7 for Ships Rate20. Row
    ''' layout is the same for every asset column. Cells with no matching element keep whatever they
    ''' held before, because nothing here clears the sheet first.
    ''' </summary>
    Private Sub ImportScheduleDOA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, a runtime error in any statement (for example indexing ChildNodes(0)
        ' on a node with no children) skips only that statement and the import goes on. A
        ' malformed section can therefore leave the sheet partly filled, with no error raised to
        ' the caller.
        On Error Resume Next

        Dim nodelist As XmlNode
        Dim nodelist1 As XmlNode
        Dim nodelist2 As XmlNode
        Dim j As Integer
        Dim m1 As Integer
        Dim m2 As Integer
        Dim strIndex As Integer

        ' The XPath is built by joining the prefix and the section name, so with a prefix "p:" and
        ' name "S" the query is "//p:S"; nsmgr must map that prefix or nothing is found. Only the
        ' first match anywhere in the document is used.
        nodelist = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        j = 0
        ' A missing section leaves the sheet as it is.
        If nodelist Is Nothing Then Exit Sub
        strIndex = 0
        If nodelist.HasChildNodes = True Then
            ' Each direct child of the section is one asset category; children are taken in
            ' document order.
            For m As Integer = 0 To nodelist.ChildNodes.Count - 1
                nodelist1 = nodelist.ChildNodes(m)
                If nodelist1 IsNot Nothing Then
                    ' Element names are compared after every occurrence of strVar is removed, so
                    ' "p:Building" with prefix "p:" becomes "Building". Names with no matching
                    ' Case, such as comments or unknown categories, are ignored.
                    Select Case nodelist1.Name.Replace(strVar, "")
                        Case "Land"
                            ' Land has no rate level: its values sit in the children of its first
                            ' child, and only two of them are read, both into column 1.
                            If nodelist1.HasChildNodes = True Then
                                ' Only the first child of Land is examined; any further children
                                ' are not read.
                                nodelist2 = nodelist1.ChildNodes(0)
                                If nodelist2.HasChildNodes = True Then
                                    For n As Integer = 0 To nodelist2.ChildNodes(0).ChildNodes.Count - 1
                                        Select Case nodelist2.ChildNodes(n).Name.Replace(strVar, "")
                                            Case "WDVFirstDay"
                                                ' Opening written-down value goes to row 0, the same
                                                ' row every other category uses for it.
                                                sprDOA_Sheet1.Cells(0, 1).Text = nodelist2.ChildNodes(n).InnerText
                                            Case "WDVLastDay"
                                                ' Closing written-down value goes to row 15, the
                                                ' last row of the grid, which all categories share.
                                                sprDOA_Sheet1.Cells(15, 1).Text = nodelist2.ChildNodes(n).InnerText
                                        End Select
                                    Next
                                End If
                            End If
                        ' Building holds one element per rate; each maps to its own column, and
                        ' its fields go to rows 0 to 15 of that column.
                        Case "Building"
                            If nodelist1.HasChildNodes = True Then
                                ' m1 walks every rate element under Building, so several rates
                                ' fill several columns in one pass.
                                For m1 = 0 To nodelist1.ChildNodes.Count - 1
                                    nodelist2 = nodelist1.ChildNodes(m1)
                                    ' Reset for every rate element so that a column chosen for one
                                    ' rate is not reused by the next. A rate name with no Case
                                    ' keeps 0 here, and its fields are then written into column 0
                                    ' of the sheet.
                                    strIndex = 0
                                    ' Worked example: an element named "Rate10" gives column 3, so
                                    ' its "TotalDepreciation" value lands in Cells(9, 3).
                                    Select Case nodelist2.Name.Replace(strVar, "")
                                        Case "Rate5"
                                            strIndex = 2
                                        Case "Rate10"
                                            strIndex = 3
                                        Case "Rate40"
                                            strIndex = 4
                                    End Select
                                    ' Both checks must pass before the field loop runs; a rate
                                    ' element with no children, or whose first child has none,
                                    ' adds nothing.
                                    If nodelist2.HasChildNodes = True Then
                                        If nodelist2.ChildNodes(0).HasChildNodes = True Then
                                            ' The fields are the children of the rate element's
                                            ' first child; only that first child is read, and
                                            ' later siblings are skipped.
                                            For m2 = 0 To nodelist2.ChildNodes(0).ChildNodes.Count - 1
                                                ' Each field name maps to a fixed row. If the same
                                                ' field appears twice, the later one overwrites the
                                                ' earlier cell.
                                                Select Case nodelist2.ChildNodes(0).ChildNodes(m2).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' InnerText joins all text below the field element,
                                                        ' so a field holding nested elements writes their
                                                        ' combined text into one cell.
                                                        sprDOA_Sheet1.Cells(0, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        ' Rows 1 to 3 hold the additions, realisation and
                                                        ' full-rate amount values that come before the
                                                        ' full-rate depreciation.
                                                        sprDOA_Sheet1.Cells(1, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        ' Rows 4 to 6 repeat that pattern for the items tied
                                                        ' to the half-rate depreciation.
                                                        sprDOA_Sheet1.Cells(4, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        ' Rows 7 to 9 hold the full-rate, half-rate and
                                                        ' total depreciation as given in the XML; row 9 is
                                                        ' copied, not computed from rows 7 and 8.
                                                        sprDOA_Sheet1.Cells(7, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "DepDisAllowUs38_2"
                                                        ' Rows 10 to 14 hold the disallowed, net,
                                                        ' proportionate, transfer-expenditure and capital
                                                        ' gain values, in that fixed order.
                                                        sprDOA_Sheet1.Cells(10, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "NetAggregateDepreciation"
                                                        sprDOA_Sheet1.Cells(11, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "ProportionateAggDepreciation"
                                                        sprDOA_Sheet1.Cells(12, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(13, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(14, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "WDVLastDay"
                                                        ' Row 15 closes the column with the written-down
                                                        ' value at the end of the period.
                                                        sprDOA_Sheet1.Cells(15, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        ' Same walk as Building, but only one rate is recognised, so only one
                        ' column is filled for this category.
                        Case "FurnitureFittings"
                            If nodelist1.HasChildNodes = True Then
                                For m1 = 0 To nodelist1.ChildNodes.Count - 1
                                    nodelist2 = nodelist1.ChildNodes(m1)
                                    ' Any rate other than Rate10 leaves column 0, so its values go
                                    ' into column 0 instead of column 5.
                                    strIndex = 0
                                    Select Case nodelist2.Name.Replace(strVar, "")
                                        Case "Rate10"
                                            ' Column 5 sits right after Building's three columns,
                                            ' so FurnitureFittings never overwrites them.
                                            strIndex = 5
                                    End Select
                                    ' The field-to-row mapping below matches Building's, so a
                                    ' given field lands on the same row in every column.
                                    If nodelist2.HasChildNodes = True Then
                                        If nodelist2.ChildNodes(0).HasChildNodes = True Then
                                            For m2 = 0 To nodelist2.ChildNodes(0).ChildNodes.Count - 1
                                                ' Unknown field names fall through the Select Case
                                                ' and leave their row untouched.
                                                Select Case nodelist2.ChildNodes(0).ChildNodes(m2).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Written into the FurnitureFittings column, beside
                                                        ' Building's closing values, which share row 0 and
                                                        ' row 15.
                                                        sprDOA_Sheet1.Cells(0, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "DepDisAllowUs38_2"
                                                        sprDOA_Sheet1.Cells(10, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "NetAggregateDepreciation"
                                                        sprDOA_Sheet1.Cells(11, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "ProportionateAggDepreciation"
                                                        sprDOA_Sheet1.Cells(12, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(13, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(14, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(15, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        ' Same pattern again, with Rate25 as the only recognised rate.
                        Case "IntangibleAssets"
                            If nodelist1.HasChildNodes = True Then
                                For m1 = 0 To nodelist1.ChildNodes.Count - 1
                                    nodelist2 = nodelist1.ChildNodes(m1)
                                    ' Cleared per rate element so that an unrecognised rate cannot
                                    ' reuse column 6 from the element before it.
                                    strIndex = 0
                                    Select Case nodelist2.Name.Replace(strVar, "")
                                        Case "Rate25"
                                            ' Column 6 follows FurnitureFittings' column 5; the
                                            ' columns are fixed positions, not computed from the
                                            ' element order.
                                            strIndex = 6
                                    End Select
                                    ' No children under the rate element means nothing is written
                                    ' for it.
                                    If nodelist2.HasChildNodes = True Then
                                        If nodelist2.ChildNodes(0).HasChildNodes = True Then
                                            For m2 = 0 To nodelist2.ChildNodes(0).ChildNodes.Count - 1
                                                ' Name comparison again removes the prefix, so the
                                                ' XML must use the same prefix throughout the
                                                ' section.
                                                Select Case nodelist2.ChildNodes(0).ChildNodes(m2).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Each assignment replaces the cell text completely;
                                                        ' values are not added to existing contents.
                                                        sprDOA_Sheet1.Cells(0, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(9, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "DepDisAllowUs38_2"
                                                        sprDOA_Sheet1.Cells(10, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "NetAggregateDepreciation"
                                                        sprDOA_Sheet1.Cells(11, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "ProportionateAggDepreciation"
                                                        sprDOA_Sheet1.Cells(12, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(13, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(14, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "WDVLastDay"
                                                        ' The closing value for IntangibleAssets goes to
                                                        ' Cells(15, 6).
                                                        sprDOA_Sheet1.Cells(15, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        ' Last category handled; it uses the same three-level layout as Building
                        ' and maps Rate20 to column 7.
                        Case "Ships"
                            If nodelist1.HasChildNodes = True Then
                                For m1 = 0 To nodelist1.ChildNodes.Count - 1
                                    nodelist2 = nodelist1.ChildNodes(m1)
                                    ' An unrecognised rate under Ships leaves column 0, the same
                                    ' fallback as the other categories.
                                    strIndex = 0
                                    Select Case nodelist2.Name.Replace(strVar, "")
                                        Case "Rate20"
                                            ' Column 7 is the highest column this method writes.
                                            strIndex = 7
                                    End Select
                                    ' The same two checks guard against rate elements with no
                                    ' field container.
                                    If nodelist2.HasChildNodes = True Then
                                        If nodelist2.ChildNodes(0).HasChildNodes = True Then
                                            ' The loop bound is read afresh for each rate element,
                                            ' so field containers of different sizes are all
                                            ' walked fully.
                                            For m2 = 0 To nodelist2.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case nodelist2.ChildNodes(0).ChildNodes(m2).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' From here down the rows match every other asset
                                                        ' column, which keeps each row aligned across the
                                                        ' whole grid.
                                                        sprDOA_Sheet1.Cells(0, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "TotalDepreciation"
                                                        ' Copied as text like every other value; no check is
                                                        ' made that it equals the sum of rows 7 and 8.
                                                        sprDOA_Sheet1.Cells(9, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "DepDisAllowUs38_2"
                                                        sprDOA_Sheet1.Cells(10, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "NetAggregateDepreciation"
                                                        sprDOA_Sheet1.Cells(11, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "ProportionateAggDepreciation"
                                                        sprDOA_Sheet1.Cells(12, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(13, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(14, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
                                                    Case "WDVLastDay"
                                                        ' Ends the Ships column. If the section has several
                                                        ' Ships elements, each is walked in turn and later
                                                        ' values overwrite earlier ones in column 7.
                                                        sprDOA_Sheet1.Cells(15, strIndex).Text = nodelist2.ChildNodes(0).ChildNodes(m2).InnerText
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
