' Fills a spouse-income schedule grid on this form from an XML return document. The section
' element is located by XPath using a prefix plus a root name, and each child element's name, with
' that prefix stripped, decides which sheet cell receives its text. Two top-level elements fill
' column 2 of rows 0 and 1. Five income-head elements each carry up to four amount children, which
' map to columns 2 to 5 of rows 3 to 7. Row 2 is never written, and elements with unmatched names
' are skipped silently.
Imports System.Windows.Forms
Imports System.Drawing.Color
Imports System.IO.StringReader
Imports System.Xml
Imports DigiOTP.Utility
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports Microsoft.mshtml

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller supplies strVar as the element prefix, for example "p:", and nsmgr must resolve
    ''' that prefix, or SelectSingleNode fails to match. Cells are only overwritten, never cleared,
    ''' so a value missing from the XML leaves whatever the sheet already showed.
    ''' </summary>
    Private Sub ImportSchedule5A2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim nodeITR2 As XmlNode, node As XmlNode, aChildNode As XmlNode, bChildNode As XmlNode
        ' The leading "//" searches the whole document, so the section can sit at any depth. When
        ' several elements share the name, only the first in document order is read.
        nodeITR2 = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A missing section leaves the combo box and grid untouched, and no error is raised.
        If nodeITR2 Is Nothing Then Exit Sub
        ' An empty section element also leaves the combo box unchanged, so "Yes" is set only when
        ' there is content to import.
        If nodeITR2.HasChildNodes Then
            cboSch5A.Text = "Yes"
            For Each node In nodeITR2.ChildNodes
                If Not node Is Nothing Then
                    ' Replace removes every occurrence of the prefix, not just the leading one.
                    ' With strVar "p:", the name "p:NameOfSpouse" becomes "NameOfSpouse", which is
                    ' the form each Case label expects.
                    Select Case node.Name.Replace(strVar, "")
                        Case "NameOfSpouse"
                            ' InnerText also gathers text from any nested elements, so these leaf
                            ' fields are expected to hold plain text only. A repeated element
                            ' overwrites the earlier value, so the last one wins.
                            sprITR2Sch5A_Sheet1.Cells(0, 2).Text = node.InnerText
                        Case "PANOfSpouse"
                            sprITR2Sch5A_Sheet1.Cells(1, 2).Text = node.InnerText
                        Case "HPHeadIncome"
                            ' Each income-head block uses the same four child names. Only the
                            ' target row differs: house property 3, business 4, capital gains 5,
                            ' other sources 6, total 7.
                            If node.HasChildNodes Then
                                For Each aChildNode In node.ChildNodes
                                    If Not aChildNode Is Nothing Then
                                        Select Case aChildNode.Name.Replace(strVar, "")
                                            ' The column follows a fixed order across every head:
                                            ' received income in 2, spouse-apportioned amount in
                                            ' 3, TDS deducted in 4, spouse-apportioned TDS in 5.
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(3, 2).Text = aChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 3).Text = aChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(3, 4).Text = aChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 5).Text = aChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' This block loops with bChildNode while the other heads reuse aChildNode.
                        ' The behaviour is the same, because each loop variable is reassigned on
                        ' every pass.
                        Case "BusHeadIncome"
                            If node.HasChildNodes Then
                                For Each bChildNode In node.ChildNodes
                                    If Not bChildNode Is Nothing Then
                                        Select Case bChildNode.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(4, 2).Text = bChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(4, 3).Text = bChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(4, 4).Text = bChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(4, 5).Text = bChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Capital-gains values land in row 5. A child repeated within a head
                        ' overwrites the same cell.
                        Case "CapGainHeadIncome"
                            If node.HasChildNodes Then
                                For Each aChildNode In node.ChildNodes
                                    If Not aChildNode Is Nothing Then
                                        Select Case aChildNode.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(5, 2).Text = aChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 3).Text = aChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(5, 4).Text = aChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 5).Text = aChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Other-sources values land in row 6, following the same column layout.
                        Case "OtherSourcesHeadIncome"
                            If node.HasChildNodes Then
                                For Each aChildNode In node.ChildNodes
                                    If Not aChildNode Is Nothing Then
                                        Select Case aChildNode.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(6, 2).Text = aChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 3).Text = aChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(6, 4).Text = aChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 5).Text = aChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Totals are copied as given from the XML into row 7, not summed from rows
                        ' 3 to 6. Any mismatch in the file is therefore carried into the grid
                        ' unchanged.
                        Case "TotalHeadIncome"
                            If node.HasChildNodes Then
                                For Each aChildNode In node.ChildNodes
                                    If Not aChildNode Is Nothing Then
                                        Select Case aChildNode.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(7, 2).Text = aChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 3).Text = aChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(7, 4).Text = aChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 5).Text = aChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
End Class
