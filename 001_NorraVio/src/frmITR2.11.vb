' Loads one schedule section of an XML document into the form. It finds the section's root
' element, writes each "ScheduleTR" child into its own spreadsheet row, and copies the summary
' elements into text boxes and a combo box. Element names are compared after the strVar prefix is
' removed, so prefixed and unprefixed names match alike. Once loading ends, the sheet's change
' handler runs so that anything it computes from the grid uses the imported rows.
Imports System.Xml
Imports System.Xml.Serialization
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

#Region "ImportSchedule1"
    Private Sub ImportScheduleTR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' The "//" search looks through the whole document and takes only the first matching
        ' element.
        Dim nodelist As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' If the section is absent, nothing is changed, and the change handler is not called
        ' either.
        If nodelist Is Nothing Then
            Exit Sub
        End If

        If nodelist.HasChildNodes = True Then
            ' This is the next sheet row to fill. Filling starts at row 0, so rows already in the
            ' sheet are overwritten instead of appended to.
            Dim rowI As Integer = 0
            For i As Integer = 0 To nodelist.ChildNodes.Count - 1
                Dim node As XmlNode = nodelist.ChildNodes(i)
                If node IsNot Nothing Then
                    Dim key As String = node.Name.Replace(strVar, "")

                    Select Case key
                        Case "ScheduleTR"
                            If node.HasChildNodes Then
                                ' The sheet grows by one row only when the import has used up the
                                ' existing rows. Rows past the imported count keep their earlier
                                ' text.
                                If rowI >= sprITR2SchdTR_Sheet1.RowCount Then
                                    sprITR2SchdTR_Sheet1.RowCount += 1
                                End If
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    Dim node1 As XmlNode = node.ChildNodes(j)
                                    If node1 IsNot Nothing Then
                                        Dim key1 As String = node1.Name.Replace(strVar, "")
                                        ' Each known child is written to a fixed column, 0 through
                                        ' 5. Children with any other name are ignored.
                                        Select Case key1
                                            Case "CountryName"
                                                sprITR2SchdTR_Sheet1.Cells(rowI, 0).Text = node1.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdTR_Sheet1.Cells(rowI, 1).Text = node1.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdTR_Sheet1.Cells(rowI, 2).Text = node1.InnerText
                                            Case "TaxPaidOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(rowI, 3).Text = node1.InnerText
                                            Case "TaxReliefOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(rowI, 4).Text = node1.InnerText
                                            Case "ReliefClaimedUsSection"
                                                sprITR2SchdTR_Sheet1.Cells(rowI, 5).Text = node1.InnerText
                                        End Select
                                    End If
                                Next
                                ' The row index only moves on for entries that have children, so
                                ' empty entries leave no blank rows.
                                rowI += 1
                            End If
                        Case "TotalTaxPaidOutsideIndia"
                            txtTotTaxOnFSI.Text = node.InnerText
                        Case "TaxReliefOutsideIndiaDTAA"
                            txtTotIncDTAAppl.Text = node.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            txtTotIncDTANotAppl.Text = node.InnerText
                        Case "TaxPaidOutsideIndFlg"
                            cboTR.Text = node.InnerText
                        Case "AmtTaxRefunded"
                            txtTotalTaxRefund.Text = node.InnerText
                        Case "AssmtYrTaxRelief"
                            txtTaxReliefAY.Text = node.InnerText
                    End Select
                End If
            Next
        End If
        ' This runs even when the section had no children, and it reports cell (0,0) of the sheet
        ' as the changed cell.
        sprITR2SchdTR_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0))
    End Sub
#End Region
End Class
