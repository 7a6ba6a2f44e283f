' Copies a depreciation schedule from a loaded XML document into the form's sprDOA_Sheet1 grid.
' ImportScheduleDOA finds the schedule's root element and walks its asset-group children:
' Building, FurnitureFittings, IntangibleAssets and Ships. Inside each group, every rate element
' picks a grid column, and each field under that rate element's first child is written to one
' fixed row from 0 to 14. The grid is the only state it touches: cells named in the XML are
' overwritten and all other cells keep their values. Errors are suppressed for the whole routine,
' so a malformed document gives a partial import rather than an exception.
Imports System.Data.OleDb
Imports System.Math
Imports System.Xml
Imports System.Xml.Schema

Imports System.Security.Cryptography.X509Certificates

Imports System.Net.WebRequestMethods




Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "Declaration"

    ''' <summary>
    ''' Fills sprDOA_Sheet1 from the element that matches strVar &amp; RootNodeName, searched
    ''' anywhere in XmlDoc through nsmgr. strVar is the text removed from every element name before
    ''' matching, so "Building" matches whether or not the document prefixes its names. Removal uses
    ''' Replace, which strips the text wherever it appears in a name, not only at the start. Neither
    ''' XmlDoc nor nsmgr is reassigned, so passing them ByRef has no effect on the caller. The
    ''' caller must have loaded the document and registered any prefix that strVar uses in nsmgr.
    ''' </summary>
    Private Sub ImportScheduleDOA(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With errors resumed, any failure skips to the next statement and the loops carry on.
        ' Examples are an invalid XPath or an unexpected cell type, so a bad field leaves its cell
        ' unchanged while the later fields still import.
        On Error Resume Next
        Dim nodRoot As XmlNode
        Dim nodSel As XmlNode
        Dim nodVar As XmlNode
        Dim i As Integer
        Dim j As Integer, k As Integer
        Dim strName As String
        Dim rowIndex As Integer, colIndex As Integer

        ' The "//" prefix searches at any depth and SelectSingleNode takes only the first match. A
        ' second schedule element with the same name is ignored.
        nodRoot = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        colIndex = 0

        ' A missing root leaves the grid exactly as it was. Nothing is cleared before import, so a
        ' partial document merges into the values already shown.
        If nodRoot Is Nothing Then Exit Sub

        rowIndex = 0
        If nodRoot.HasChildNodes Then
            ' Children are read by index in document order. If the same group or field appears
            ' twice, the later one overwrites the cell written by the earlier one.
            For j = 0 To nodRoot.ChildNodes.Count - 1
                nodSel = nodRoot.ChildNodes(j)
                If Not nodSel Is Nothing Then
                    ' The outer Select only knows the four group names. Any other child of the
                    ' root, including text or comment nodes, falls through and is skipped.
                    Select Case nodSel.Name.Replace(strVar, "")
                        ' Building is the only group with three rate columns: Rate5 maps to column
                        ' 1, Rate10 to column 2 and Rate100 to column 3.
                        Case "Building"
                            If nodSel.HasChildNodes Then
                                For k = 0 To nodSel.ChildNodes.Count - 1
                                    nodVar = nodSel.ChildNodes(k)
                                    ' colIndex is reset for each rate element. A rate name that no
                                    ' Case recognises therefore writes its fields into column 0,
                                    ' not into the previous rate's column.
                                    colIndex = 0
                                    Select Case nodVar.Name.Replace(strVar, "")
                                        Case "Rate5"
                                            colIndex = 1
                                        Case "Rate10"
                                            colIndex = 2
                                        Case "Rate100"
                                            colIndex = 3
                                    End Select

                                    ' Only ChildNodes(0) of the rate element is read. Any further
                                    ' children are ignored, and the first child must be the one
                                    ' that holds the field elements.
                                    If nodVar.HasChildNodes Then
                                        If nodVar.ChildNodes(0).HasChildNodes Then
                                            ' Row numbers are fixed by field name, not by
                                            ' position, so fields may arrive in any order. As an
                                            ' example, with strVar "x:" and an element x:Rate10
                                            ' under x:Building, a child x:WDVFirstDay holding
                                            ' "125000" lands in Cells(0, 2) as 125000.
                                            For i = 0 To nodVar.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case nodVar.ChildNodes(0).ChildNodes(i).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Val reads only the leading numeric text: "1,500"
                                                        ' becomes 1, "12abc" becomes 12 and an empty or
                                                        ' non-numeric string becomes 0. No import cell is
                                                        ' ever left blank by bad text; it is set to zero or
                                                        ' to the leading digits.
                                                        sprDOA_Sheet1.Cells(0, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)

                                                    ' Row 7 in the Building columns is the only cell
                                                    ' handled through Text, with a check against the
                                                    ' value already there. When the imported number
                                                    ' differs from the current cell value, the cell's
                                                    ' formula is removed first so the typed figure is
                                                    ' not recalculated away.
                                                    Case "DepreciationAtFullRate"
                                                        If Val(sprDOA_Sheet1.Cells(7, colIndex).Value) <> Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText) Then
                                                            ' The formula is cleared before writing the text, so
                                                            ' the imported figure replaces the computed one for
                                                            ' this cell.
                                                            sprDOA_Sheet1.Cells(7, colIndex).Formula = ""
                                                            sprDOA_Sheet1.Cells(7, colIndex).Text = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                        Else
                                                            ' When the imported number equals the current value,
                                                            ' any formula in the cell is kept. The cell keeps
                                                            ' calculating from other rows while showing the same
                                                            ' figure.
                                                            sprDOA_Sheet1.Cells(7, colIndex).Text = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                        End If

                                                    ' Rows 8 to 14 take plain numeric values, the same
                                                    ' as rows 0 to 6. Only row 7 in this group has the
                                                    ' formula check.
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)

                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDOA_Sheet1.Cells(10, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(14, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If

                        ' FurnitureFittings has a single column, 4, for Rate10. Its field-to-row
                        ' mapping is the same 0 to 14 layout as Building, except that row 7 is
                        ' assigned directly.
                        Case "FurnitureFittings"
                            If nodSel.HasChildNodes Then
                                For k = 0 To nodSel.ChildNodes.Count - 1
                                    nodVar = nodSel.ChildNodes(k)
                                    ' Any element other than Rate10 in this group keeps colIndex 0
                                    ' and so writes into column 0. That can overwrite values
                                    ' imported for another group's unrecognised rate.
                                    colIndex = 0
                                    Select Case nodVar.Name.Replace(strVar, "")
                                        Case "Rate10"
                                            colIndex = 4
                                    End Select

                                    ' The same two-level check as in Building guards against a
                                    ' rate element with no children or an empty first child.
                                    ' Either case imports nothing for that rate.
                                    If nodVar.HasChildNodes Then
                                        If nodVar.ChildNodes(0).HasChildNodes Then
                                            For i = 0 To nodVar.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case nodVar.ChildNodes(0).ChildNodes(i).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    ' Here row 7 is written through Value with no
                                                    ' formula check. Any formula in column 4 row 7 is
                                                    ' replaced by the imported number whether or not it
                                                    ' differs.
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDOA_Sheet1.Cells(10, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(14, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If

                        ' IntangibleAssets uses column 5 for Rate25. Every other rate name in this
                        ' group falls back to column 0.
                        Case "IntangibleAssets"
                            If nodSel.HasChildNodes Then
                                For k = 0 To nodSel.ChildNodes.Count - 1
                                    nodVar = nodSel.ChildNodes(k)
                                    colIndex = 0
                                    ' Only an element named Rate25 after prefix removal selects
                                    ' column 5. A differently named rate still has its fields
                                    ' imported, but into column 0.
                                    Select Case nodVar.Name.Replace(strVar, "")
                                        Case "Rate25"
                                            colIndex = 5
                                    End Select

                                    If nodVar.HasChildNodes Then
                                        If nodVar.ChildNodes(0).HasChildNodes Then
                                            For i = 0 To nodVar.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case nodVar.ChildNodes(0).ChildNodes(i).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    ' As in FurnitureFittings, row 7 for this group is
                                                    ' assigned directly, so an existing formula in that
                                                    ' cell is replaced.
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDOA_Sheet1.Cells(10, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(14, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If

                        ' Ships uses column 6 for Rate20. Its field rows match the other groups,
                        ' but the last three fields are copied without Val.
                        Case "Ships"
                            If nodSel.HasChildNodes Then
                                For k = 0 To nodSel.ChildNodes.Count - 1
                                    nodVar = nodSel.ChildNodes(k)
                                    colIndex = 0
                                    ' An unmatched rate name under Ships also resets to column 0,
                                    ' following the same fallback as the other three groups.
                                    Select Case nodVar.Name.Replace(strVar, "")
                                        Case "Rate20"
                                            colIndex = 6
                                    End Select

                                    If nodVar.HasChildNodes Then
                                        If nodVar.ChildNodes(0).HasChildNodes Then
                                            For i = 0 To nodVar.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case nodVar.ChildNodes(0).ChildNodes(i).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    ' Rows 0 to 11 for Ships go through Val like the
                                                    ' other groups, so non-numeric text becomes 0 or its
                                                    ' leading number.
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDOA_Sheet1.Cells(10, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, colIndex).Value = Val(nodVar.ChildNodes(0).ChildNodes(i).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        ' For Ships, rows 12 to 14 receive the raw InnerText
                                                        ' string instead of a number from Val. Text such as
                                                        ' "1,500" reaches the cell unchanged, and an empty
                                                        ' element sets the cell to an empty string rather
                                                        ' than 0.
                                                        sprDOA_Sheet1.Cells(12, colIndex).Value = nodVar.ChildNodes(0).ChildNodes(i).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, colIndex).Value = nodVar.ChildNodes(0).ChildNodes(i).InnerText
                                                    Case "WDVLastDay"
                                                        ' The last field for Ships: WDVLastDay goes to row
                                                        ' 14 as text, like rows 12 and 13. Anything that
                                                        ' reads this cell must handle a string value.
                                                        sprDOA_Sheet1.Cells(14, colIndex).Value = nodVar.ChildNodes(0).ChildNodes(i).InnerText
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
