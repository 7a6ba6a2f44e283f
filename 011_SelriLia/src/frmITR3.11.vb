' Loads the Schedule TR section of an imported XML return into the sprITR2SchdTR grid and its
' totals fields. One root element is found by XPath, and each direct child is matched by its name
' with strVar removed. Each ScheduleTR element that has children fills one grid row, and the total
' and flag elements fill text boxes and a combo box. The grid's change handler is then called
' directly.
Imports System
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread
Imports System.Net.Mime.MediaTypeNames

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Private Sub ImportScheduleTR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim NodeOne As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim ChildNode As XmlNode

        ' i is the next grid row to fill. It advances only for ScheduleTR elements that have
        ' children, so no other element uses up a row.
        Dim i As Integer = 0

        '''' Schedule TR  (Total relief available u/s 90 or 90A of income tax act 1961) 
        If NodeOne Is Nothing Then
            ' Returning here also skips the change-handler call at the end, so the grid is left as
            ' it was.
            Exit Sub
        Else
            If NodeOne.HasChildNodes Then
                For Each ChildNode In NodeOne.ChildNodes
                    If ChildNode IsNot Nothing Then
                        Select Case ChildNode.Name.Replace(strVar, "")
                            Case "ScheduleTR"
                                If ChildNode.HasChildNodes Then
                                    ' The sheet gains a row only when i reaches the row count, so
                                    ' existing rows are overwritten and extra old rows stay. For
                                    ' example, with 3 rows and 1 ScheduleTR, row 0 is rewritten
                                    ' and rows 1 and 2 remain.
                                    If i >= sprITR2SchdTR_Sheet1.RowCount Then
                                        sprITR2SchdTR_Sheet1.RowCount += 1
                                    End If

                                    Dim N0 As Integer
                                    For N0 = 0 To ChildNode.ChildNodes.Count - 1
                                        Dim NodeZero As XmlNode = ChildNode.ChildNodes(N0)

                                        If NodeZero IsNot Nothing Then
                                            ' Unknown names are ignored and leave their cell
                                            ' unchanged, and a repeated name overwrites the same
                                            ' cell.
                                            Select Case NodeZero.Name.Replace(strVar, "")
                                                Case "CountryName" : sprITR2SchdTR_Sheet1.Cells(i, 0).Text = NodeZero.InnerText
                                                Case "CountryCode" : sprITR2SchdTR_Sheet1.Cells(i, 1).Text = NodeZero.InnerText
                                                Case "TaxIdentificationNo" : sprITR2SchdTR_Sheet1.Cells(i, 2).Text = NodeZero.InnerText
                                                Case "TaxPaidOutsideIndia" : sprITR2SchdTR_Sheet1.Cells(i, 3).Text = NodeZero.InnerText
                                                Case "TaxReliefOutsideIndia" : sprITR2SchdTR_Sheet1.Cells(i, 4).Text = NodeZero.InnerText
                                                Case "ReliefClaimedUsSection" : sprITR2SchdTR_Sheet1.Cells(i, 5).Text = NodeZero.InnerText
                                                Case Else
                                            End Select
                                        End If
                                    Next
                                    i += 1
                                End If

                            ' These summary values are direct children of the root, not of
                            ' ScheduleTR, and if one repeats, the last one wins.
                            Case "TotalTaxPaidOutsideIndia" : txtTotTaxOnFSI.Text = ChildNode.InnerText
                            Case "TaxReliefOutsideIndiaDTAA" : txtTotIncDTAAppl.Text = ChildNode.InnerText
                            Case "TaxReliefOutsideIndiaNotDTAA" : txtTotIncDTANotAppl.Text = ChildNode.InnerText
                            Case "TaxPaidOutsideIndFlg" : cboTR.Text = ChildNode.InnerText
                            Case "AmtTaxRefunded" : txtTotalTaxRefund.Text = ChildNode.InnerText
                            Case "AssmtYrTaxRelief" : txtTaxReliefAY.Text = ChildNode.InnerText
                            Case Else
                        End Select
                    End If
                Next
            End If
        End If

        ' The arguments point to row 0, column 0, so the handler runs once as though that cell had
        ' been edited.
        sprITR2SchdTR_Change(New Object(), New ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0))

    End Sub
End Class
