' Copies the plant-and-machinery depreciation figures from the ScheduleDPM section of a loaded XML
' document into the sprDPM_Sheet1 grid. The routine finds the first ScheduleDPM element, walks its
' PlantMachinery child, and lets each RateNN element pick a grid column. Each named figure under
' that rate element's first child picks a grid row. Element names are compared only after every
' occurrence of strVar is removed from them. XmlDoc, nsmgr, strVar and the grid are shared form
' state and must be set up before this runs.
Imports Microsoft.VisualBasic.Conversion
Imports System.Xml
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

#Region "Schedule DPM"
    Private Sub ImportScheduleDPM()
        ' Any failing statement is skipped and execution continues with the next one. A malformed
        ' node or a bad cell write therefore leaves that cell as it was rather than stopping the
        ' import.
        On Error Resume Next
        ' The "//" path matches ScheduleDPM at any depth and takes the first match. If there is
        ' none, the routine exits without touching the grid.
        Dim objNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDPM", nsmgr)
        Dim i As Integer = 0
        If objNode Is Nothing Then
            Exit Sub
        End If

        Dim j As Integer = 0
        Dim k As Integer = 0

        If objNode.HasChildNodes Then
            Dim objNodeA As Xml.XmlNode
            For i = 0 To objNode.ChildNodes.Count - 1
                objNodeA = objNode.ChildNodes(i)
                If Not objNodeA Is Nothing Then
                    ' Only PlantMachinery is handled here; any other child section of ScheduleDPM
                    ' is passed over.
                    Select Case objNodeA.Name.Replace(strVar, "")
                        Case "PlantMachinery"
                            If objNodeA.HasChildNodes Then
                                For j = 0 To objNodeA.ChildNodes.Count - 1
                                    Dim objNodeB As Xml.XmlNode = objNodeA.ChildNodes.Item(j)
                                    ' Despite its name, irowcounter is the grid column, and it is
                                    ' reset for every rate element. For example, Rate40 gives
                                    ' column 3. A name outside the seven rates leaves it at 0, so
                                    ' that element's figures are written into column 0.
                                    Dim irowcounter As Integer = 0
                                    Select Case objNodeB.Name.Replace(strVar, "")
                                        Case "Rate15"
                                            irowcounter = 1
                                        Case "Rate30"
                                            irowcounter = 2
                                        Case "Rate40"
                                            irowcounter = 3
                                        Case "Rate50"
                                            irowcounter = 4
                                        Case "Rate60"
                                            irowcounter = 5
                                        Case "Rate80"
                                            irowcounter = 6
                                        Case "Rate100"
                                            irowcounter = 7
                                    End Select
                                    If objNodeB.HasChildNodes Then
                                        ' Only the first child of the rate element is read.
                                        ' Figures held in any later children of the same rate
                                        ' element are ignored.
                                        If objNodeB.ChildNodes.Item(0).HasChildNodes Then
                                            For k = 0 To objNodeB.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case objNodeB.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Val parses the leading numeric part of the text
                                                        ' and gives 0 when there is none. For example,
                                                        ' "1250.50" becomes 1250.5, "12abc" becomes 12 and
                                                        ' "abc" becomes 0. The number is then turned back
                                                        ' into text for the cell. Each figure name maps to a
                                                        ' fixed row, from WDVFirstDay at row 0 to WDVLastDay
                                                        ' at row 14.
                                                        sprDPM_Sheet1.Cells(0, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDPM_Sheet1.Cells(1, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDPM_Sheet1.Cells(2, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(3, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDPM_Sheet1.Cells(4, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDPM_Sheet1.Cells(5, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(6, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDPM_Sheet1.Cells(7, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDPM_Sheet1.Cells(8, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDPM_Sheet1.Cells(9, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDPM_Sheet1.Cells(10, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDPM_Sheet1.Cells(11, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDPM_Sheet1.Cells(12, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDPM_Sheet1.Cells(13, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
                                                    Case "WDVLastDay"
                                                        ' A figure name not listed here writes nothing. If a
                                                        ' name appears twice under the same rate, the later
                                                        ' value overwrites the earlier one in the same cell.
                                                        sprDPM_Sheet1.Cells(14, irowcounter).Text = Val(objNodeB.ChildNodes(0).ChildNodes(k).InnerText)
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
