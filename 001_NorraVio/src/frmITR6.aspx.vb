' Loads the section 35 deduction schedule from an XML return into the sprDeduction35_Sheet1 grid.
' ImportScheduleESR finds the schedule's root node and walks its children to the DeductionUs35
' element. It maps each child of that element to a fixed grid row and writes up to three numbers
' from it into columns 1 to 3.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Xml
Imports System.Xml.XPath
Imports Microsoft.Office.Interop
Imports Microsoft.mshtml
Imports ElvaTec


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form


    Private Sub ImportScheduleESR(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim objInt As Integer
        ' Runtime errors from here on are ignored and execution moves to the next statement, so
        ' malformed or partial XML does not stop the import.
        On Error Resume Next
        Dim schemaNodeList, nodeList As Xml.XmlNode
        Dim j As Integer
        ' nsmgr must resolve any namespace prefix that appears in the XPath built from strVar and
        ' RootNodeName.
        schemaNodeList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the root node is missing, nothing is imported and the grid keeps its current
        ' values.
        If schemaNodeList Is Nothing Then Exit Sub
        If schemaNodeList.HasChildNodes Then
            'get the ESR form variable and assign to form object
            For i As Integer = 0 To schemaNodeList.ChildNodes.Count - 1
                nodeList = schemaNodeList.ChildNodes(i)
                If Not nodeList Is Nothing Then
                    ' Every occurrence of strVar is removed from the element name before matching,
                    ' so names are compared without that prefix.
                    Select Case nodeList.Name.Replace(strVar, "")
                        Case "DeductionUs35"
                            If nodeList.HasChildNodes Then
                                For j = 0 To nodeList.ChildNodes.Count - 1
                                    ' Each recognised child name selects a fixed grid row from 0
                                    ' to 9, with TotUs35 on the last row.
                                    Select Case nodeList.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "Section35_1_i"
                                            objInt = 0
                                        Case "Section35_1_ii"
                                            objInt = 1
                                        Case "Section35_1_iia"
                                            objInt = 2
                                        Case "Section35_1_iii"
                                            objInt = 3
                                        Case "Section35_1_iv"
                                            objInt = 4
                                        Case "Section35_2AA"
                                            objInt = 5
                                        Case "Section35_2AB"
                                            objInt = 6
                                        Case "Section35_CCC"
                                            objInt = 7
                                        Case "Section35_CCD"
                                            objInt = 8
                                        Case "TotUs35"
                                            objInt = 9
                                    End Select
                                    ' The three values come from the children of the entry's first
                                    ' child, in document order, and go into columns 1, 2 and 3.
                                    ' Val keeps only the leading number, so "1500" gives 1500 and
                                    ' empty or non-numeric text gives 0.
                                    If Not nodeList.ChildNodes(j).ChildNodes(0).ChildNodes(0) Is Nothing Then sprDeduction35_Sheet1.Cells(objInt, 1).Value = Val(nodeList.ChildNodes(j).ChildNodes(0).ChildNodes(0).InnerText)
                                    If Not nodeList.ChildNodes(j).ChildNodes(0).ChildNodes(1) Is Nothing Then sprDeduction35_Sheet1.Cells(objInt, 2).Value = Val(nodeList.ChildNodes(j).ChildNodes(0).ChildNodes(1).InnerText)
                                    If Not nodeList.ChildNodes(j).ChildNodes(0).ChildNodes(2) Is Nothing Then sprDeduction35_Sheet1.Cells(objInt, 3).Value = Val(nodeList.ChildNodes(j).ChildNodes(0).ChildNodes(2).InnerText)
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
End Class
