' Reads a previously filed return XML into the plant and machinery depreciation grid of this
' partial form class. ImportScheduleDPM finds the schedule node by a prefixed XPath and walks it
' in three levels: the PlantMachinery section, one element per depreciation rate, and the fields
' under that rate's first child. Each rate element picks a column and each field name picks a row
' of sprDPM_Sheet1. The caller supplies the XmlNamespaceManager that resolves the prefix in
' strVar, and other node names are compared with that prefix stripped.
Imports SelriLia.clsGeneral
Imports System.Xml
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' To import from already filed Xml
    ''' </summary>
    ''' <param name="XmlDoc"></param>
    ''' <param name="strVar"></param>
    ''' <param name="nsmgr"></param>
    ''' <remarks></remarks>
    Private Sub ImportScheduleDPM(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, a statement that throws is skipped and execution goes on, so a bad
        ' node does not stop the rest of the import.
        On Error Resume Next
        ' strVar is the prefix text placed in front of the node name, so a prefix "p:" and root
        ' "ScheduleDPM" give the query "//p:ScheduleDPM". This matches the first such element at
        ' any depth.
        Dim NodeList As XmlNode = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        Dim i As Integer = 0
        ' When the schedule is absent from the file, the grid is left exactly as it was.
        If NodeList Is Nothing Then Return
        Dim j As Integer = 0

        If NodeList.HasChildNodes Then
            Dim childNode As XmlNode
            For index As Integer = 0 To NodeList.ChildNodes.Count - 1
                childNode = NodeList.ChildNodes(index)
                If Not childNode Is Nothing Then
                    ' Stripping strVar from each name lets the cases use bare local names whatever
                    ' prefix the file carries. Only the PlantMachinery child is read, and any
                    ' sibling falls through with no effect.
                    Select Case (childNode.Name.Replace(strVar, ""))
                        Case "PlantMachinery"
                            If (childNode.HasChildNodes) Then
                                For m As Integer = 0 To childNode.ChildNodes.Count - 1
                                    Dim ChildNodeOrdDPM As XmlNode = childNode.ChildNodes(m)
                                    ' k is reset for each rate element, so one rate's column is
                                    ' never carried over to the next element.
                                    Dim k As Integer = 0
                                    ' The rate element selects the grid column: Rate15 gives 1 and
                                    ' each higher rate moves one column right, up to Rate100 at 7.
                                    ' Column 0 is not chosen by any case here, and a name outside
                                    ' the list keeps k at 0.
                                    Select Case (ChildNodeOrdDPM.Name.Replace(strVar, ""))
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
                                    ' Only the first child of the rate element is examined, and
                                    ' its own children hold the amounts.
                                    If (ChildNodeOrdDPM.HasChildNodes) Then
                                        If (ChildNodeOrdDPM.ChildNodes.Item(0).HasChildNodes) Then
                                            For g As Integer = 0 To ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes.Count - 1
                                                ' Each field name selects a fixed row, from
                                                ' WDVFirstDay in row 0 down to WDVLastDay in row 14.
                                                ' Field names not listed here are ignored.
                                                Select Case (ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).Name.Replace(strVar, ""))
                                                    Case "WDVFirstDay"
                                                        ' The raw InnerText is copied into the cell without
                                                        ' numeric parsing, so formatting from the file is
                                                        ' kept. If the same field appears twice, the later
                                                        ' value overwrites the earlier one.
                                                        sprDPM_Sheet1.Cells(0, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDPM_Sheet1.Cells(1, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDPM_Sheet1.Cells(2, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(3, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDPM_Sheet1.Cells(4, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDPM_Sheet1.Cells(5, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(6, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDPM_Sheet1.Cells(7, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDPM_Sheet1.Cells(8, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDPM_Sheet1.Cells(9, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        sprDPM_Sheet1.Cells(10, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDPM_Sheet1.Cells(11, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDPM_Sheet1.Cells(12, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "CapGainUs50"
                                                        sprDPM_Sheet1.Cells(13, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
                                                    Case "WDVLastDay"
                                                        ' Together, rows 0 through 14 and columns 1 through
                                                        ' 7 form the block this import can fill for the
                                                        ' seven rates.
                                                        sprDPM_Sheet1.Cells(14, k).Text = ChildNodeOrdDPM.ChildNodes.Item(0).ChildNodes(g).InnerText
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
