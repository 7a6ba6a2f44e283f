' Fills spreadsheet grids and text boxes on the form from an XML document that is already loaded,
' with one method per schedule. Each method finds its root element with an XPath built from a
' namespace prefix and a root name. It then walks the direct children, strips the prefix from each
' element name and uses a Select Case to choose the target cell, going one level deeper the same
' way for grouped elements. Unmatched elements are ignored. The two passes in ImportScheduleVIA
' share the deduction grid: the first adds a row for each positive section amount and the second
' finds rows by section label, so rows exist for the second pass only if the user-claimed group
' comes earlier in the document.
Imports System.Xml

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the amounts under the 80-IC root into column 3 of spr80ICIE_Sheet1. Rows 0 to 2 hold
    ''' the top-level entries, rows 4 to 11 the grouped entries, and row 12 the overall total; this
    ''' method never writes row 3.
    ''' </summary>
    Private Sub ImportSchedule80_IC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' Any exception, such as a missing child node, skips only the failing statement, so a
        ' malformed entry leaves its cell unchanged and the rest is still imported.
        On Error Resume Next
        Dim XmlNode_Doc As XmlNode
        ' With strVar "ITRForm:" and RootNodeName "ScheduleVIA", the path is
        ' "//ITRForm:ScheduleVIA", which finds the first such element anywhere in the document;
        ' nsmgr must map that prefix for the query to work.
        XmlNode_Doc = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' Returns when the root is absent, including when the query itself failed and the error
        ' was skipped, leaving XmlNode_Doc as Nothing.
        If XmlNode_Doc Is Nothing Then
            Exit Sub
        End If

        If XmlNode_Doc.HasChildNodes Then
            Dim i As Integer
            Dim XmlChildNode As XmlNode
            For i = 0 To XmlNode_Doc.ChildNodes.Count - 1
                XmlChildNode = XmlNode_Doc.ChildNodes(i)
                If XmlChildNode Is Nothing Then
                Else
                    ' Replace removes every occurrence of the prefix from the name, so the Case
                    ' labels are unprefixed element names.
                    Select Case XmlChildNode.Name.Replace(strVar, "")
                        ' Matched only so that it writes nothing.
                        Case "Sch80SectionCode"
                        Case "DeductInSikkim_Und"
                            ' The value is the text of the first child of the second child; the
                            ' entry's first child is not read.
                            Me.spr80ICIE_Sheet1.Cells(0, 3).Text = XmlChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductInHimachalP_Und"
                            Me.spr80ICIE_Sheet1.Cells(1, 3).Text = XmlChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductInUttaranchal_Und"
                            Me.spr80ICIE_Sheet1.Cells(2, 3).Text = XmlChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        ' The grouped entries sit one level deeper, and each uses the same
                        ' second-child, first-child layout, except the group total.
                        Case "DeductInNorthEast"
                            If XmlChildNode.HasChildNodes Then
                                Dim k As Integer
                                Dim XmlSubChildNode As XmlNode
                                For k = 0 To XmlChildNode.ChildNodes.Count - 1
                                    XmlSubChildNode = XmlChildNode.ChildNodes(k)
                                    If XmlSubChildNode Is Nothing Then
                                    Else
                                        Select Case XmlSubChildNode.Name.Replace(strVar, "")
                                            Case "Assam_Und"
                                                Me.spr80ICIE_Sheet1.Cells(4, 3).Text = XmlSubChildNode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "ArunachalPradesh_Und"
                                                Me.spr80ICIE_Sheet1.Cells(5, 3).Text = XmlSubChildNode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Manipur_Und"
                                                Me.spr80ICIE_Sheet1.Cells(6, 3).Text = XmlSubChildNode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Mizoram_Und"
                                                Me.spr80ICIE_Sheet1.Cells(7, 3).Text = XmlSubChildNode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Meghalaya_Und"
                                                Me.spr80ICIE_Sheet1.Cells(8, 3).Text = XmlSubChildNode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Nagaland_Und"
                                                Me.spr80ICIE_Sheet1.Cells(9, 3).Text = XmlSubChildNode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Tripura_Und"
                                                Me.spr80ICIE_Sheet1.Cells(10, 3).Text = XmlSubChildNode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "TotDeductInNorthEast"
                                                ' The group total is the whole inner text of its
                                                ' element, not a nested child.
                                                Me.spr80ICIE_Sheet1.Cells(11, 3).Text = XmlSubChildNode.InnerText

                                        End Select
                                    End If
                                Next
                            End If
                        Case "TotSchedule80_IC"
                            Me.spr80ICIE_Sheet1.Cells(12, 3).Text = XmlChildNode.InnerText
                    End Select
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Fills sprDeduction_Sheet1 from two groups under the root. Column 0 gets section labels,
    ''' column 1 the user-claimed amounts and column 2 the allowed amounts. The matching group
    ''' totals go to txtTotalDeduction and txtTotalDeductionAllowable.
    ''' </summary>
    Private Sub ImportScheduleVIA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        On Error Resume Next

        ' Next free grid row for the first pass. It advances only when a row is actually written,
        ' so skipped entries leave no gaps.
        Dim ctr As Integer = 0
        Dim XmlNode_Doc As XmlNode
        XmlNode_Doc = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XmlNode_Doc Is Nothing Then
            Exit Sub
        End If

        If XmlNode_Doc.HasChildNodes Then
            Dim XmlChildNode As XmlNode
            Dim i As Integer
            For i = 0 To XmlNode_Doc.ChildNodes.Count - 1
                XmlChildNode = XmlNode_Doc.ChildNodes.Item(i)
                If XmlChildNode Is Nothing Then
                Else
                    Select Case XmlChildNode.Name.Replace(strVar, "")
                        Case "UsrDeductUndChapVIA"
                            If XmlChildNode.HasChildNodes Then
                                Dim k As Integer
                                Dim XmlSubChildNode As XmlNode
                                For k = 0 To XmlChildNode.ChildNodes.Count - 1
                                    ' Non-empty entries other than the four total elements are
                                    ' treated as individual sections. Because VB And does not
                                    ' short-circuit, every test is evaluated.
                                    If XmlChildNode.ChildNodes(k).InnerText <> "" And XmlChildNode.ChildNodes(k).Name <> strVar & "TotalChapVIADeductions" And XmlChildNode.ChildNodes(k).Name <> strVar & "TotPartBchapterVIA" And XmlChildNode.ChildNodes(k).Name <> strVar & "TotPartCchapterVIA" And XmlChildNode.ChildNodes(k).Name <> strVar & "TotPartCAandDchapterVIA" Then
                                        ' Adds one row whenever the counter reaches the current
                                        ' row count, so the grid grows to fit any number of
                                        ' sections.
                                        If ctr >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                                        ' Val reads the leading number, so "0", text, or a
                                        ' negative value is skipped. For example, "1500" gives
                                        ' 1500 and is written.
                                        If Val(XmlChildNode.ChildNodes(k).InnerText) > 0 Then
                                            ' The label is the element name with the literal
                                            ' "ITRForm:Section" removed. For example,
                                            ' "ITRForm:Section80C" becomes "80C", which the second
                                            ' pass matches against.
                                            sprDeduction_Sheet1.Cells(ctr, 0).Text = XmlChildNode.ChildNodes(k).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(ctr, 1).Text = XmlChildNode.ChildNodes(k).InnerText
                                            ctr += 1
                                        End If
                                    Else
                                        ' Only the overall total is kept. The Part B, Part C and
                                        ' Part CA-and-D totals reach this branch but write
                                        ' nothing.
                                        If XmlChildNode.ChildNodes(k).Name = strVar & "TotalChapVIADeductions" Then txtTotalDeduction.Text = XmlChildNode.ChildNodes(k).InnerText
                                    End If
                                Next
                            End If
                        ' Second pass. Each allowed amount is placed beside the row with the same
                        ' label, and sections with no row from the first pass are dropped.
                        Case "DeductUndChapVIA"
                            If XmlChildNode.HasChildNodes Then
                                Dim k = 0
                                Dim XmlSubChildNode As XmlNode
                                For k = 0 To XmlChildNode.ChildNodes.Count - 1
                                    If XmlChildNode.ChildNodes(k).InnerText <> "" And XmlChildNode.ChildNodes(k).Name <> strVar & "TotalChapVIADeductions" And XmlChildNode.ChildNodes(k).Name <> strVar & "TotPartBchapterVIA" And XmlChildNode.ChildNodes(k).Name <> strVar & "TotPartCchapterVIA" And XmlChildNode.ChildNodes(k).Name <> strVar & "TotPartCAandDchapterVIA" Then
                                        If Val(XmlChildNode.ChildNodes(k).InnerText) > 0 Then
                                            ' Searches only the first NonEmptyRowCount rows and
                                            ' stops at the first row whose label matches.
                                            For j = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(j, 0).Text = XmlChildNode.ChildNodes(k).Name.Replace("ITRForm:Section", "") Then
                                                    sprDeduction_Sheet1.Cells(j, 2).Text = XmlChildNode.ChildNodes(k).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    Else
                                        If XmlChildNode.ChildNodes(k).Name = strVar & "TotalChapVIADeductions" Then
                                            txtTotalDeductionAllowable.Text = XmlChildNode.ChildNodes(k).InnerText
                                        End If
                                    End If
                                Next
                            End If

                    End Select
                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Fills column 3 of sprSCHAMT_Sheet1 with the top-level amounts and the three grouped claims.
    ''' This method never writes row 1.
    ''' </summary>
    Private Sub ImportITRScheduleAMT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        On Error Resume Next
        Dim XmlNode_Doc As XmlNode
        XmlNode_Doc = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XmlNode_Doc Is Nothing Then
            Exit Sub
        End If

        If XmlNode_Doc.HasChildNodes Then
            Dim i As Integer
            Dim XmlChildNode As XmlNode
            For i = 0 To XmlNode_Doc.ChildNodes.Count - 1
                XmlChildNode = XmlNode_Doc.ChildNodes(i)
                If XmlChildNode Is Nothing Then
                Else
                    Select Case XmlChildNode.Name.Replace(strVar, "")
                        Case "TotalIncItem11"
                            Me.sprSCHAMT_Sheet1.Cells(0, 3).Text = XmlChildNode.InnerText
                        ' Each grouped claim is read from its element's full inner text and placed
                        ' in rows 2 to 4, with the group total in row 5.
                        Case "AdjustmentSec115JC"
                            If XmlChildNode.HasChildNodes Then
                                Dim k = 0
                                Dim XmlSubChildNode As XmlNode
                                For k = 0 To XmlChildNode.ChildNodes.Count - 1
                                    If Not XmlChildNode.ChildNodes(k) Is Nothing Then
                                        Select Case XmlChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "DeductClaimSec6A"
                                                Me.sprSCHAMT_Sheet1.Cells(2, 3).Text = XmlChildNode.ChildNodes(k).InnerText
                                            Case "DeductClaimSec10AA"
                                                Me.sprSCHAMT_Sheet1.Cells(3, 3).Text = XmlChildNode.ChildNodes(k).InnerText
                                            Case "DeductClaimSec35AD"
                                                Me.sprSCHAMT_Sheet1.Cells(4, 3).Text = XmlChildNode.ChildNodes(k).InnerText
                                            Case "Total"
                                                Me.sprSCHAMT_Sheet1.Cells(5, 3).Text = XmlChildNode.ChildNodes(k).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Writes the same cell as the grouped "Total" above, so whichever element
                        ' comes later in the document decides the final value.
                        Case "AdjustedUnderSec115JC"
                            Me.sprSCHAMT_Sheet1.Cells(5, 3).Text = XmlChildNode.InnerText
                        Case "TaxPayableUnderSec115JC"
                            Me.sprSCHAMT_Sheet1.Cells(6, 3).Text = XmlChildNode.InnerText
                    End Select

                End If

            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills sprSchAMTC16_Sheet1: single values in column 5 of rows 0 to 2 and 12 to 13, per-year
    ''' credit rows from row 7 on, current-year figures in row 10 and column totals in row 11.
    ''' </summary>
    Private Sub ImportScheduleAMTC16(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        On Error Resume Next
        ' Per-year entries start at row 7. For example, three entries fill rows 7, 8 and 9.
        Dim ctr As Integer = 7
        Dim XmlNode_Doc As XmlNode
        XmlNode_Doc = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XmlNode_Doc Is Nothing Then
            Exit Sub
        End If
        If XmlNode_Doc.HasChildNodes Then
            Dim i As Integer
            Dim XmlChildNode As XmlNode
            For i = 0 To XmlNode_Doc.ChildNodes.Count - 1
                XmlChildNode = XmlNode_Doc.ChildNodes.Item(i)
                If XmlChildNode Is Nothing Then
                Else
                    Select Case XmlChildNode.Name.Replace(strVar, "")
                        Case "TaxSection115JC"
                            Me.sprSchAMTC16_Sheet1.Cells(0, 5).Text = XmlChildNode.InnerText
                        Case "TaxOthProvisions"
                            Me.sprSchAMTC16_Sheet1.Cells(1, 5).Text = XmlChildNode.InnerText
                        Case "AmtTaxCreditAvailable"
                            Me.sprSchAMTC16_Sheet1.Cells(2, 5).Text = XmlChildNode.InnerText
                        Case "ScheduleAMTC"
                            If XmlChildNode.HasChildNodes Then
                                Dim k = 0
                                Dim XmlSubChildNode As XmlNode
                                ' The child elements of one entry map to columns 0 to 5 of the
                                ' same row.
                                For k = 0 To XmlChildNode.ChildNodes.Count - 1
                                    If Not XmlChildNode.ChildNodes(k) Is Nothing Then
                                        Select Case XmlChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "AssYr"
                                                Me.sprSchAMTC16_Sheet1.Cells(ctr, 0).Text = XmlChildNode.ChildNodes(k).InnerText
                                            Case "AmtCreditFwd"
                                                Me.sprSchAMTC16_Sheet1.Cells(ctr, 1).Text = XmlChildNode.ChildNodes(k).InnerText
                                            Case "AmtCreditSetOfEy"
                                                Me.sprSchAMTC16_Sheet1.Cells(ctr, 2).Text = XmlChildNode.ChildNodes(k).InnerText
                                            Case "AmtCreditBalBroughtFwd"
                                                Me.sprSchAMTC16_Sheet1.Cells(ctr, 3).Text = XmlChildNode.ChildNodes(k).InnerText
                                            Case "AmtCreditUtilized"
                                                Me.sprSchAMTC16_Sheet1.Cells(ctr, 4).Text = XmlChildNode.ChildNodes(k).InnerText
                                            Case "BalAmtCreditCarryFwd"
                                                Me.sprSchAMTC16_Sheet1.Cells(ctr, 5).Text = XmlChildNode.ChildNodes(k).InnerText
                                        End Select
                                    End If
                                Next
                                ' Advances only after an entry that has children, so empty entries
                                ' do not use up a row.
                                ctr = ctr + 1

                            End If
                        Case "CurrAssYr"
                            ' Stored in the form-level strAssessmentYear rather than in a grid
                            ' cell.
                            strAssessmentYear = XmlChildNode.InnerText
                        Case "CurrYrAmtCreditFwd"
                            Me.sprSchAMTC16_Sheet1.Cells(10, 1).Text = XmlChildNode.InnerText
                        Case "CurrYrCreditCarryFwd"
                            Me.sprSchAMTC16_Sheet1.Cells(10, 5).Text = XmlChildNode.InnerText
                        Case "TotAMTGross"
                            Me.sprSchAMTC16_Sheet1.Cells(11, 1).Text = XmlChildNode.InnerText
                        Case "TotSetOffEys"
                            Me.sprSchAMTC16_Sheet1.Cells(11, 2).Text = XmlChildNode.InnerText
                        Case "TotBalBF"
                            Me.sprSchAMTC16_Sheet1.Cells(11, 3).Text = XmlChildNode.InnerText
                        Case "TotAmtCreditUtilisedCY"
                            Me.sprSchAMTC16_Sheet1.Cells(11, 4).Text = XmlChildNode.InnerText
                        Case "TotBalAMTCreditCF"
                            Me.sprSchAMTC16_Sheet1.Cells(11, 5).Text = XmlChildNode.InnerText
                        Case "TaxSection115JD"
                            Me.sprSchAMTC16_Sheet1.Cells(12, 5).Text = XmlChildNode.InnerText
                        Case "AmtLiabilityAvailable"
                            Me.sprSchAMTC16_Sheet1.Cells(13, 5).Text = XmlChildNode.InnerText
                    End Select
                End If
            Next
        End If

    End Sub

End Class
