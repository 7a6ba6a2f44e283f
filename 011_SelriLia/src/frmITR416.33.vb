' Copies plant-and-machinery depreciation figures from an XML return into the sprDPM grid on the
' form. The import routine finds a root element by a prefixed name and walks to its PlantMachinery
' section. Each rate element there picks a grid column, and each amount element beneath it picks a
' row. The grid's cell text is the only state written. The caller supplies the loaded document,
' the name prefix and a namespace manager that resolves that prefix in the XPath query.
Imports SelriLia.clsITR1_SpreadIDs
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports CrystalDecisions.Shared

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

#Region "Import CODE"
    ''' <summary>
    ''' strVar is both prepended to RootNodeName for the query and stripped from element names
    ''' before comparison. For example, strVar "ns:" with RootNodeName "ScheduleDPM" queries
    ''' "//ns:ScheduleDPM" and turns "ns:Rate30" into "Rate30".
    ''' </summary>
    Private Sub ImportScheduleDPM(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' Under On Error Resume Next a failing statement is skipped and execution continues, so no
        ' error reaches the caller. Cells written before a failure keep their new text, so a
        ' broken document can leave a partial import.
        On Error Resume Next
        Dim nodeCount As Integer
        Dim NodeName As String
        Dim ChildNodeName As String
        Dim node As Xml.XmlNode
        Dim j As Int32
        Dim k As Integer

        ' The leading "//" matches the first such element at any depth. If the query itself
        ' throws, node keeps its initial Nothing and the check below ends the import.
        node = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        nodeCount = 0
        ' When no root element is found, the grid is left exactly as it was.
        If node Is Nothing Then
            Exit Sub
        End If
        j = 0
        If node.HasChildNodes = True Then
            Dim childNode As Xml.XmlNode
            For count As Int32 = 0 To node.ChildNodes.Count - 1
                childNode = node.ChildNodes(count)

                If childNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one, before the bare name is compared with the literal tags.
                    NodeName = childNode.Name.Replace(strVar, "")
                    Select Case NodeName
                        ' Only the PlantMachinery section is read, and any other sibling sections
                        ' under the root are ignored.
                        Case "PlantMachinery"
                            If childNode.HasChildNodes = True Then
                                For count1 As Int32 = 0 To childNode.ChildNodes.Count - 1
                                    Dim NodeMrMs As Xml.XmlNode
                                    NodeMrMs = childNode.ChildNodes(count1)
                                    ChildNodeName = NodeMrMs.Name.Replace(strVar, "")
                                    ' k is reset for each rate element so a previous column never
                                    ' carries over. A tag not listed below leaves k at 0, so its
                                    ' amounts land in column 0. For example, "Rate15" maps to
                                    ' column 1 and "Rate100" to column 7.
                                    k = 0
                                    Select Case ChildNodeName
                                        Case "Rate15"
                                            k = 1
                                        Case "Rate30"
                                            k = 2
                                        Case "Rate40"
                                            k = 3
                                        Case "Rate50"
                                            k = 4
                                        Case "Rate60"
                                            k = 5
                                        Case "Rate80"
                                            k = 6
                                        Case "Rate100"
                                            k = 7
                                    End Select
                                    If NodeMrMs.HasChildNodes = True Then
                                        ' Only the first child of each rate element is examined.
                                        ' Its children carry the amounts, and any later children
                                        ' of the rate element are never read.
                                        If NodeMrMs.ChildNodes(0).HasChildNodes = True Then
                                            For count2 As Int32 = 0 To NodeMrMs.ChildNodes(0).ChildNodes.Count - 1
                                                ' Each amount tag has a fixed row, from 0 for
                                                ' WDVFirstDay to 14 for WDVLastDay, so document
                                                ' order does not matter. Unlisted tags are skipped,
                                                ' and a repeated tag overwrites its cell with the
                                                ' later value.
                                                Select Case NodeMrMs.ChildNodes(0).ChildNodes(count2).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' InnerText is copied into the cell as text with no
                                                        ' numeric parsing or validation, so whatever the
                                                        ' document holds is shown verbatim.
                                                        sprDPM_Sheet1.Cells(0, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDPM_Sheet1.Cells(1, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDPM_Sheet1.Cells(2, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(3, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDPM_Sheet1.Cells(4, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDPM_Sheet1.Cells(5, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(6, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDPM_Sheet1.Cells(7, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDPM_Sheet1.Cells(8, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDPM_Sheet1.Cells(9, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        sprDPM_Sheet1.Cells(10, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDPM_Sheet1.Cells(11, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDPM_Sheet1.Cells(12, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "CapGainUs50"
                                                        sprDPM_Sheet1.Cells(13, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                    Case "WDVLastDay"
                                                        sprDPM_Sheet1.Cells(14, k).Text = NodeMrMs.ChildNodes(0).ChildNodes(count2).InnerText
                                                End Select
                                            Next count2
                                        End If
                                    End If
                                Next count1

                            End If
                    End Select
                End If
            Next count
        End If
    End Sub

#End Region

End Class
