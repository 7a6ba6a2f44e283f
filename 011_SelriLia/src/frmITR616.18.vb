' Copies plant-and-machinery depreciation figures from an imported XML document into the grid
' sprDPM_Sheet1. ImportScheduleDPM finds the schedule's root element, goes into its PlantMachinery
' child, turns each rate element's name into a grid column (1 to 7), and turns each field name
' under that rate into a grid row (0 to 15). Element names are compared only after the strVar
' prefix has been removed, so the same matching works whatever prefix the caller passes in. Cells
' are written as text, with no conversion or checking of the values.
Imports System.Xml
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc and nsmgr must be the document and namespace manager that the caller already used to
    ''' load the return; nsmgr lets prefixed XPath names resolve. Cells with no matching element in
    ''' the XML keep whatever text they had before.
    ''' </summary>
    Private Sub ImportScheduleDPM(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With this in place, any runtime error moves on to the next statement. A bad node or a
        ' cell write that fails skips only that step, not the rest of the import.
        On Error Resume Next
        ' The XPath "//" searches the whole document for the first element named strVar followed
        ' by RootNodeName, wherever it is nested.
        Dim objSelectedNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim iSlab As Integer = 0
        ' If the schedule is not in the document, the grid is left unchanged.
        If objSelectedNode Is Nothing Then Exit Sub
        Dim TotalFieldCnt As Integer = 0
        Dim objChildNode As XmlNode
        If objSelectedNode.HasChildNodes = True Then
            For j = 0 To objSelectedNode.ChildNodes.Count - 1
                objChildNode = objSelectedNode.ChildNodes.Item(j)
                If objChildNode Is Nothing = False Then
                    ' Replace removes every occurrence of strVar from the name, not just a leading
                    ' one. Children other than PlantMachinery are ignored.
                    Select Case objChildNode.Name.Replace(strVar, "")
                        Case "PlantMachinery"
                            If objChildNode.HasChildNodes = True Then
                                For k = 0 To objChildNode.ChildNodes.Count - 1
                                    Dim objSubChildNode As XmlNode = objChildNode.ChildNodes.Item(k)
                                    ' col is reset for each rate element. A name not listed below
                                    ' leaves it at 0, so that element's values are written into
                                    ' column 0.
                                    Dim col As Integer = 0
                                    ' Each depreciation rate has its own column, from Rate15 in
                                    ' column 1 to Rate100 in column 7.
                                    Select Case objSubChildNode.Name.Replace(strVar, "")
                                        Case "Rate15"
                                            col = 1
                                        Case "Rate30"
                                            col = 2
                                        Case "Rate40"
                                            col = 3
                                        Case "Rate50"
                                            col = 4
                                        Case "Rate60"
                                            col = 5
                                        Case "Rate80"
                                            col = 6
                                        Case "Rate100"
                                            col = 7
                                    End Select
                                    If objSubChildNode.HasChildNodes = True Then
                                        ' Only the first child of the rate element is read, as a
                                        ' wrapper that holds the field elements. Any later
                                        ' siblings of that wrapper are not visited.
                                        If objSubChildNode.ChildNodes.Item(0).HasChildNodes = True Then
                                            For m = 0 To objSubChildNode.ChildNodes.Item(0).ChildNodes.Count - 1
                                                ' Each field name has a fixed row, so the order of
                                                ' elements in the XML does not matter. If a name
                                                ' appears twice, the later value overwrites the
                                                ' earlier one in the same cell.
                                                Select Case objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Example: an element strVar & "Rate40" whose
                                                        ' wrapper contains strVar & "WDVFirstDay" with text
                                                        ' 5000 puts "5000" in cell (0, 3). HalfRateDeprAmt
                                                        ' under the same rate would go to cell (6, 3).
                                                        sprDPM_Sheet1.Cells(0, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDPM_Sheet1.Cells(1, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDPM_Sheet1.Cells(2, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(3, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDPM_Sheet1.Cells(4, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDPM_Sheet1.Cells(5, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(6, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDPM_Sheet1.Cells(7, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDPM_Sheet1.Cells(8, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDPM_Sheet1.Cells(9, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDPM_Sheet1.Cells(10, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        sprDPM_Sheet1.Cells(11, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDPM_Sheet1.Cells(12, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDPM_Sheet1.Cells(13, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "CapGainUs50"
                                                        sprDPM_Sheet1.Cells(14, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
                                                    Case "WDVLastDay"
                                                        ' WDVLastDay fills row 15, the last row written.
                                                        ' Field names not listed here are skipped silently.
                                                        sprDPM_Sheet1.Cells(15, col).Text = objSubChildNode.ChildNodes.Item(0).ChildNodes.Item(m).InnerText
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
