' Loads a plant-and-machinery depreciation schedule from an XML document into the sprDPM_Sheet1
' grid. The routine finds the schedule root with an XPath built from a prefix and a root name,
' then walks the root's PlantMachinery children. Each rate element selects a grid column, and each
' field element nested under it selects a fixed row; the field's text is copied into that cell.
' Because On Error Resume Next is in force, a failing statement is skipped and processing carries
' on, so the caller never sees an error.
Imports System.Xml
Imports System.Math
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports System.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "Partial Class"


    ''' <summary>
    ''' strVar is put in front of RootNodeName in the XPath and removed from every element name
    ''' before matching, so the Select Case tests compare unprefixed names; nsmgr must resolve
    ''' whatever prefix strVar carries.
    ''' </summary>
    Private Sub ImportScheduleDPM(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any statement that raises an error, such as a bad cell write, is skipped silently, which
        ' can leave the grid partly filled.
        On Error Resume Next
        Dim rowIndex As Integer
        Dim colIndex As Integer
        Dim root As XmlNode
        Dim xmlNode As XmlNode
        Dim ChildNode As XmlNode
        ' The leading "//" searches the whole document, and only the first match is used; with
        ' strVar "p:" and RootNodeName "Root" the query is "//p:Root".
        root = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim introw As Integer = 0
        ' When no root is found, the grid is left exactly as it was.
        If root Is Nothing Then Exit Sub
        colIndex = 0
        Dim nodename As String
        If root.HasChildNodes Then
            For i As Integer = 0 To root.ChildNodes.Count - 1
                xmlNode = root.ChildNodes.Item(i)
                If Not xmlNode Is Nothing Then
                    ' Only children named PlantMachinery are read; every other child of the root
                    ' is ignored.
                    Select Case xmlNode.Name.Replace(strVar, "")
                        Case "PlantMachinery"
                            If xmlNode.HasChildNodes Then
                                For j As Integer = 0 To xmlNode.ChildNodes.Count - 1
                                    ChildNode = xmlNode.ChildNodes.Item(j)
                                    ' intcol1 is reset for each child, so an element that is not
                                    ' one of the listed rates keeps column 0 and its fields are
                                    ' written there.
                                    Dim intcol1 As Integer = 0
                                    Select Case ChildNode.Name.Replace(strVar, "")
                                        ' The rates map to columns 1 to 7 in ascending order; for
                                        ' example, Rate40 goes to column 3 and Rate100 to column
                                        ' 7.
                                        Case "Rate15"
                                            intcol1 = 1
                                        Case "Rate30"
                                            intcol1 = 2
                                        Case "Rate40"
                                            intcol1 = 3
                                        Case "Rate50"
                                            intcol1 = 4
                                        Case "Rate60"
                                            intcol1 = 5
                                        Case "Rate80"
                                            intcol1 = 6
                                        Case "Rate100"
                                            intcol1 = 7
                                    End Select
                                    If ChildNode.HasChildNodes Then
                                        ' Only the first child of each rate element is examined,
                                        ' and its own children carry the field values; any later
                                        ' children of the rate element are passed over.
                                        If ChildNode.ChildNodes(0).HasChildNodes Then
                                            For k As Integer = 0 To ChildNode.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case ChildNode.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")
                                                    ' Each field name maps to a fixed row from 0 to 14
                                                    ' in the order of these cases. For example,
                                                    ' HalfRateDeprAmt under Rate50 writes Cells(6, 4).
                                                    ' Names not listed are ignored, and InnerText is
                                                    ' copied as text without any numeric check.
                                                    Case "WDVFirstDay"
                                                        sprDPM_Sheet1.Cells(0, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDPM_Sheet1.Cells(1, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDPM_Sheet1.Cells(2, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(3, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDPM_Sheet1.Cells(4, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDPM_Sheet1.Cells(5, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDPM_Sheet1.Cells(6, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDPM_Sheet1.Cells(7, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDPM_Sheet1.Cells(8, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDPM_Sheet1.Cells(9, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDPM_Sheet1.Cells(10, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDPM_Sheet1.Cells(11, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDPM_Sheet1.Cells(12, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "CapGainUs50"
                                                        sprDPM_Sheet1.Cells(13, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
                                                    Case "WDVLastDay"
                                                        ' WDVLastDay fills row 14, the last row written. If
                                                        ' a field name appears twice under the same rate,
                                                        ' the later element overwrites the earlier value in
                                                        ' the cell.
                                                        sprDPM_Sheet1.Cells(14, intcol1).Text = ChildNode.ChildNodes(0).ChildNodes(k).InnerText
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
