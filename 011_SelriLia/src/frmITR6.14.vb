' Copies depreciation summary figures from an imported XML return into two spreadsheet grids on
' this form, one method per schedule. Each method finds its schedule element anywhere in the
' document through XPath and walks two levels down to the summary block. It then writes each
' recognised figure into a fixed row of column 2 of its own sheet. The caller supplies the
' namespace prefix and a namespace manager that can resolve it. Both methods run under On Error
' Resume Next, so a malformed or short branch leaves the affected cells as they were and the
' import continues.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprDCG_Sheet1 from the SummaryFromDeprSchCG block. Only direct children of the
    ''' schedule node named SummaryFromDeprSchCG are searched, and only their direct children are
    ''' mapped. Any other element is ignored.
    ''' </summary>
    Private Sub ImportScheduleDCG(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        On Error Resume Next
        Dim myNode1, myNode2, myNode3 As Xml.XmlNode
        Dim i, j, intCol As Integer

        ' Every figure lands in column 2. Only the row changes with the element.
        intCol = 2
        ' Only the first element with this name anywhere in the document is used. If there is
        ' none, the sheet is left untouched.
        myNode1 = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If myNode1 Is Nothing Then Exit Sub
        If myNode1.HasChildNodes = True Then
            For i = 0 To myNode1.ChildNodes.Count - 1
                myNode2 = myNode1.ChildNodes(i)
                If Not myNode2 Is Nothing Then

                    ' Node names carry the namespace prefix, so strVar is stripped before
                    ' matching. For example, with strVar "ns:", the name "ns:SummaryFromDeprSchCG"
                    ' becomes "SummaryFromDeprSchCG". Replace removes every occurrence of strVar,
                    ' not only a leading one.
                    Select Case myNode2.Name.Replace(strVar, "")

                        Case "SummaryFromDeprSchCG"
                            If myNode2.HasChildNodes = True Then
                                For j = 0 To myNode2.ChildNodes.Count - 1
                                    myNode3 = myNode2.ChildNodes(j)
                                    If Not myNode3 Is Nothing Then

                                        Select Case myNode3.Name.Replace(strVar, "")
                                            Case "PlantMachinerySummaryCG"

                                                ' The eight plant and machinery figures are taken by
                                                ' child position, not by element name, so they must
                                                ' arrive in schema order. If a child is missing,
                                                ' indexing past the end raises an error, and Resume
                                                ' Next skips that row's assignment.
                                                sprDCG_Sheet1.Cells(1, intCol).Value = Val(myNode3.ChildNodes(0).InnerText)
                                                sprDCG_Sheet1.Cells(2, intCol).Value = Val(myNode3.ChildNodes(1).InnerText)
                                                sprDCG_Sheet1.Cells(3, intCol).Value = Val(myNode3.ChildNodes(2).InnerText)
                                                sprDCG_Sheet1.Cells(4, intCol).Value = Val(myNode3.ChildNodes(3).InnerText)
                                                sprDCG_Sheet1.Cells(5, intCol).Value = Val(myNode3.ChildNodes(4).InnerText)
                                                sprDCG_Sheet1.Cells(6, intCol).Value = Val(myNode3.ChildNodes(5).InnerText)
                                                sprDCG_Sheet1.Cells(7, intCol).Value = Val(myNode3.ChildNodes(6).InnerText)
                                                sprDCG_Sheet1.Cells(8, intCol).Value = Val(myNode3.ChildNodes(7).InnerText)

                                            Case "BuildingSummaryCG"
                                                ' Building figures start at row 10, so row 9 is
                                                ' never written by this import.
                                                sprDCG_Sheet1.Cells(10, intCol).Value = Val(myNode3.ChildNodes(0).InnerText)
                                                sprDCG_Sheet1.Cells(11, intCol).Value = Val(myNode3.ChildNodes(1).InnerText)
                                                sprDCG_Sheet1.Cells(12, intCol).Value = Val(myNode3.ChildNodes(2).InnerText)
                                                sprDCG_Sheet1.Cells(13, intCol).Value = Val(myNode3.ChildNodes(3).InnerText)

                                            Case "FurnitureSummary"
                                                ' Leaf elements are read from their own text. Val
                                                ' keeps the leading numeric part: "2500.75" gives
                                                ' 2500.75, "12abc" gives 12, and blank text gives 0.
                                                sprDCG_Sheet1.Cells(14, intCol).Value = Val(myNode3.InnerText)

                                            Case "IntangibleAssetSummary"
                                                sprDCG_Sheet1.Cells(15, intCol).Value = Val(myNode3.InnerText)

                                            Case "ShipsSummary"
                                                sprDCG_Sheet1.Cells(16, intCol).Value = Val(myNode3.InnerText)

                                            ' If several summary blocks repeat an element, the
                                            ' later one overwrites the earlier value in this row.
                                            Case "TotalDepreciation"
                                                sprDCG_Sheet1.Cells(17, intCol).Value = Val(myNode3.InnerText)

                                        End Select

                                    End If
                                Next j
                            End If

                    End Select

                End If
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Works the same way as ImportScheduleDCG, but reads SummaryFromDeprSch and writes to
    ''' sprDEP_Sheet1. Its first two inner element names lack the CG suffix, so a DCG file never
    ''' fills this sheet through those cases.
    ''' </summary>
    Private Sub ImportScheduleDEP(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        On Error Resume Next
        Dim myNode1, myNode2, myNode3 As Xml.XmlNode
        Dim i, j, intCol As Integer

        intCol = 2
        myNode1 = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If myNode1 Is Nothing Then Exit Sub
        If myNode1.HasChildNodes = True Then
            For i = 0 To myNode1.ChildNodes.Count - 1
                myNode2 = myNode1.ChildNodes(i)
                If Not myNode2 Is Nothing Then

                    Select Case myNode2.Name.Replace(strVar, "")

                        Case "SummaryFromDeprSch"
                            If myNode2.HasChildNodes = True Then
                                For j = 0 To myNode2.ChildNodes.Count - 1
                                    myNode3 = myNode2.ChildNodes(j)
                                    If Not myNode3 Is Nothing Then

                                        Select Case myNode3.Name.Replace(strVar, "")
                                            ' Rows 1 to 8 take the first eight children in order,
                                            ' the same layout as the DCG sheet.
                                            Case "PlantMachinerySummary"
                                                sprDEP_Sheet1.Cells(1, intCol).Value = Val(myNode3.ChildNodes(0).InnerText)
                                                sprDEP_Sheet1.Cells(2, intCol).Value = Val(myNode3.ChildNodes(1).InnerText)
                                                sprDEP_Sheet1.Cells(3, intCol).Value = Val(myNode3.ChildNodes(2).InnerText)
                                                sprDEP_Sheet1.Cells(4, intCol).Value = Val(myNode3.ChildNodes(3).InnerText)
                                                sprDEP_Sheet1.Cells(5, intCol).Value = Val(myNode3.ChildNodes(4).InnerText)
                                                sprDEP_Sheet1.Cells(6, intCol).Value = Val(myNode3.ChildNodes(5).InnerText)
                                                sprDEP_Sheet1.Cells(7, intCol).Value = Val(myNode3.ChildNodes(6).InnerText)
                                                sprDEP_Sheet1.Cells(8, intCol).Value = Val(myNode3.ChildNodes(7).InnerText)

                                            Case "BuildingSummary"
                                                sprDEP_Sheet1.Cells(10, intCol).Value = Val(myNode3.ChildNodes(0).InnerText)
                                                sprDEP_Sheet1.Cells(11, intCol).Value = Val(myNode3.ChildNodes(1).InnerText)
                                                sprDEP_Sheet1.Cells(12, intCol).Value = Val(myNode3.ChildNodes(2).InnerText)
                                                sprDEP_Sheet1.Cells(13, intCol).Value = Val(myNode3.ChildNodes(3).InnerText)

                                            ' The furniture, intangible, ships and total rows
                                            ' share their element names with the DCG method. Only
                                            ' the enclosing SummaryFromDeprSch match keeps the two
                                            ' schedules apart.
                                            Case "FurnitureSummary"
                                                sprDEP_Sheet1.Cells(14, intCol).Value = Val(myNode3.InnerText)

                                            Case "IntangibleAssetSummary"
                                                sprDEP_Sheet1.Cells(15, intCol).Value = Val(myNode3.InnerText)

                                            Case "ShipsSummary"
                                                sprDEP_Sheet1.Cells(16, intCol).Value = Val(myNode3.InnerText)

                                            Case "TotalDepreciation"
                                                sprDEP_Sheet1.Cells(17, intCol).Value = Val(myNode3.InnerText)

                                        End Select
                                    End If
                                Next j
                            End If

                    End Select
                End If
            Next i
        End If

    End Sub

End Class
