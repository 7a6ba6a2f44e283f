' Fills the plant-and-machinery depreciation grid on this form from an XML return document.
' ImportScheduleDPM finds the schedule element with an XPath built from a prefix and a root name,
' and walks down to its PlantMachinery children. The name of each rate element there picks a grid
' column. Each recognised field inside that rate element's first child is written as text into a
' fixed row of that column on sprDPM_Sheet1. The caller supplies the document and a namespace
' manager that must resolve any prefix the XPath uses.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports NorraVio.My.Resources
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc and nsmgr are passed ByRef but only read. strVar is removed from every element name
    ''' before matching, wherever it appears in the name, so the Case labels compare against bare
    ''' names. For example, with strVar "p:" the element "p:Rate30" matches "Rate30".
    ''' </summary>
    Private Sub ImportScheduleDPM(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any failing statement, including the node lookup or a cell write, is skipped and
        ' execution goes on with the next one. A bad value therefore leaves its cell unchanged
        ' instead of stopping the rest of the import.
        On Error Resume Next

        Dim childnode, ChildRootNode As Xml.XmlNode
        ' The leading // searches the whole document, so the first matching element at any depth
        ' is used. If the lookup itself raises an error, chnode stays Nothing and the check below
        ' exits.
        Dim chnode As Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim RowCnt As Integer
        Dim j As Integer

        RowCnt = 0
        ' A missing schedule element leaves the grid as it was.
        If chnode Is Nothing Then Exit Sub
        j = 0
        If chnode.HasChildNodes = True Then
            For i As Integer = 0 To chnode.ChildNodes.Count - 1
                childnode = chnode.ChildNodes(i)
                If Not childnode Is Nothing Then
                    ' Only PlantMachinery children are read; other sibling elements are ignored.
                    Select Case childnode.Name.Replace(strVar, "")
                        Case "PlantMachinery"
                            If childnode.HasChildNodes = True Then
                                For J1 As Integer = 0 To childnode.ChildNodes.Count - 1
                                    ChildRootNode = childnode.ChildNodes(J1)
                                    ' Column 0 is the default, so a rate element with any other
                                    ' name writes into column 0. Rate15, Rate30 and Rate40 select
                                    ' columns 1, 2 and 3.
                                    Dim z As Integer = 0
                                    Select Case ChildRootNode.Name.Replace(strVar, "")
                                        Case "Rate15"
                                            z = 1
                                        Case "Rate30"
                                            z = 2
                                        Case "Rate40"
                                            z = 3
                                    End Select

                                    If ChildRootNode.HasChildNodes = True Then
                                        ' Only the first child of the rate element is read, and
                                        ' the field elements are expected one level beneath it.
                                        ' Any further children of the rate element are ignored.
                                        If ChildRootNode.ChildNodes(0).HasChildNodes = True Then
                                            For J2 As Integer = 0 To ChildRootNode.ChildNodes(0).ChildNodes.Count - 1

                                                ' Each field name maps to a fixed row, and row 1 is
                                                ' never written here. For example,
                                                ' RealizationTotalPeriod under Rate40 lands in
                                                ' Cells(3, 3). A field repeated in the XML
                                                ' overwrites the earlier value, so the last one
                                                ' wins.
                                                Select Case ChildRootNode.ChildNodes(0).ChildNodes(J2).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' InnerText is copied as-is, with no numeric parsing
                                                        ' or formatting.
                                                        Me.sprDPM_Sheet1.Cells(0, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        Me.sprDPM_Sheet1.Cells(2, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        Me.sprDPM_Sheet1.Cells(3, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "FullRateDeprAmt"
                                                        Me.sprDPM_Sheet1.Cells(4, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        Me.sprDPM_Sheet1.Cells(5, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        Me.sprDPM_Sheet1.Cells(6, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        Me.sprDPM_Sheet1.Cells(7, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        Me.sprDPM_Sheet1.Cells(8, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        Me.sprDPM_Sheet1.Cells(9, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        Me.sprDPM_Sheet1.Cells(10, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        Me.sprDPM_Sheet1.Cells(11, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "AddlnDeprOnAssetLessThan180Days"
                                                        Me.sprDPM_Sheet1.Cells(12, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "TotalDepreciation"
                                                        Me.sprDPM_Sheet1.Cells(13, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "DepDisAllowUs38_2"
                                                        Me.sprDPM_Sheet1.Cells(14, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "NetAggregateDepreciation"
                                                        Me.sprDPM_Sheet1.Cells(15, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "ProportionateAggDepreciation"
                                                        Me.sprDPM_Sheet1.Cells(16, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        Me.sprDPM_Sheet1.Cells(17, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "CapGainUs50"
                                                        Me.sprDPM_Sheet1.Cells(18, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
                                                    Case "WDVLastDay"
                                                        ' The closing written-down value goes to row 19, the
                                                        ' last row this method fills.
                                                        Me.sprDPM_Sheet1.Cells(19, z).Text = ChildRootNode.ChildNodes(0).ChildNodes(J2).InnerText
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
