' Loads the plant and machinery depreciation schedule from an imported XML document into the
' sprDPM_Sheet1 grid. ImportScheduleDPM finds the schedule's root element, walks to its
' PlantMachinery child, and treats each rate element as a grid column. It then reads the first
' child of that rate element and writes each recognised field into a fixed row. Only cell text is
' set, and fields with no matching element keep whatever text the grid already held.
Imports System.Xml
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

#Region "ScheduleDPM"
    Private Sub ImportScheduleDPM(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any exception, such as a failed XPath or a missing cell, is skipped and execution
        ' resumes at the next statement, so a partly read schedule is still kept in the grid.
        On Error Resume Next

        Dim objXmlNode_Level1, objXmlNode_Level2 As XmlNode
        Dim i As Integer = 0
        Dim j As Integer = 0

        ' The "//" XPath matches the element at any depth, and only the first match is used; nsmgr
        ' must resolve any namespace prefix carried in strVar.
        objXmlNode_Level1 = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        i = 0
        ' A document without this schedule returns early and leaves the grid unchanged.
        If objXmlNode_Level1 Is Nothing Then Return

        Dim k As Integer = 0
        If objXmlNode_Level1.HasChildNodes Then
            For i = 0 To objXmlNode_Level1.ChildNodes.Count - 1
                objXmlNode_Level2 = objXmlNode_Level1.ChildNodes(i)
                If objXmlNode_Level2 IsNot Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not only a leading
                    ' prefix. With strVar "ns:", the element "ns:PlantMachinery" compares as
                    ' "PlantMachinery". Other children of the root fall through and are ignored.
                    Select Case objXmlNode_Level2.Name.Replace(strVar, "")
                        Case "PlantMachinery"
                            If objXmlNode_Level2.HasChildNodes Then
                                Dim l As Integer = 0
                                For j = 0 To objXmlNode_Level2.ChildNodes.Count - 1
                                    Dim objXmlNode_nextLevel2 As XmlNode = objXmlNode_Level2.ChildNodes(j)
                                    ' l is reset for each rate element, so an unrecognised element
                                    ' name leaves it at 0 and that element's fields are written
                                    ' into column 0.
                                    l = 0
                                    ' Each rate element name selects a grid column from 1 to 7 in
                                    ' increasing rate order. For example, "ns:Rate40" gives l = 3.
                                    Select Case objXmlNode_nextLevel2.Name.Replace(strVar, "")
                                        Case "Rate15"
                                            l = 1
                                        Case "Rate30"
                                            l = 2
                                        Case "Rate40"
                                            l = 3
                                        Case "Rate50"
                                            l = 4
                                        Case "Rate60"
                                            l = 5
                                        Case "Rate80"
                                            l = 6
                                        Case "Rate100"
                                            l = 7
                                    End Select
                                    If objXmlNode_nextLevel2.HasChildNodes Then

                                        ' Only the first child of the rate element is read. Its
                                        ' children carry the field values, and any later sibling
                                        ' elements are not visited.
                                        If objXmlNode_nextLevel2.ChildNodes(0).HasChildNodes Then
                                            For k = 0 To objXmlNode_nextLevel2.ChildNodes(0).ChildNodes.Count - 1
                                                ' Each field name fixes a row from 0 to 15, and
                                                ' names not listed here are skipped. Together with l
                                                ' this picks one cell. For example, WDVFirstDay
                                                ' under Rate30 sets Cells(0, 2).
                                                Select Case objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' InnerText is copied unchanged, so numeric
                                                        ' formatting or validation is left to the grid.
                                                        sprDPM_Sheet1.Cells(0, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDPM_Sheet1.Cells(1, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDPM_Sheet1.Cells(2, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(3, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDPM_Sheet1.Cells(4, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDPM_Sheet1.Cells(5, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(6, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDPM_Sheet1.Cells(7, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDPM_Sheet1.Cells(8, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDPM_Sheet1.Cells(9, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        sprDPM_Sheet1.Cells(10, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "AddlnDeprOnAssetLessThan180Days"
                                                        sprDPM_Sheet1.Cells(11, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDPM_Sheet1.Cells(12, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDPM_Sheet1.Cells(13, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "CapGainUs50"
                                                        sprDPM_Sheet1.Cells(14, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "WDVLastDay"
                                                        ' WDVLastDay goes in the final row, 15, so the sheet
                                                        ' must have at least 16 rows and 8 columns for every
                                                        ' field to land.
                                                        sprDPM_Sheet1.Cells(15, l).Text = objXmlNode_nextLevel2.ChildNodes(0).ChildNodes(k).InnerText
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
