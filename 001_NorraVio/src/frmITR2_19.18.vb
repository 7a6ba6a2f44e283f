' Loads an alternative minimum tax schedule from an income tax return XML document into this form.
' The one routine finds the schedule's root element and copies the values of known child elements
' into four text boxes. It then finds the credit schedule element and copies its values into fixed
' cells of a spreadsheet grid. The grid holds one row for each yearly detail record, and fixed
' rows for the current-year and total figures.
Imports System.Xml
Imports System.Windows.Forms
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the current assessment year read from the credit schedule's CurrAssYr element, so
    ''' other members of the class can use it after the import.
    ''' </summary>
    Dim strAssessmentYear As String

    ''' <summary>
    ''' strVar is the element-name prefix that is put before each element name in the XPath queries
    ''' and stripped from child names before matching. For example, with strVar "p:" the element
    ''' "p:AssYr" matches the case "AssYr".
    ''' </summary>
    Private Sub ImportScheduleAMT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error is skipped and execution goes on with the next statement, so a missing
        ' element or a bad cell write does not stop the rest of the import.
        On Error Resume Next
        Dim nodelist As XmlNode
        Dim nodeRecord As XmlNode
        nodelist = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If nodelist.HasChildNodes Then
            For i As Integer = 0 To nodelist.ChildNodes.Count - 1
                nodeRecord = nodelist.ChildNodes(i)
                If Not nodeRecord Is Nothing Then
                    ' Child elements whose names match no case are ignored, and their order in the
                    ' XML does not matter.
                    Select Case nodeRecord.Name.Replace(strVar, "")
                        Case "TotalIncItemPartBTI"
                            txtAMTTotInc.Text = nodeRecord.InnerText
                        Case "DeductionClaimUndrAnySec"
                            txtAMTAdj.Text = nodeRecord.InnerText
                        Case "AdjustedUnderSec115JC"
                            txtAMTTotAdj.Text = nodeRecord.InnerText
                        Case "TaxPayableUnderSec115JC"
                            txtAMTJC.Text = nodeRecord.InnerText
                    End Select
                End If
            Next
        End If
        ' Val reads the leading number of the text, so an empty or non-numeric value gives 0 and
        ' the handler is not called. Otherwise the text-changed handler is invoked directly, with
        ' Nothing as sender and event arguments.
        If Val(txtAMTJC.Text) > 0 Then
            txtAMTTotInc_TextChanged(Nothing, Nothing)
        End If
        nodelist = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAMTC", nsmgr)
        If nodelist.HasChildNodes Then
            ' Detail records go into the grid from row 7 downward. Rows 13 to 16 hold the
            ' current-year, total and liability figures.
            Dim irow As Int16 = 7
            For i As Integer = 0 To nodelist.ChildNodes.Count - 1
                nodeRecord = nodelist.ChildNodes(i)
                If Not nodeRecord Is Nothing Then
                    Select Case nodeRecord.Name.Replace(strVar, "")
                        Case "TaxSection115JC"
                            sprSchAMTC_Sheet1.Cells(0, 5).Text = nodeRecord.InnerText
                        Case "TaxOthProvisions"
                            sprSchAMTC_Sheet1.Cells(1, 5).Text = nodeRecord.InnerText
                        Case "AmtTaxCreditAvailable"
                            sprSchAMTC_Sheet1.Cells(2, 5).Text = nodeRecord.InnerText
                        Case "ScheduleAMTCDtls"
                            If nodeRecord.HasChildNodes Then
                                For j As Integer = 0 To nodeRecord.ChildNodes.Count - 1
                                    If Not nodeRecord.ChildNodes(j) Is Nothing Then
                                        ' Columns 0 to 5 hold assessment year, gross, set-off,
                                        ' brought-forward balance, utilised credit and
                                        ' carried-forward balance.
                                        Select Case nodeRecord.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "AssYr"
                                                sprSchAMTC_Sheet1.Cells(irow, 0).Text = nodeRecord.ChildNodes(j).InnerText
                                            Case "Gross"
                                                sprSchAMTC_Sheet1.Cells(irow, 1).Text = nodeRecord.ChildNodes(j).InnerText
                                            Case "AmtCreditSetOfEy"
                                                sprSchAMTC_Sheet1.Cells(irow, 2).Text = nodeRecord.ChildNodes(j).InnerText
                                            Case "AmtCreditBalBroughtFwd"
                                                sprSchAMTC_Sheet1.Cells(irow, 3).Text = nodeRecord.ChildNodes(j).InnerText
                                            Case "AmtCreditUtilized"
                                                sprSchAMTC_Sheet1.Cells(irow, 4).Text = nodeRecord.ChildNodes(j).InnerText
                                            Case "BalAmtCreditCarryFwd"
                                                sprSchAMTC_Sheet1.Cells(irow, 5).Text = nodeRecord.ChildNodes(j).InnerText
                                        End Select
                                    End If
                                Next
                                ' The row advances once for each detail record that has children,
                                ' so three records fill rows 7, 8 and 9. An empty record takes no
                                ' row.
                                irow = irow + 1
                            End If
                        Case "CurrAssYr"
                            strAssessmentYear = nodeRecord.InnerText
                        Case "CurrYrAmtCreditFwd"
                            ' Row 13 holds the current year's figures in columns 1 and 5 only.
                            sprSchAMTC_Sheet1.Cells(13, 1).Text = nodeRecord.InnerText
                        Case "CurrYrCreditCarryFwd"
                            sprSchAMTC_Sheet1.Cells(13, 5).Text = nodeRecord.InnerText
                        Case "TotAMTGross"
                            ' Row 14 holds the column totals for columns 1 to 5 of the detail
                            ' rows.
                            sprSchAMTC_Sheet1.Cells(14, 1).Text = nodeRecord.InnerText
                        Case "TotSetOffEys"
                            sprSchAMTC_Sheet1.Cells(14, 2).Text = nodeRecord.InnerText
                        Case "TotBalBF"
                            sprSchAMTC_Sheet1.Cells(14, 3).Text = nodeRecord.InnerText
                        Case "TotAmtCreditUtilisedCY"
                            sprSchAMTC_Sheet1.Cells(14, 4).Text = nodeRecord.InnerText
                        Case "TotBalAMTCreditCF"
                            sprSchAMTC_Sheet1.Cells(14, 5).Text = nodeRecord.InnerText
                        Case "TaxSection115JD"
                            ' Rows 15 and 16 fill only column 5, as rows 0 to 2 do.
                            sprSchAMTC_Sheet1.Cells(15, 5).Text = nodeRecord.InnerText
                        Case "AmtLiabilityAvailable"
                            sprSchAMTC_Sheet1.Cells(16, 5).Text = nodeRecord.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
End Class
