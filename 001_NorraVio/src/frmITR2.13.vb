' Copies Schedule 5-A data from a loaded ITR-2 XML document into the form's Schedule 5-A grid and
' switches the schedule's combo box to "Yes". One method finds the schedule element, walks its
' direct children, and routes each recognised element to a fixed cell of sprITR2Sch5A_Sheet1.
' Spouse identity goes into rows 0 and 1. Each of five income-head elements fills one row from 3
' to 7, with the same four amount fields spread across columns 2 to 5. Values are copied as text,
' without parsing or validation.
Imports System.Xml

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

#Region "Import Schedule from ITR-2 2014 XML file"
    ''' <summary>
    ''' strVar is put in front of RootNodeName in the XPath query and is also removed from element
    ''' names before matching, so nsmgr has to resolve whatever prefix it contains. Cells are not
    ''' cleared first, so a cell whose element is missing from the XML keeps its earlier value.
    ''' </summary>
    Private Sub ImportSchedule5A2014(ByRef xmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ''Schedule 5-A
        Dim RootNode As XmlNode
        ' The leading "//" searches the whole document and returns only the first match. For
        ' example, strVar "ITR2FORM:" with RootNodeName "Schedule5A" gives the query
        ' "//ITR2FORM:Schedule5A".
        RootNode = xmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' If the schedule is absent, the combo box and grid are left exactly as they were.
        If RootNode Is Nothing Then Exit Sub

        ' A schedule element with no children also leaves cboSch5A unchanged, so "Yes" is set only
        ' when there is content to import.
        If RootNode.HasChildNodes Then
            cboSch5A.Text = "Yes"

            Dim ChildNode As XmlNode
            ' Children are matched by name rather than position, so their order in the file does
            ' not matter. If the same element appears twice, the later one overwrites the cell.
            ' Text and comment nodes have names such as "#text", which match no case and are
            ' skipped.
            For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(i)
                If ChildNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one. The result is compared against the bare element names below.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "NameOfSpouse"
                            ' All values go into column 2 for rows 0 and 1. Row 2 is never written
                            ' by this import.
                            sprITR2Sch5A_Sheet1.Cells(0, 2).Text = ChildNode.InnerText
                        Case "PANOfSpouse"
                            sprITR2Sch5A_Sheet1.Cells(1, 2).Text = ChildNode.InnerText
                        ' Each head element carries the same four sub-elements, and they land in
                        ' columns 2 to 5 of that head's row. This block uses row 3.
                        Case "HPHeadIncome"
                            If ChildNode.HasChildNodes Then
                                For IncomeDetails As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim IncomeChildNode As XmlNode
                                    IncomeChildNode = ChildNode.ChildNodes(IncomeDetails)
                                    If IncomeChildNode IsNot Nothing Then
                                        Select Case IncomeChildNode.Name.Replace(strVar, "")
                                            ' Column map: 2 is the income received, 3 the amount
                                            ' apportioned to the spouse, 4 the TDS deducted, and 5
                                            ' the TDS apportioned to the spouse.
                                            Case "IncRecvdUndHead" : sprITR2Sch5A_Sheet1.Cells(3, 2).Text = IncomeChildNode.InnerText
                                            Case "AmtApprndOfSpouse" : sprITR2Sch5A_Sheet1.Cells(3, 3).Text = IncomeChildNode.InnerText
                                            Case "AmtTDSDeducted" : sprITR2Sch5A_Sheet1.Cells(3, 4).Text = IncomeChildNode.InnerText
                                            Case "TDSApprndOfSpouse" : sprITR2Sch5A_Sheet1.Cells(3, 5).Text = IncomeChildNode.InnerText
                                        End Select
                                    End If
                                Next IncomeDetails
                            End If
                        ' Same four-column mapping as above, written to row 4.
                        Case "BusHeadIncome"
                            If ChildNode.HasChildNodes Then
                                For IncomeDetails As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim IncomeChildNode As XmlNode
                                    IncomeChildNode = ChildNode.ChildNodes(IncomeDetails)
                                    If IncomeChildNode IsNot Nothing Then
                                        Select Case IncomeChildNode.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead" : sprITR2Sch5A_Sheet1.Cells(4, 2).Text = IncomeChildNode.InnerText
                                            Case "AmtApprndOfSpouse" : sprITR2Sch5A_Sheet1.Cells(4, 3).Text = IncomeChildNode.InnerText
                                            Case "AmtTDSDeducted" : sprITR2Sch5A_Sheet1.Cells(4, 4).Text = IncomeChildNode.InnerText
                                            Case "TDSApprndOfSpouse" : sprITR2Sch5A_Sheet1.Cells(4, 5).Text = IncomeChildNode.InnerText
                                        End Select
                                    End If
                                Next IncomeDetails
                            End If
                        ' Same mapping, written to row 5.
                        Case "CapGainHeadIncome"
                            If ChildNode.HasChildNodes Then
                                For IncomeDetails As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim IncomeChildNode As XmlNode
                                    IncomeChildNode = ChildNode.ChildNodes(IncomeDetails)
                                    If IncomeChildNode IsNot Nothing Then
                                        Select Case IncomeChildNode.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead" : sprITR2Sch5A_Sheet1.Cells(5, 2).Text = IncomeChildNode.InnerText
                                            Case "AmtApprndOfSpouse" : sprITR2Sch5A_Sheet1.Cells(5, 3).Text = IncomeChildNode.InnerText
                                            Case "AmtTDSDeducted" : sprITR2Sch5A_Sheet1.Cells(5, 4).Text = IncomeChildNode.InnerText
                                            Case "TDSApprndOfSpouse" : sprITR2Sch5A_Sheet1.Cells(5, 5).Text = IncomeChildNode.InnerText
                                        End Select
                                    End If
                                Next IncomeDetails
                            End If
                        ' Same mapping, written to row 6.
                        Case "OtherSourcesHeadIncome"
                            If ChildNode.HasChildNodes Then
                                For IncomeDetails As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim IncomeChildNode As XmlNode
                                    IncomeChildNode = ChildNode.ChildNodes(IncomeDetails)
                                    If IncomeChildNode IsNot Nothing Then
                                        Select Case IncomeChildNode.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead" : sprITR2Sch5A_Sheet1.Cells(6, 2).Text = IncomeChildNode.InnerText
                                            Case "AmtApprndOfSpouse" : sprITR2Sch5A_Sheet1.Cells(6, 3).Text = IncomeChildNode.InnerText
                                            Case "AmtTDSDeducted" : sprITR2Sch5A_Sheet1.Cells(6, 4).Text = IncomeChildNode.InnerText
                                            Case "TDSApprndOfSpouse" : sprITR2Sch5A_Sheet1.Cells(6, 5).Text = IncomeChildNode.InnerText
                                        End Select
                                    End If
                                Next IncomeDetails
                            End If
                        ' The totals are copied as given into row 7. They are not recomputed from
                        ' rows 3 to 6, so a mismatch in the file shows up unchanged in the grid.
                        Case "TotalHeadIncome"
                            If ChildNode.HasChildNodes Then
                                For IncomeDetails As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim IncomeChildNode As XmlNode
                                    IncomeChildNode = ChildNode.ChildNodes(IncomeDetails)
                                    If IncomeChildNode IsNot Nothing Then
                                        Select Case IncomeChildNode.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead" : sprITR2Sch5A_Sheet1.Cells(7, 2).Text = IncomeChildNode.InnerText
                                            Case "AmtApprndOfSpouse" : sprITR2Sch5A_Sheet1.Cells(7, 3).Text = IncomeChildNode.InnerText
                                            Case "AmtTDSDeducted" : sprITR2Sch5A_Sheet1.Cells(7, 4).Text = IncomeChildNode.InnerText
                                            Case "TDSApprndOfSpouse" : sprITR2Sch5A_Sheet1.Cells(7, 5).Text = IncomeChildNode.InnerText
                                        End Select
                                    End If
                                Next IncomeDetails
                            End If
                    End Select
                End If
            Next i
        End If

    End Sub
#End Region

End Class
