' Copies values from a parsed XML return into two FarPoint Spread sheets on this form. Each
' routine finds one section element anywhere in the document by joining the caller's prefix string
' to a section name, resolved through the supplied namespace manager. It then walks that element's
' direct children. Child names are compared after the prefix is removed, so the same case labels
' work whatever prefix the caller passes. Values are written as cell text without conversion, and
' child elements with unrecognised names are ignored.
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Xml
Imports FarPoint.Win.Spread

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills column 3 of the AMT schedule sheet. Top-level values go to fixed rows, and the nested
    ''' adjustment element is opened one level deeper so its deduction claims land in rows 2 to 5.
    ''' </summary>
    Private Sub ImportITRScheduleAMT(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim SelectNode As XmlNode
        Dim ReadNode As XmlNode
        Dim i As Integer
        ' Any failing statement is skipped and execution continues. If SelectSingleNode throws,
        ' SelectNode stays Nothing and the next line exits, so a bad query leaves the sheet
        ' unchanged.
        On Error Resume Next
        ' The leading // matches the section at any depth, and only the first match is used. For
        ' example, strVar "p:" with RootNodeName "Sec" gives the query //p:Sec.
        SelectNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If SelectNode Is Nothing Then Exit Sub
        If SelectNode.HasChildNodes Then
            For i = 0 To SelectNode.ChildNodes.Count - 1
                ReadNode = SelectNode.ChildNodes(i)
                If ReadNode Is Nothing Then Exit For
                ' Removing the prefix turns a child named p:TotalIncItem11 into TotalIncItem11 so
                ' it can match the case labels. Replace removes every occurrence of strVar in the
                ' name, not only a leading one.
                Select Case ReadNode.Name.Replace(strVar, "")
                    Case "TotalIncItem11"
                        sprSCHAMT_Sheet1.Cells(0, 3).Text = ReadNode.InnerText
                    Case "AdjustmentSec115JC"
                        If ReadNode.HasChildNodes = True Then
                            For k As Integer = 0 To ReadNode.ChildNodes.Count - 1
                                If ReadNode.ChildNodes(k) IsNot Nothing Then
                                    Select Case ReadNode.ChildNodes(k).Name.Replace(strVar, "")
                                        Case "DeductClaimSec6A"
                                            sprSCHAMT_Sheet1.Cells(2, 3).Text = ReadNode.ChildNodes(k).InnerText
                                        Case "DeductClaimSec10AA"
                                            sprSCHAMT_Sheet1.Cells(3, 3).Text = ReadNode.ChildNodes(k).InnerText
                                        Case "DeductClaimSec35AD"
                                            sprSCHAMT_Sheet1.Cells(4, 3).Text = ReadNode.ChildNodes(k).InnerText
                                        Case "Total"
                                            sprSCHAMT_Sheet1.Cells(5, 3).Text = ReadNode.ChildNodes(k).InnerText
                                    End Select
                                End If
                            Next
                        End If
                    Case "AdjustedUnderSec115JC"
                        ' Writes to the same cell as the nested Total value, so whichever of the
                        ' two appears later among the children is the value that remains.
                        sprSCHAMT_Sheet1.Cells(5, 3).Text = ReadNode.InnerText
                    Case "TaxPayableUnderSec115JC"
                        sprSCHAMT_Sheet1.Cells(6, 3).Text = ReadNode.InnerText
                End Select
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills the AMT credit sheet. Single values go to fixed cells in column 5 or in rows 13 to 16.
    ''' Each credit-detail element becomes one table row spread across columns 0 to 5.
    ''' </summary>
    Private Sub ImportScheduleAMTC16(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim SelectNode As XmlNode
        Dim ReadNode As XmlNode
        Dim i As Integer
        ' Row for the next credit-detail element: the first detail goes to row 7, the second to
        ' row 8, and so on.
        Dim intRowCount As Integer = 7
        On Error Resume Next
        SelectNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If SelectNode Is Nothing Then Exit Sub
        If SelectNode.HasChildNodes Then
            For i = 0 To SelectNode.ChildNodes.Count - 1
                ReadNode = SelectNode.ChildNodes(i)
                If ReadNode Is Nothing Then Exit For
                Select Case ReadNode.Name.Replace(strVar, "")
                    Case "TaxSection115JC"
                        sprSchAMTC16_Sheet1.Cells(0, 5).Text = ReadNode.InnerText
                    Case "TaxOthProvisions"
                        sprSchAMTC16_Sheet1.Cells(1, 5).Text = ReadNode.InnerText
                    Case "AmtTaxCreditAvailable"
                        sprSchAMTC16_Sheet1.Cells(2, 5).Text = ReadNode.InnerText
                    Case "ScheduleAMTCDtls"
                        If ReadNode.HasChildNodes = True Then
                            For k As Integer = 0 To ReadNode.ChildNodes.Count - 1
                                If ReadNode.ChildNodes(k) IsNot Nothing Then
                                    Select Case ReadNode.ChildNodes(k).Name.Replace(strVar, "")
                                        Case "AssYr"
                                            sprSchAMTC16_Sheet1.Cells(intRowCount, 0).Text = ReadNode.ChildNodes(k).InnerText
                                        Case "AmtCreditFwd"
                                            sprSchAMTC16_Sheet1.Cells(intRowCount, 1).Text = ReadNode.ChildNodes(k).InnerText
                                        Case "AmtCreditSetOfEy"
                                            sprSchAMTC16_Sheet1.Cells(intRowCount, 2).Text = ReadNode.ChildNodes(k).InnerText
                                        Case "AmtCreditBalBroughtFwd"
                                            sprSchAMTC16_Sheet1.Cells(intRowCount, 3).Text = ReadNode.ChildNodes(k).InnerText
                                        Case "AmtCreditUtilized"
                                            sprSchAMTC16_Sheet1.Cells(intRowCount, 4).Text = ReadNode.ChildNodes(k).InnerText
                                        Case "BalAmtCreditCarryFwd"
                                            sprSchAMTC16_Sheet1.Cells(intRowCount, 5).Text = ReadNode.ChildNodes(k).InnerText
                                    End Select
                                End If
                            Next
                            ' Advances only after a detail element that has children, so an empty
                            ' detail element does not use up a row.
                            intRowCount += 1
                        End If
                    Case "CurrAssYr"
                        ' The current assessment year is kept in the form-level strAssessmentYear
                        ' instead of being shown in a cell.
                        strAssessmentYear = ReadNode.InnerText
                    Case "CurrYrAmtCreditFwd"
                        sprSchAMTC16_Sheet1.Cells(13, 1).Text = ReadNode.InnerText
                    Case "CurrYrCreditCarryFwd"
                        sprSchAMTC16_Sheet1.Cells(13, 5).Text = ReadNode.InnerText
                    ' The Tot values fill the totals row 14, with columns 1 to 5 matching the
                    ' detail columns above.
                    Case "TotAMTGross"
                        sprSchAMTC16_Sheet1.Cells(14, 1).Text = ReadNode.InnerText
                    Case "TotSetOffEys"
                        sprSchAMTC16_Sheet1.Cells(14, 2).Text = ReadNode.InnerText
                    Case "TotBalBF"
                        sprSchAMTC16_Sheet1.Cells(14, 3).Text = ReadNode.InnerText
                    Case "TotAmtCreditUtilisedCY"
                        sprSchAMTC16_Sheet1.Cells(14, 4).Text = ReadNode.InnerText
                    Case "TotBalAMTCreditCF"
                        sprSchAMTC16_Sheet1.Cells(14, 5).Text = ReadNode.InnerText
                    Case "TaxSection115JD"
                        sprSchAMTC16_Sheet1.Cells(15, 5).Text = ReadNode.InnerText
                    Case "AmtLiabilityAvailable"
                        sprSchAMTC16_Sheet1.Cells(16, 5).Text = ReadNode.InnerText

                End Select
            Next
        End If
    End Sub

End Class
