' Copies two tax-schedule sections from the loaded XML document into two spreadsheet grids on the
' form. It relies on XmlDoc, nsmgr and strVar being set before it runs. The AMT section fills
' column 3 of one sheet. The AMTC section then fills the summary cells in column 5, a growing
' block of per-year rows from row 7, and fixed rows 12 to 15. It also keeps the current assessment
' year in a field instead of a cell.
Imports System.Xml

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

#Region "Common Variables"
    ''' <summary>
    ''' Set from the CurrAssYr element during the AMTC import; it keeps its previous value when that
    ''' element is absent.
    ''' </summary>
    Private strAssessmentYear As String

#End Region
#Region "Import XML"


    Private Sub ImportITRScheduleAMT_AMTC()
        ' With this in force, any statement that raises an error is skipped and the import carries
        ' on, so a bad value or cell leaves only that cell unchanged.
        On Error Resume Next
        Dim XmlNodeAMTC As XmlNode
        Dim XmlCurrentNode As XmlNode
        Dim lngRow As Integer

        ' The prefix in strVar is added for the XPath lookup and removed from each element name
        ' below, so the Case labels compare bare local names.
        XmlNodeAMTC = XmlDoc.SelectSingleNode("//" & strVar & "ITRScheduleAMT", nsmgr)
        ' The empty branch means a missing AMT section does not stop the procedure; control falls
        ' through to the AMTC part.
        If XmlNodeAMTC Is Nothing Then
        Else
            If XmlNodeAMTC.HasChildNodes Then
                For i As Integer = 0 To XmlNodeAMTC.ChildNodes.Count - 1
                    XmlCurrentNode = XmlNodeAMTC.ChildNodes(i)
                    If XmlCurrentNode IsNot Nothing Then
                        Select Case XmlCurrentNode.Name.Replace(strVar, "")
                            Case "TotalIncItem11"
                                ' This value is copied as raw text, while the other AMT cells go
                                ' through Val, which reads leading digits and gives 0 for
                                ' non-numeric text, e.g. "12abc" becomes 12.
                                sprSCHAMT_Sheet1.Cells(0, 3).Text = XmlCurrentNode.InnerText
                            Case "AdjustmentSec115JC"
                                ' The nested adjustment elements land in rows 2 to 5 of column 3,
                                ' matched by name and not by position; row 1 is not written here.
                                If XmlCurrentNode.HasChildNodes Then
                                    For K As Integer = 0 To XmlCurrentNode.ChildNodes.Count - 1
                                        If XmlCurrentNode.ChildNodes(K) IsNot Nothing Then
                                            Select Case XmlCurrentNode.ChildNodes(K).Name.Replace(strVar, "")
                                                Case "DeductClaimSec6A"
                                                    sprSCHAMT_Sheet1.Cells(2, 3).Text = Val(XmlCurrentNode.ChildNodes(K).InnerText)
                                                Case "DeductClaimSec10AA"
                                                    sprSCHAMT_Sheet1.Cells(3, 3).Text = Val(XmlCurrentNode.ChildNodes(K).InnerText)
                                                Case "DeductClaimSec35AD"
                                                    sprSCHAMT_Sheet1.Cells(4, 3).Text = Val(XmlCurrentNode.ChildNodes(K).InnerText)
                                                Case "Total"
                                                    sprSCHAMT_Sheet1.Cells(5, 3).Text = Val(XmlCurrentNode.ChildNodes(K).InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "AdjustedUnderSec115JC"
                                sprSCHAMT_Sheet1.Cells(6, 3).Text = Val(XmlCurrentNode.InnerText)
                            Case "TaxPayableUnderSec115JC"
                                sprSCHAMT_Sheet1.Cells(7, 3).Text = Val(XmlCurrentNode.InnerText)
                        End Select

                    End If
                Next
            End If
        End If
        ' Per-year rows start at 7. Each BalAmtCreditCarryFwd moves to the next row, so a second
        ' ScheduleAMTC block fills row 8, a third fills row 9, and so on.
        lngRow = 7
        XmlNodeAMTC = XmlDoc.SelectSingleNode("//" & strVar & "ITRScheduleAMTC", nsmgr)
        ' Leaving here keeps whatever the AMT part has already written.
        If IsNothing(XmlNodeAMTC) Then Exit Sub
        If XmlNodeAMTC.HasChildNodes Then
            For i As Integer = 0 To XmlNodeAMTC.ChildNodes.Count - 1
                XmlCurrentNode = XmlNodeAMTC.ChildNodes(i)
                If XmlCurrentNode IsNot Nothing Then
                    Select Case XmlCurrentNode.Name.Replace(strVar, "")
                        Case "TaxSection115JC"
                            sprSchAMTC_Sheet1.Cells(0, 5).Text = Val(XmlCurrentNode.InnerText)
                        Case "TaxOthProvisions"
                            sprSchAMTC_Sheet1.Cells(1, 5).Text = Val(XmlCurrentNode.InnerText)
                        Case "AmtTaxCreditAvailable"
                            sprSchAMTC_Sheet1.Cells(2, 5).Text = Val(XmlCurrentNode.InnerText)
                        ' Within a block, only BalAmtCreditCarryFwd advances the row. Elements
                        ' after it in the same block are therefore written to the following row.
                        Case "ScheduleAMTC"
                            If XmlCurrentNode.HasChildNodes Then
                                For K As Integer = 0 To XmlCurrentNode.ChildNodes.Count - 1
                                    If Not XmlCurrentNode.ChildNodes(K) Is Nothing Then
                                        Select Case XmlCurrentNode.ChildNodes(K).Name.Replace(strVar, "")
                                            Case "AssYr"
                                                ' Values in the per-year rows are copied as raw text
                                                ' without Val, unlike the three summary cells above.
                                                sprSchAMTC_Sheet1.Cells(lngRow, 0).Text = XmlCurrentNode.ChildNodes(K).InnerText
                                            Case "AmtCreditFwd"
                                                sprSchAMTC_Sheet1.Cells(lngRow, 1).Text = XmlCurrentNode.ChildNodes(K).InnerText
                                            Case "AmtCreditSetOfEy"
                                                sprSchAMTC_Sheet1.Cells(lngRow, 2).Text = XmlCurrentNode.ChildNodes(K).InnerText
                                            Case "AmtCreditBalBroughtFwd"
                                                sprSchAMTC_Sheet1.Cells(lngRow, 3).Text = XmlCurrentNode.ChildNodes(K).InnerText
                                            Case "AmtCreditUtilized"
                                                sprSchAMTC_Sheet1.Cells(lngRow, 4).Text = XmlCurrentNode.ChildNodes(K).InnerText
                                            Case "BalAmtCreditCarryFwd"
                                                sprSchAMTC_Sheet1.Cells(lngRow, 5).Text = XmlCurrentNode.ChildNodes(K).InnerText
                                                lngRow = lngRow + 1
                                        End Select
                                    End If
                                Next
                            End If
                        Case "CurrAssYr"
                            ' The year goes into the field and is not shown in the grid.
                            Me.strAssessmentYear = XmlCurrentNode.InnerText
                        Case "CurrYrAmtCreditFwd"
                            ' Row 12 holds the current-year credit (columns 1 and 5), row 13 the
                            ' totals across columns 1 to 5, and rows 14 and 15 the final two
                            ' amounts in column 5.
                            sprSchAMTC_Sheet1.Cells(12, 1).Text = XmlCurrentNode.InnerText
                        Case "CurrYrCreditCarryFwd"
                            sprSchAMTC_Sheet1.Cells(12, 5).Text = XmlCurrentNode.InnerText
                        Case "TotAMTGross"
                            sprSchAMTC_Sheet1.Cells(13, 1).Text = XmlCurrentNode.InnerText
                        Case "TotSetOffEys"
                            sprSchAMTC_Sheet1.Cells(13, 2).Text = XmlCurrentNode.InnerText
                        Case "TotBalBF"
                            sprSchAMTC_Sheet1.Cells(13, 3).Text = XmlCurrentNode.InnerText
                        Case "TotAmtCreditUtilisedCY"
                            sprSchAMTC_Sheet1.Cells(13, 4).Text = XmlCurrentNode.InnerText
                        Case "TotBalAMTCreditCF"
                            sprSchAMTC_Sheet1.Cells(13, 5).Text = XmlCurrentNode.InnerText
                        Case "TaxSection115JD"
                            sprSchAMTC_Sheet1.Cells(14, 5).Text = XmlCurrentNode.InnerText
                        Case "AmtLiabilityAvailable"
                            sprSchAMTC_Sheet1.Cells(15, 5).Text = XmlCurrentNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
#End Region
End Class
