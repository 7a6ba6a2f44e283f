' Loads schedules from an XML return document into the form's spreadsheet grids and text boxes.
' Each routine finds one root element by prefixed name through XPath and the namespace manager,
' then walks its direct children. It strips the prefix from each child's name and dispatches on
' the rest to fixed cells. The routines share only the document, prefix and manager passed in,
' plus the strAssessmentYear field that the Schedule-AMTC import sets. Errors inside each routine
' are suppressed, so a malformed element leaves its cell unchanged instead of stopping the import.
Option Strict Off
Option Explicit On

Imports System.Xml
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public field set only by ImportITRScheduleAMTC in the shown code, from the text of the
    ''' CurrAssYr element; it is not written to any grid.
    ''' </summary>
    Public strAssessmentYear As String

    ''' <summary>
    ''' Fills column 3 of spr80ICIE_Sheet1: rows 0 to 2 for single-state entries, rows 4 to 11 for
    ''' the north-east group and its total, and row 12 for the schedule total; row 3 is never
    ''' written here.
    ''' </summary>
    Private Sub ImportSchedule80_IC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any exception, such as a null reference when an entry lacks the expected nested
        ' children, continues at the next statement, so only that cell is skipped.
        On Error Resume Next
        Dim curNode As XmlNode
        Dim selNode As XmlNode
        ' The XPath matches the prefixed qualified name anywhere in the document and keeps only
        ' the first match; nsmgr must define the prefix, otherwise the call fails, selNode stays
        ' Nothing and the routine exits on the next line.
        selNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If selNode Is Nothing Then Exit Sub
        If selNode.HasChildNodes = True Then
            For intCount As Integer = 0 To selNode.ChildNodes.Count - 1
                curNode = selNode.ChildNodes(intCount)
                If curNode Is Nothing = False Then
                    Dim strNode As String
                    ' Removing the prefix lets the Select compare bare element names, e.g. a
                    ' prefixed DeductInSikkim_Und becomes DeductInSikkim_Und.
                    strNode = curNode.Name.Replace(strVar, "")
                    Select Case strNode
                        ' Matched so that the section code is recognised and ignored; no cell
                        ' receives it.
                        Case "Sch80SectionCode"
                        Case "DeductInSikkim_Und"
                            ' The amount is the text of the first child of the entry's second
                            ' child; if the entry has fewer children the lookup fails and the cell
                            ' keeps its old text.
                            spr80ICIE_Sheet1.Cells(0, 3).Text = curNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductInHimachalP_Und"
                            spr80ICIE_Sheet1.Cells(1, 3).Text = curNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductInUttaranchal_Und"
                            spr80ICIE_Sheet1.Cells(2, 3).Text = curNode.ChildNodes(1).ChildNodes(0).InnerText
                        ' North-east states sit one level deeper, so their children are dispatched
                        ' in a second Select with the same prefix stripping.
                        Case "DeductInNorthEast"
                            If curNode.HasChildNodes = True Then
                                For intNE As Integer = 0 To curNode.ChildNodes.Count - 1
                                    Dim NENode As XmlNode
                                    NENode = curNode.ChildNodes(intNE)
                                    If NENode Is Nothing = False Then
                                        Dim strNENode As String
                                        strNENode = NENode.Name.Replace(strVar, "")
                                        Select Case strNENode
                                            Case "Assam_Und"
                                                spr80ICIE_Sheet1.Cells(4, 3).Text = NENode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "ArunachalPradesh_Und"
                                                spr80ICIE_Sheet1.Cells(5, 3).Text = NENode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Manipur_Und"
                                                spr80ICIE_Sheet1.Cells(6, 3).Text = NENode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Mizoram_Und"
                                                spr80ICIE_Sheet1.Cells(7, 3).Text = NENode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Meghalaya_Und"
                                                spr80ICIE_Sheet1.Cells(8, 3).Text = NENode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Nagaland_Und"
                                                spr80ICIE_Sheet1.Cells(9, 3).Text = NENode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Tripura_Und"
                                                spr80ICIE_Sheet1.Cells(10, 3).Text = NENode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "TotDeductInNorthEast"
                                                ' The group total is a plain element, so its whole
                                                ' InnerText is used rather than a nested child.
                                                spr80ICIE_Sheet1.Cells(11, 3).Text = NENode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "TotSchedule80_IC"
                            ' The overall total goes to row 12, the last row this routine writes.
                            spr80ICIE_Sheet1.Cells(12, 3).Text = curNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub

    '******************Addfunction for Scheduled IT 19.02.2015 ( Deduction vi-Chapter )***************************

    Private Sub ImportScheduleVIA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' Next free row in sprDeduction_Sheet1 for claimed deductions; it advances only when a
        ' positive amount is written.
        Dim intDeductionNodeCount As Integer = 0
        Dim selNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If selNode Is Nothing Then Exit Sub
        If selNode.HasChildNodes = True Then
            For Count As Integer = 0 To selNode.ChildNodes.Count - 1
                Dim curNode As XmlNode = selNode.ChildNodes(Count)
                If curNode Is Nothing = False Then
                    Dim strNode As String = curNode.Name.Replace(strVar, "")
                    Select Case strNode
                        Case "UsrDeductUndChapVIA"
                            If curNode.HasChildNodes = True Then
                                For intCount As Integer = 0 To curNode.ChildNodes.Count - 1
                                    ' Keeps only non-empty child elements that are not one of the
                                    ' four total elements; the totals are handled in the Else
                                    ' branch, where only TotalChapVIADeductions is used.
                                    If ((curNode.ChildNodes(intCount).InnerText <> "") And (curNode.ChildNodes(intCount).Name <> strVar & "TotalChapVIADeductions") And (curNode.ChildNodes(intCount).Name <> strVar & "TotPartBchapterVIA") And (curNode.ChildNodes(intCount).Name <> strVar & "TotPartCchapterVIA") And (curNode.ChildNodes(intCount).Name <> strVar & "TotPartCAandDchapterVIA")) Then
                                        ' Adds one row when the counter reaches the end of the
                                        ' sheet, e.g. RowCount 10 and counter 10 gives 11 rows.
                                        ' This happens before the amount check, so a zero entry
                                        ' can add a row, which the next positive entry then fills.
                                        If intDeductionNodeCount >= sprDeduction_Sheet1.RowCount Then
                                            sprDeduction_Sheet1.RowCount += 1
                                        End If
                                        ' Val reads the leading number of the text, so zero or
                                        ' non-numeric amounts give 0 and add no row.
                                        If (Val(curNode.ChildNodes(intCount).InnerText) > 0) Then
                                            ' The label drops the literal ITRForm:Section prefix,
                                            ' e.g. an element named ITRForm:Section80C shows as
                                            ' 80C; with another prefix the full name stays.
                                            sprDeduction_Sheet1.Cells(intDeductionNodeCount, 0).Text = curNode.ChildNodes(intCount).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(intDeductionNodeCount, 1).Text = curNode.ChildNodes(intCount).InnerText
                                            intDeductionNodeCount += 1
                                        End If
                                    Else
                                        ' Empty elements also reach this branch but match no
                                        ' total, so they are ignored.
                                        If curNode.ChildNodes(intCount).Name = strVar & "TotalChapVIADeductions" Then
                                            txtTotalDeduction.Text = curNode.ChildNodes(intCount).InnerText
                                        End If
                                    End If
                                Next
                            End If
                        ' Allowed amounts are matched against rows already filled from
                        ' UsrDeductUndChapVIA, so that element must come first in the document for
                        ' the column-2 values to find their rows.
                        Case "DeductUndChapVIA"
                            If curNode.HasChildNodes = True Then
                                For intCount As Integer = 0 To curNode.ChildNodes.Count - 1
                                    If ((curNode.ChildNodes(intCount).InnerText <> "") And (curNode.ChildNodes(intCount).Name <> strVar & "TotalChapVIADeductions") And (curNode.ChildNodes(intCount).Name <> strVar & "TotPartBchapterVIA") And (curNode.ChildNodes(intCount).Name <> strVar & "TotPartCchapterVIA") And (curNode.ChildNodes(intCount).Name <> strVar & "TotPartCAandDchapterVIA")) Then
                                        If (Val(curNode.ChildNodes(intCount).InnerText) > 0) Then
                                            ' Linear search over rows 0 to NonEmptyRowCount - 1
                                            ' for a label equal to this section. The first match
                                            ' gets the allowed amount in column 2, and a section
                                            ' with no claimed row is dropped, since no row is
                                            ' added here.
                                            For intOthIncCount As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If (sprDeduction_Sheet1.Cells(intOthIncCount, 0).Text = curNode.ChildNodes(intCount).Name.Replace("ITRForm:Section", "")) Then
                                                    sprDeduction_Sheet1.Cells(intOthIncCount, 2).Text = curNode.ChildNodes(intCount).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    Else
                                        If (curNode.ChildNodes(intCount).Name = strVar & "TotalChapVIADeductions") Then
                                            ' The allowed total goes to a separate text box from
                                            ' the claimed total set in the block above.
                                            txtTotalDeductionAllowable.Text = curNode.ChildNodes(intCount).InnerText
                                        End If
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

    '******************Schedule Import Function ( Schedule-AMT ) 8_02_2015***************************

    Private Sub ImportITRScheduleAMT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Fills column 3 of sprSCHAMT_Sheet1: row 0 holds total income, rows 2 to 5 the section
        ' deductions and their total, and row 6 the tax payable; row 1 is not written here.
        On Error Resume Next
        Dim curNode As XmlNode
        Dim selNode As XmlNode
        selNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If selNode Is Nothing Then Exit Sub
        If selNode.HasChildNodes = True Then
            For intCount As Integer = 0 To selNode.ChildNodes.Count - 1
                curNode = selNode.ChildNodes(intCount)
                If curNode Is Nothing = False Then
                    Dim strNode As String = curNode.Name.Replace(strVar, "")
                    Select Case strNode
                        Case "TotalIncItem11"
                            sprSCHAMT_Sheet1.Cells(0, 3).Text = curNode.InnerText
                        Case "AdjustmentSec115JC"
                            If curNode.HasChildNodes = True Then
                                ' The deduction amounts are direct children of AdjustmentSec115JC,
                                ' so their InnerText is read as is.
                                For intCount1 As Integer = 0 To curNode.ChildNodes.Count - 1
                                    If (curNode.ChildNodes(intCount1) Is Nothing = False) Then
                                        Dim strNode1 As String = curNode.ChildNodes(intCount1).Name.Replace(strVar, "")
                                        Select Case strNode1
                                            Case "DeductClaimSec6A"
                                                sprSCHAMT_Sheet1.Cells(2, 3).Text = curNode.ChildNodes(intCount1).InnerText
                                            Case "DeductClaimSec10AA"
                                                sprSCHAMT_Sheet1.Cells(3, 3).Text = curNode.ChildNodes(intCount1).InnerText
                                            Case "DeductClaimSec35AD"
                                                sprSCHAMT_Sheet1.Cells(4, 3).Text = curNode.ChildNodes(intCount1).InnerText
                                            Case "Total"
                                                sprSCHAMT_Sheet1.Cells(5, 3).Text = curNode.ChildNodes(intCount1).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "AdjustedUnderSec115JC"
                            ' Writes the same cell as the Total case above, so whichever element
                            ' comes later in the document sets row 5.
                            sprSCHAMT_Sheet1.Cells(5, 3).Text = curNode.InnerText
                        Case "TaxPayableUnderSec115JC"
                            sprSCHAMT_Sheet1.Cells(6, 3).Text = curNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub

    '******************Schedule import Function ( Schedule-AMTC) 07_02_2015***************************

    Private Sub ImportITRScheduleAMTC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Fills column 5 rows 0 to 2 and 11 to 12 of sprSchAMTC_Sheet1 with summary figures. Each
        ' year-wise credit entry gets its own row from row 7, and current-year and total rows go
        ' in rows 9 and 10.
        On Error Resume Next
        ' Row index for year-wise credit entries; the first ScheduleAMTC element writes row 7.
        Dim intAMTCCreditCount As Integer = 7
        Dim selNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If selNode Is Nothing Then Exit Sub
        If selNode.HasChildNodes = True Then
            For Count As Integer = 0 To selNode.ChildNodes.Count - 1
                Dim curNode As XmlNode = selNode.ChildNodes(Count)
                If curNode Is Nothing = False Then
                    Dim strNode As String = curNode.Name.Replace(strVar, "")
                    Select Case strNode
                        Case "TaxSection115JC"
                            sprSchAMTC_Sheet1.Cells(0, 5).Text = curNode.InnerText
                        Case "TaxOthProvisions"
                            sprSchAMTC_Sheet1.Cells(1, 5).Text = curNode.InnerText
                        Case "AmtTaxCreditAvailable"
                            sprSchAMTC_Sheet1.Cells(2, 5).Text = curNode.InnerText
                        Case "ScheduleAMTC"
                            If curNode.HasChildNodes = True Then
                                ' Each child maps to a fixed column of the current credit row: 0
                                ' year, 1 credit brought forward, 2 set-off, 3 balance brought
                                ' forward, 4 utilised, 5 balance carried forward.
                                For intCount As Integer = 0 To curNode.ChildNodes.Count - 1
                                    If (curNode.ChildNodes(intCount) Is Nothing = False) Then
                                        Dim strNode_CGSt As String = curNode.ChildNodes(intCount).Name.Replace(strVar, "")
                                        Select Case strNode_CGSt
                                            Case "AssYr"
                                                sprSchAMTC_Sheet1.Cells(intAMTCCreditCount, 0).Text = curNode.ChildNodes(intCount).InnerText '7   Row count
                                            Case "AmtCreditFwd"
                                                sprSchAMTC_Sheet1.Cells(intAMTCCreditCount, 1).Text = curNode.ChildNodes(intCount).InnerText
                                            Case "AmtCreditSetOfEy"
                                                sprSchAMTC_Sheet1.Cells(intAMTCCreditCount, 2).Text = curNode.ChildNodes(intCount).InnerText
                                            Case "AmtCreditBalBroughtFwd"
                                                sprSchAMTC_Sheet1.Cells(intAMTCCreditCount, 3).Text = curNode.ChildNodes(intCount).InnerText
                                            Case "AmtCreditUtilized"
                                                sprSchAMTC_Sheet1.Cells(intAMTCCreditCount, 4).Text = curNode.ChildNodes(intCount).InnerText
                                            Case "BalAmtCreditCarryFwd"
                                                sprSchAMTC_Sheet1.Cells(intAMTCCreditCount, 5).Text = curNode.ChildNodes(intCount).InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next row after each entry, so entries land in rows
                                ' 7, 8 and so on in document order; an entry with no children
                                ' keeps the same row.
                                intAMTCCreditCount += 1
                            End If
                        Case "CurrAssYr"
                            ' Stored in the field instead of a cell, for use outside this routine.
                            strAssessmentYear = curNode.InnerText
                        Case "CurrYrAmtCreditFwd"
                            ' Current-year credit brought forward and carried forward use columns
                            ' 1 and 5 of row 9, the same columns as in the per-year rows.
                            sprSchAMTC_Sheet1.Cells(9, 1).Text = curNode.InnerText
                        Case "CurrYrCreditCarryFwd"
                            sprSchAMTC_Sheet1.Cells(9, 5).Text = curNode.InnerText
                        Case "TotAMTGross"
                            ' Row 10 holds the column totals, with columns 1 to 5 in the same
                            ' order as the per-year rows.
                            sprSchAMTC_Sheet1.Cells(10, 1).Text = curNode.InnerText
                        Case "TotSetOffEys"
                            sprSchAMTC_Sheet1.Cells(10, 2).Text = curNode.InnerText
                        Case "TotBalBF"
                            sprSchAMTC_Sheet1.Cells(10, 3).Text = curNode.InnerText
                        Case "TotAmtCreditUtilisedCY"
                            sprSchAMTC_Sheet1.Cells(10, 4).Text = curNode.InnerText
                        Case "TotBalAMTCreditCF"
                            sprSchAMTC_Sheet1.Cells(10, 5).Text = curNode.InnerText
                        Case "TaxSection115JD"
                            ' Rows 11 and 12 return to column 5, like the summary figures in rows
                            ' 0 to 2.
                            sprSchAMTC_Sheet1.Cells(11, 5).Text = curNode.InnerText
                        Case "AmtLiabilityAvailable"
                            sprSchAMTC_Sheet1.Cells(12, 5).Text = curNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub

End Class
