' Loads one XML section into a FarPoint spreadsheet on the form. It finds the section's node
' anywhere in the document, then walks its direct children and copies each recognized element's
' text into a fixed cell. Repeated year entries fill consecutive rows from row 7 down, and the
' current-year element is stored in a public field instead of the grid.
Imports System.Xml
Imports FarPoint.Win
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by the import from the current-year element and left unchanged when that element is
    ''' missing.
    ''' </summary>
    Public strAssessmentYear As String

    ''' <summary>
    ''' strVar is prepended to RootNodeName in the XPath and removed from child names before
    ''' matching, so nsmgr must resolve it.
    ''' </summary>
    Private Sub ImportScheduleAMTC16(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' A failing statement, such as a bad cell write, is skipped and the loop continues, so a
        ' partial load gives no error.
        On Error Resume Next
        Dim iCnt As Integer
        ' Next row for repeated entries: five entries land in rows 7 to 11, just above the
        ' current-year row 12.
        iCnt = 7
        Dim child As XmlNode
        Dim childnodes As XmlNode
        ' The "//" search scans the whole document and takes only the first match.
        child = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If child Is Nothing Then Exit Sub
        If child.HasChildNodes Then
            For i As Integer = 0 To child.ChildNodes.Count - 1
                childnodes = child.ChildNodes(i)
                If Not childnodes Is Nothing Then
                    ' Replace strips every occurrence of strVar from the name, not just a leading
                    ' one.
                    Select Case childnodes.Name.Replace(strVar, "")
                        Case "TaxSection115JC"
                            sprSchAMTC16_Sheet1.Cells(0, 5).Text = childnodes.InnerText
                        Case "TaxOthProvisions"
                            sprSchAMTC16_Sheet1.Cells(1, 5).Text = childnodes.InnerText
                        Case "AmtTaxCreditAvailable"
                            sprSchAMTC16_Sheet1.Cells(2, 5).Text = childnodes.InnerText
                        Case "ScheduleAMTC"
                            ' Each repeated element's children map to columns 0 to 5 of the same
                            ' row.
                            If childnodes.HasChildNodes Then
                                For j As Integer = 0 To childnodes.ChildNodes.Count - 1
                                    If Not childnodes.ChildNodes(j) Is Nothing Then
                                        Select Case childnodes.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "AssYr"
                                                sprSchAMTC16_Sheet1.Cells(iCnt, 0).Text = CStr(childnodes.ChildNodes(j).InnerText)
                                            Case "AmtCreditFwd"
                                                sprSchAMTC16_Sheet1.Cells(iCnt, 1).Text = CStr(childnodes.ChildNodes(j).InnerText)
                                            Case "AmtCreditSetOfEy"
                                                sprSchAMTC16_Sheet1.Cells(iCnt, 2).Text = CStr(childnodes.ChildNodes(j).InnerText)
                                            Case "AmtCreditBalBroughtFwd"
                                                sprSchAMTC16_Sheet1.Cells(iCnt, 3).Text = CStr(childnodes.ChildNodes(j).InnerText)
                                            Case "AmtCreditUtilized"
                                                sprSchAMTC16_Sheet1.Cells(iCnt, 4).Text = CStr(childnodes.ChildNodes(j).InnerText)
                                            Case "BalAmtCreditCarryFwd"
                                                sprSchAMTC16_Sheet1.Cells(iCnt, 5).Text = CStr(childnodes.ChildNodes(j).InnerText)
                                        End Select
                                    End If
                                Next
                                ' Advances only after an element with children, so an empty entry
                                ' takes no row.
                                iCnt = iCnt + 1
                            End If
                        Case "CurrAssYr"
                            ' Kept in the form field, not written to any cell.
                            Me.strAssessmentYear = CStr(childnodes.InnerText)
                        Case "CurrYrAmtCreditFwd"
                            sprSchAMTC16_Sheet1.Cells(12, 1).Text = childnodes.InnerText
                        Case "CurrYrCreditCarryFwd"
                            sprSchAMTC16_Sheet1.Cells(12, 5).Text = childnodes.InnerText
                        Case "TotAMTGross"
                            ' Row 13 holds totals in columns 1 to 5, which line up with the
                            ' per-year columns above.
                            sprSchAMTC16_Sheet1.Cells(13, 1).Text = childnodes.InnerText
                        Case "TotSetOffEys"
                            sprSchAMTC16_Sheet1.Cells(13, 2).Text = childnodes.InnerText
                        Case "TotBalBF"
                            sprSchAMTC16_Sheet1.Cells(13, 3).Text = childnodes.InnerText
                        Case "TotAmtCreditUtilisedCY"
                            sprSchAMTC16_Sheet1.Cells(13, 4).Text = childnodes.InnerText
                        Case "TotBalAMTCreditCF"
                            sprSchAMTC16_Sheet1.Cells(13, 5).Text = childnodes.InnerText
                        Case "TaxSection115JD"
                            sprSchAMTC16_Sheet1.Cells(14, 5).Text = childnodes.InnerText
                        Case "AmtLiabilityAvailable"
                            sprSchAMTC16_Sheet1.Cells(15, 5).Text = childnodes.InnerText
                    End Select
                End If
            Next
        End If
    End Sub

End Class
