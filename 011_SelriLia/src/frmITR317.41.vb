' Loads tax-schedule values from an XML return into this form's spreadsheet grids and text boxes.
' Each routine finds one schedule's root element anywhere in the document with an XPath made from
' strVar plus the root name, resolved through nsmgr. It then walks that element's direct children,
' strips strVar from each child's name, and copies the matching inner text into fixed cells. On
' Error Resume Next in every routine means a missing or oddly shaped node skips only the failing
' statement, leaving that cell as it was. ImportScheduleVIA depends on element order: claimed
' amounts create rows, and allowed amounts are only placed into rows that already exist.
Imports System.Xml

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills column 3 of the 80-IC grid. Rows 0-2 take the three single-state entries, rows 4-10
    ''' the north-east states, row 11 their total and row 12 the schedule total. Row 3 is never
    ''' written here.
    ''' </summary>
    Private Sub ImportSchedule80_IC(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' If an element has fewer than two children, indexing ChildNodes(1) throws. Execution
        ' resumes at the next statement, so that cell keeps its earlier text instead of the import
        ' stopping.
        On Error Resume Next
        Dim nodeAYG As XmlNode
        ' "//" searches the whole document and returns the first match in document order. strVar
        ' is prepended to the name, so it must carry whatever prefix the names need, and nsmgr
        ' must know that prefix.
        nodeAYG = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If nodeAYG Is Nothing Then
            Exit Sub
        Else
            If nodeAYG.HasChildNodes Then
                For k = 0 To nodeAYG.ChildNodes.Count - 1
                    Dim nodeIncBusi As XmlNode = nodeAYG.ChildNodes(k)
                    If nodeIncBusi IsNot Nothing Then
                        ' Replace removes every occurrence of strVar in the name, not only a
                        ' leading one. The remaining local name is what the cases below compare
                        ' against.
                        Select Case nodeIncBusi.Name.Replace(strVar, "")
                            ' Matched but deliberately left empty, so the section code is read
                            ' past without writing anything.
                            Case "Sch80SectionCode"
                            Case "DeductInSikkim_Und"
                                ' The amount is taken from the first child of the element's second
                                ' child, not from the element's own text. For example, the first
                                ' text node inside ChildNodes(1) goes to cell (0,3).
                                spr80ICIE_Sheet1.Cells(0, 3).Text = nodeIncBusi.ChildNodes(1).ChildNodes(0).InnerText
                            Case "DeductInHimachalP_Und"
                                spr80ICIE_Sheet1.Cells(1, 3).Text = nodeIncBusi.ChildNodes(1).ChildNodes(0).InnerText
                            Case "DeductInUttaranchal_Und"
                                spr80ICIE_Sheet1.Cells(2, 3).Text = nodeIncBusi.ChildNodes(1).ChildNodes(0).InnerText
                            Case "DeductInNorthEast"
                                ' North-east entries are nested one level deeper. Each state child
                                ' is matched the same way and written to rows 4 through 10.
                                If nodeIncBusi.HasChildNodes Then
                                    For p = 0 To nodeIncBusi.ChildNodes.Count - 1
                                        Dim nodeIncInSIL As XmlNode = nodeIncBusi.ChildNodes(p)
                                        If nodeIncInSIL IsNot Nothing Then
                                            Select Case nodeIncInSIL.Name.Replace(strVar, "")
                                                Case "Assam_Und"
                                                    spr80ICIE_Sheet1.Cells(4, 3).Text = nodeIncInSIL.ChildNodes(1).ChildNodes(0).InnerText
                                                Case "ArunachalPradesh_Und"
                                                    spr80ICIE_Sheet1.Cells(5, 3).Text = nodeIncInSIL.ChildNodes(1).ChildNodes(0).InnerText
                                                Case "Manipur_Und"
                                                    spr80ICIE_Sheet1.Cells(6, 3).Text = nodeIncInSIL.ChildNodes(1).ChildNodes(0).InnerText
                                                Case "Mizoram_Und"
                                                    spr80ICIE_Sheet1.Cells(7, 3).Text = nodeIncInSIL.ChildNodes(1).ChildNodes(0).InnerText
                                                Case "Meghalaya_Und"
                                                    spr80ICIE_Sheet1.Cells(8, 3).Text = nodeIncInSIL.ChildNodes(1).ChildNodes(0).InnerText
                                                Case "Nagaland_Und"
                                                    spr80ICIE_Sheet1.Cells(9, 3).Text = nodeIncInSIL.ChildNodes(1).ChildNodes(0).InnerText
                                                Case "Tripura_Und"
                                                    spr80ICIE_Sheet1.Cells(10, 3).Text = nodeIncInSIL.ChildNodes(1).ChildNodes(0).InnerText
                                                Case "TotDeductInNorthEast"
                                                    ' The total is read as the whole InnerText of the
                                                    ' element, unlike the state entries, which dig two
                                                    ' levels down.
                                                    spr80ICIE_Sheet1.Cells(11, 3).Text = nodeIncInSIL.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "TotSchedule80_IC"
                                spr80ICIE_Sheet1.Cells(12, 3).Text = nodeIncBusi.InnerText
                        End Select
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills sprDeduction from two sibling elements. UsrDeductUndChapVIA appends one row per
    ''' claimed section: name in column 0, amount in column 1. DeductUndChapVIA then writes allowed
    ''' amounts into column 2 of rows whose column 0 matches. Each block's TotalChapVIADeductions
    ''' goes to its own text box.
    ''' </summary>
    Private Sub ImportScheduleVIA(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' Holds the 80D user type read from its own element. It is only set if Section80DUsrType
        ' comes before Section80D among the children. Otherwise get80DUserTypeText receives
        ' Nothing.
        Dim TP80D As String
        ' Next free grid row. It advances only when a row is actually written, so skipped zero
        ' amounts leave no gaps.
        Dim nRow As Integer = 0
        Dim nodeAYG As Xml.XmlNode
        nodeAYG = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If nodeAYG Is Nothing Then
            Exit Sub
        Else
            If nodeAYG.HasChildNodes Then
                Dim nodeVIA As Xml.XmlNode
                For i = 0 To nodeAYG.ChildNodes.Count - 1
                    nodeVIA = nodeAYG.ChildNodes(i)
                    If Not nodeVIA Is Nothing Then
                        Select Case nodeVIA.Name.Replace(strVar, "")
                            Case "UsrDeductUndChapVIA"
                                If nodeVIA.HasChildNodes Then
                                    For k = 0 To nodeVIA.ChildNodes.Count - 1
                                        ' Only non-empty, non-total children can become rows. The
                                        ' four total elements and empty elements fall to the Else
                                        ' branch, where only TotalChapVIADeductions is used.
                                        If nodeVIA.ChildNodes(k).InnerText <> "" And nodeVIA.ChildNodes(k).Name <> strVar & "TotalChapVIADeductions" And nodeVIA.ChildNodes(k).Name <> strVar & "TotPartBchapterVIA" And nodeVIA.ChildNodes(k).Name <> strVar & "TotPartCchapterVIA" And nodeVIA.ChildNodes(k).Name <> strVar & "TotPartCAandDchapterVIA" Then
                                            ' Grows the grid one row at a time on demand. For
                                            ' example, with RowCount 5 and nRow 5, RowCount
                                            ' becomes 6 before row 5 is written.
                                            If nRow >= sprDeduction_Sheet1.RowCount Then
                                                sprDeduction_Sheet1.RowCount += 1
                                            End If
                                            ' These comparisons use the literal "ITRForm:" prefix
                                            ' rather than strVar, so they match only when the
                                            ' document uses exactly that prefix.
                                            If nodeVIA.ChildNodes(k).Name = "ITRForm:Section80DUsrType" Then
                                                TP80D = nodeVIA.ChildNodes(k).InnerText
                                            ElseIf nodeVIA.ChildNodes(k).Name = "ITRForm:Section80D" Then
                                                ' Stripping "ITRForm:Section" leaves the section
                                                ' label, here "80D". The later DeductUndChapVIA pass
                                                ' searches column 0 for the same label.
                                                sprDeduction_Sheet1.Cells(nRow, 0).Text = nodeVIA.ChildNodes(k).Name.Replace("ITRForm:Section", "")
                                                sprDeduction_Sheet1.Cells(nRow, 1).Text = nodeVIA.ChildNodes(k).InnerText
                                                ' Section 80D is written whenever its text is
                                                ' non-empty, even if zero. The row also gets the
                                                ' extra per-row setup and the user-type text in
                                                ' column 3.
                                                TPITRMod1.Set80DCellTypeText(nRow, sprDeduction_Sheet1)
                                                sprDeduction_Sheet1.Cells(nRow, 3).Text = TPITRMod1.get80DUserTypeText(TP80D)
                                                nRow += 1
                                            Else
                                                ' Val reads the leading number. For example, "1500"
                                                ' adds a row, while "0" or non-numeric text gives 0
                                                ' and adds none.
                                                If Val(nodeVIA.ChildNodes(k).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(nRow, 0).Text = nodeVIA.ChildNodes(k).Name.Replace("ITRForm:Section", "")
                                                    sprDeduction_Sheet1.Cells(nRow, 1).Text = nodeVIA.ChildNodes(k).InnerText
                                                    nRow += 1
                                                End If
                                            End If
                                        Else
                                            If nodeVIA.ChildNodes(k).Name = strVar & "TotalChapVIADeductions" Then
                                                txtTotalDeduction.Text = nodeVIA.ChildNodes(k).InnerText
                                            End If
                                        End If
                                    Next
                                End If
                            ' Adds no rows. An allowed amount whose section label has no matching
                            ' row from the claimed pass is dropped.
                            Case "DeductUndChapVIA"
                                If nodeVIA.HasChildNodes Then
                                    For l = 0 To nodeVIA.ChildNodes.Count - 1
                                        If nodeVIA.ChildNodes(l).InnerText <> "" And nodeVIA.ChildNodes(l).Name <> strVar & "TotalChapVIADeductions" And nodeVIA.ChildNodes(l).Name <> strVar & "TotPartBchapterVIA" And nodeVIA.ChildNodes(l).Name <> strVar & "TotPartCchapterVIA" And nodeVIA.ChildNodes(l).Name <> strVar & "TotPartCAandDchapterVIA" Then
                                            If Val(nodeVIA.ChildNodes(l).InnerText) > 0 Then
                                                ' Scans only rows holding data. Exit For leaves just
                                                ' this row loop at the first match, and the loop
                                                ' over child elements continues.
                                                For row = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(row, 0).Text = nodeVIA.ChildNodes(l).Name.Replace("ITRForm:Section", "") Then
                                                        sprDeduction_Sheet1.Cells(row, 2).Text = nodeVIA.ChildNodes(l).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            End If
                                        Else
                                            If nodeVIA.ChildNodes(l).Name = strVar & "TotalChapVIADeductions" Then
                                                ' Grand total of allowable deductions, kept apart
                                                ' from the claimed total stored in
                                                ' txtTotalDeduction.
                                                txtTotalDeductionAllowable.Text = nodeVIA.ChildNodes(l).InnerText
                                            End If
                                        End If
                                    Next
                                End If
                        End Select

                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills column 3 of sprSCHAMT. Rows are 0 for the income item, 2-4 for the section 115JC
    ''' deduction claims, 5 for the adjustment, and 6 for tax payable. Row 5 is written both by the
    ''' nested Total and by AdjustedUnderSec115JC, so whichever comes later in the document stays.
    ''' </summary>
    Private Sub ImportITRScheduleAMT(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim nodeAYG As XmlNode
        nodeAYG = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If nodeAYG Is Nothing Then
            Exit Sub
        Else
            If nodeAYG.HasChildNodes Then
                For k = 0 To nodeAYG.ChildNodes.Count - 1
                    Dim nodeIncBusi As XmlNode = nodeAYG.ChildNodes(k)
                    If nodeIncBusi IsNot Nothing Then
                        Select Case nodeIncBusi.Name.Replace(strVar, "")
                            Case "TotalIncItem11"
                                sprSCHAMT_Sheet1.Cells(0, 3).Text = nodeIncBusi.InnerText
                            Case "AdjustmentSec115JC"
                                If nodeIncBusi.HasChildNodes Then
                                    ' The nested children are matched with the same
                                    ' strVar-stripping rule as the outer level.
                                    For p = 0 To nodeIncBusi.ChildNodes.Count - 1
                                        If nodeIncBusi.ChildNodes(p) IsNot Nothing Then
                                            Select Case nodeIncBusi.ChildNodes(p).Name.Replace(strVar, "")
                                                Case "DeductClaimSec6A"
                                                    sprSCHAMT_Sheet1.Cells(2, 3).Text = nodeIncBusi.ChildNodes(p).InnerText
                                                Case "DeductClaimSec10AA"
                                                    sprSCHAMT_Sheet1.Cells(3, 3).Text = nodeIncBusi.ChildNodes(p).InnerText
                                                Case "DeductClaimSec35AD"
                                                    sprSCHAMT_Sheet1.Cells(4, 3).Text = nodeIncBusi.ChildNodes(p).InnerText
                                                Case "Total"
                                                    sprSCHAMT_Sheet1.Cells(5, 3).Text = nodeIncBusi.ChildNodes(p).InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "AdjustedUnderSec115JC"
                                ' Same cell as the nested Total above.
                                sprSCHAMT_Sheet1.Cells(5, 3).Text = nodeIncBusi.InnerText
                            Case "TaxPayableUnderSec115JC"
                                sprSCHAMT_Sheet1.Cells(6, 3).Text = nodeIncBusi.InnerText
                        End Select
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills sprSchAMTC16. Single-value fields go to column 5 of rows 0-2, 13 and 14. Each
    ''' ScheduleAMTC element becomes its own row starting at row 7, with its six fields in columns
    ''' 0-5. The current-year values go to row 11 and the totals to row 12.
    ''' </summary>
    Private Sub ImportScheduleAMTC16(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim nodeAYG As Xml.XmlNode
        ' Row for the next ScheduleAMTC entry. Repeated entries fill rows 7, 8, 9 and so on, in
        ' document order.
        Dim rowk As Integer = 7
        nodeAYG = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If nodeAYG Is Nothing Then
            Exit Sub
        Else
            If nodeAYG.HasChildNodes Then
                Dim nodeAMT As Xml.XmlNode
                For i = 0 To nodeAYG.ChildNodes.Count - 1
                    nodeAMT = nodeAYG.ChildNodes(i)
                    If Not nodeAMT Is Nothing Then
                        Select Case nodeAMT.Name.Replace(strVar, "")

                            Case "TaxSection115JC"
                                sprSchAMTC16_Sheet1.Cells(0, 5).Text = nodeAMT.InnerText
                            Case "TaxOthProvisions"
                                sprSchAMTC16_Sheet1.Cells(1, 5).Text = nodeAMT.InnerText
                            Case "AmtTaxCreditAvailable"
                                sprSchAMTC16_Sheet1.Cells(2, 5).Text = nodeAMT.InnerText
                            Case "ScheduleAMTC"
                                If nodeAMT.HasChildNodes Then
                                    For p = 0 To nodeAMT.ChildNodes.Count - 1
                                        If Not nodeAMT.ChildNodes(p) Is Nothing Then
                                            Select Case nodeAMT.ChildNodes(p).Name.Replace(strVar, "")

                                                Case "AssYr"
                                                    ' Fields of one entry share the row rowk. If a field
                                                    ' is repeated inside one entry, the later value
                                                    ' overwrites the earlier.
                                                    sprSchAMTC16_Sheet1.Cells(rowk, 0).Text = nodeAMT.ChildNodes(p).InnerText
                                                Case "AmtCreditFwd"
                                                    sprSchAMTC16_Sheet1.Cells(rowk, 1).Text = nodeAMT.ChildNodes(p).InnerText
                                                Case "AmtCreditSetOfEy"
                                                    sprSchAMTC16_Sheet1.Cells(rowk, 2).Text = nodeAMT.ChildNodes(p).InnerText
                                                Case "AmtCreditBalBroughtFwd"
                                                    sprSchAMTC16_Sheet1.Cells(rowk, 3).Text = nodeAMT.ChildNodes(p).InnerText
                                                Case "AmtCreditUtilized"
                                                    sprSchAMTC16_Sheet1.Cells(rowk, 4).Text = nodeAMT.ChildNodes(p).InnerText
                                                Case "BalAmtCreditCarryFwd"
                                                    sprSchAMTC16_Sheet1.Cells(rowk, 5).Text = nodeAMT.ChildNodes(p).InnerText
                                            End Select
                                        End If
                                    Next
                                    ' Advances only after an entry that has children, so an empty
                                    ' ScheduleAMTC element uses no row.
                                    rowk = rowk + 1
                                End If
                            Case "CurrAssYr"
                                ' Not shown in the grid. It is stored in the form-level
                                ' strAssessmentYear for use elsewhere in this class.
                                strAssessmentYear = nodeAMT.InnerText
                            Case "CurrYrAmtCreditFwd"
                                sprSchAMTC16_Sheet1.Cells(11, 1).Text = nodeAMT.InnerText
                            Case "CurrYrCreditCarryFwd"
                                sprSchAMTC16_Sheet1.Cells(11, 5).Text = nodeAMT.InnerText
                            Case "TotAMTGross"
                                ' Row 12 holds the column totals, aligned with the per-year
                                ' columns 1-5 above it.
                                sprSchAMTC16_Sheet1.Cells(12, 1).Text = nodeAMT.InnerText
                            Case "TotSetOffEys"
                                sprSchAMTC16_Sheet1.Cells(12, 2).Text = nodeAMT.InnerText
                            Case "TotBalBF"
                                sprSchAMTC16_Sheet1.Cells(12, 3).Text = nodeAMT.InnerText
                            Case "TotAmtCreditUtilisedCY"
                                sprSchAMTC16_Sheet1.Cells(12, 4).Text = nodeAMT.InnerText
                            Case "TotBalAMTCreditCF"
                                sprSchAMTC16_Sheet1.Cells(12, 5).Text = nodeAMT.InnerText
                            Case "TaxSection115JD"
                                sprSchAMTC16_Sheet1.Cells(13, 5).Text = nodeAMT.InnerText
                            Case "AmtLiabilityAvailable"
                                sprSchAMTC16_Sheet1.Cells(14, 5).Text = nodeAMT.InnerText
                        End Select
                    End If
                Next
            End If
        End If
    End Sub
End Class
