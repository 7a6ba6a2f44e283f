' Reads two schedule sections from a loaded XML document and copies their values into two
' spreadsheet sheets. Each section is found by element name, with the prefix in strVar and the
' namespace manager nsmgr; both are shared form state and must be set before the call. Each
' child's name, with that prefix removed, picks a fixed target cell, and its text is written
' there. The first section fills column 3 of one sheet. The second fills another sheet, including
' a repeating group written to successive rows, and saves the current assessment year in a form
' field.
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Xml
Imports System.Xml.XPath
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine
Imports System

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only from the CurrAssYr element during import; if that element is absent, it keeps its
    ''' earlier value.
    ''' </summary>
    Dim strAssessmentYear As String

#Region "Import Functions"

    Private Sub ImportITRScheduleAMT_AMTC()
        ' Any runtime error skips the failing statement and carries on, so a failure partway
        ' through leaves the cells already written in place.
        On Error Resume Next
        Dim xform As XmlNode


        Dim xchild As XmlNode
        Dim intCtr As Integer


        ' The "//" XPath searches the whole document, and only the first matching element is used.
        xform = XmlDoc.SelectSingleNode("//" & strVar & "ITRScheduleAMT", nsmgr)
        If xform Is Nothing = False Then
            If xform.HasChildNodes Then
                For i As Integer = 0 To xform.ChildNodes.Count - 1
                    xchild = xform.ChildNodes(i)
                    If xchild Is Nothing = False Then

                        ' Removing the prefix lets each Case compare the bare element name.
                        Select Case xchild.Name.Replace(strVar, "")

                            Case "TotalIncItem11"
                                ' This value is copied as raw text, while the nested and later
                                ' values go through Val.
                                sprSCHAMT_Sheet1.Cells(0, 3).Text = xchild.InnerText

                            Case "AdjustmentSec115JC"
                                If xchild.HasChildNodes Then
                                    For f As Integer = 0 To xchild.ChildNodes.Count - 1
                                        If xchild.ChildNodes.Item(f) Is Nothing = False Then
                                            Select Case xchild.ChildNodes.Item(f).Name.Replace(strVar, "")

                                                Case "DeductClaimSec6A"
                                                    ' Val keeps only a leading number and gives 0 for
                                                    ' text that isn't numeric; for example, "1500abc"
                                                    ' becomes 1500 and "abc" becomes 0.
                                                    sprSCHAMT_Sheet1.Cells(2, 3).Text = Val(xchild.ChildNodes.Item(f).InnerText)

                                                Case "DeductClaimSec10AA"
                                                    sprSCHAMT_Sheet1.Cells(3, 3).Text = Val(xchild.ChildNodes.Item(f).InnerText)

                                                Case "DeductClaimSec35AD"
                                                    sprSCHAMT_Sheet1.Cells(4, 3).Text = Val(xchild.ChildNodes.Item(f).InnerText)

                                                Case "Total"
                                                    sprSCHAMT_Sheet1.Cells(5, 3).Text = Val(xchild.ChildNodes.Item(f).InnerText)
                                            End Select
                                        End If
                                    Next
                                End If

                            Case "AdjustedUnderSec115JC"
                                sprSCHAMT_Sheet1.Cells(6, 3).Text = Val(xchild.InnerText)

                            Case "TaxPayableUnderSec115JC"
                                sprSCHAMT_Sheet1.Cells(7, 3).Text = Val(xchild.InnerText)

                        End Select
                    End If
                Next
            End If
        End If
        ' Repeating credit rows start at sheet row 7; the counter advances only inside the
        ' ScheduleAMTC group below.
        intCtr = 7

        xform = XmlDoc.SelectSingleNode("//" & strVar & "ITRScheduleAMTC", nsmgr)
        ' A missing second section ends the method, whereas a missing first section only skips
        ' that block.
        If xform Is Nothing Then Exit Sub
        If xform.HasChildNodes Then
            For i As Integer = 0 To xform.ChildNodes.Count - 1
                xchild = xform.ChildNodes(i)
                If xchild Is Nothing = False Then

                    Select Case xchild.Name.Replace(strVar, "")

                        Case "TaxSection115JC"
                            sprSchAMTC_Sheet1.Cells(0, 5).Text = Val(xchild.InnerText)

                        Case "TaxSection115JD"
                            ' Row 13 gets raw text, while the other values in column 5 above it go
                            ' through Val.
                            sprSchAMTC_Sheet1.Cells(13, 5).Text = xchild.InnerText

                        Case "TaxOthProvisions"
                            sprSchAMTC_Sheet1.Cells(1, 5).Text = Val(xchild.InnerText)

                        Case "AmtTaxCreditAvailable"
                            sprSchAMTC_Sheet1.Cells(2, 5).Text = Val(xchild.InnerText)

                        Case "ScheduleAMTC"
                            If xchild.HasChildNodes Then
                                ' Child elements are read in document order. Each value in a group
                                ' goes to columns 1 through 5 of the current row, and
                                ' BalAmtCreditCarryFwd closes the row; for example, two complete
                                ' groups fill rows 7 and 8 and leave the counter at 9.
                                For s As Integer = 0 To xchild.ChildNodes.Count - 1
                                    If xchild.ChildNodes(s) Is Nothing = False Then
                                        Select Case xchild.ChildNodes(s).Name.Replace(strVar, "")
                                            ' The assessment year of each repeating row is matched
                                            ' but not written to any cell.
                                            Case "AssYr"

                                            Case "AmtCreditFwd"
                                                sprSchAMTC_Sheet1.Cells(intCtr, 1).Text = xchild.ChildNodes(s).InnerText

                                            Case "AmtCreditSetOfEy"
                                                sprSchAMTC_Sheet1.Cells(intCtr, 2).Text = xchild.ChildNodes(s).InnerText

                                            Case "AmtCreditBalBroughtFwd"
                                                sprSchAMTC_Sheet1.Cells(intCtr, 3).Text = xchild.ChildNodes(s).InnerText

                                            Case "AmtCreditUtilized"
                                                sprSchAMTC_Sheet1.Cells(intCtr, 4).Text = xchild.ChildNodes(s).InnerText

                                            Case "BalAmtCreditCarryFwd"
                                                sprSchAMTC_Sheet1.Cells(intCtr, 5).Text = xchild.ChildNodes(s).InnerText

                                                ' If a group has no BalAmtCreditCarryFwd, the row
                                                ' does not advance, so the next group's values
                                                ' overwrite the same row.
                                                intCtr = intCtr + 1
                                        End Select
                                    End If
                                Next
                            End If

                        Case "CurrAssYr"
                            strAssessmentYear = xchild.InnerText

                        ' Row 11 holds the current-year credit line, written directly rather than
                        ' through the counter.
                        Case "CurrYrAmtCreditFwd"
                            sprSchAMTC_Sheet1.Cells(11, 1).Text = xchild.InnerText

                        Case "CurrYrCreditCarryFwd"
                            sprSchAMTC_Sheet1.Cells(11, 5).Text = xchild.InnerText

                        ' Row 12 holds column totals taken from the document as given; nothing
                        ' here recomputes them from the rows above.
                        Case "TotAMTGross"
                            sprSchAMTC_Sheet1.Cells(12, 1).Text = xchild.InnerText

                        Case "TotSetOffEys"
                            sprSchAMTC_Sheet1.Cells(12, 2).Text = xchild.InnerText

                        Case "TotBalBF"
                            sprSchAMTC_Sheet1.Cells(12, 3).Text = xchild.InnerText

                        Case "TotAmtCreditUtilisedCY"
                            sprSchAMTC_Sheet1.Cells(12, 4).Text = xchild.InnerText

                        Case "TotBalAMTCreditCF"
                            sprSchAMTC_Sheet1.Cells(12, 5).Text = xchild.InnerText

                        Case "AmtLiabilityAvailable"
                            ' Row 14, column 5 receives the available liability amount as raw
                            ' text.
                            sprSchAMTC_Sheet1.Cells(14, 5).Text = xchild.InnerText
                    End Select
                End If
            Next

        End If

    End Sub


#End Region

End Class
