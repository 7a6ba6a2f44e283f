' Loads deduction schedules from the parsed XML return held in XmlDoc into the form's grids and
' total boxes. Each block finds the first element of a given name anywhere in the document, walks
' its direct children, and uses the child's name without the strVar prefix to choose a fixed cell.
' Both methods run under On Error Resume Next, so a malformed or missing nested node skips only
' the failing statement. ImportScheduleVIA fills deduction rows from the claimed block, matches
' allowed amounts back to those rows by name, and then calls the grid's change handler.
Imports System.Xml
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    Private Sub ImportSchedule80IA_80IB_80IC()
        ' If a child has fewer nodes than an indexer expects, the failing statement is skipped and
        ' the loop moves on, so that cell keeps its previous value.
        On Error Resume Next
        Dim index As Integer = 1
        Dim parentNode As Xml.XmlNode = Nothing
        ' The "//" query searches the whole document and returns only the first match. strVar is
        ' joined in front of the name as its prefix, and nsmgr resolves that prefix.
        parentNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IA", nsmgr)
        If Not parentNode Is Nothing Then
            If (parentNode.HasChildNodes = True) Then
                Dim cn As Integer
                For cn = 0 To parentNode.ChildNodes.Count - 1
                    Dim childNode As Xml.XmlNode = parentNode.ChildNodes(cn)
                    If (Not childNode Is Nothing) Then
                        ' Name includes the prefix, so removing strVar leaves the local name that
                        ' the case labels expect. Names with no matching label are ignored.
                        Select Case childNode.Name.Replace(strVar, "")
                            ' The section code has an empty branch, so it is passed over without
                            ' writing any cell.
                            Case "Sch80SectionCode"
                            Case "DeductUs80_IA_4_i"
                                ' The amount sits two levels down, in the first child of the
                                ' element's second child. Val reads the leading number, so "1500"
                                ' gives 1500, "12ab" gives 12 and empty text gives 0. Column 2
                                ' holds the amount for each row.
                                sprSch80IA_Sheet1.Cells(0, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductUs80_IA_4_ii"
                                sprSch80IA_Sheet1.Cells(1, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductUs80_IA_4_iii"
                                sprSch80IA_Sheet1.Cells(2, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductUs80_IA_4_iv"
                                sprSch80IA_Sheet1.Cells(3, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductUs80_IA_4_v"
                                sprSch80IA_Sheet1.Cells(4, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "TotSchedule80_IA"
                                ' The schedule total is a leaf element, so its whole InnerText is
                                ' parsed rather than a nested child.
                                sprSch80IA_Sheet1.Cells(5, 2).Value = Val(childNode.InnerText)
                        End Select
                    End If
                Next
            End If
        End If
        index = 1
        ' Same pattern as 80-IA, filling rows 0 to 11 of the 80-IB sheet. No total row is read for
        ' this schedule.
        parentNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IB", nsmgr)
        If Not parentNode Is Nothing Then
            If (parentNode.HasChildNodes = True) Then
                Dim cn As Integer
                For cn = 0 To parentNode.ChildNodes.Count - 1
                    Dim childNode As Xml.XmlNode = parentNode.ChildNodes(cn)
                    If (Not childNode Is Nothing) Then
                        Select Case childNode.Name.Replace(strVar, "")
                            Case "Sch80SectionCode"
                            Case "DeductJKLocUs80_IB_4_Und"
                                sprSch80IB_Sheet1.Cells(0, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductBackStatesUs80_IB_4_Und"
                                sprSch80IB_Sheet1.Cells(1, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductBackDisttUs80_IB_5_Und"
                                sprSch80IB_Sheet1.Cells(2, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductMultiplexUs80_IB_7A_Und"
                                sprSch80IB_Sheet1.Cells(3, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductConvCentUs80_IB_7B_Und"
                                sprSch80IB_Sheet1.Cells(4, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductMinOilUs80_IB_9_Und"
                                sprSch80IB_Sheet1.Cells(5, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductHousUs80_IB_10_Und"
                                sprSch80IB_Sheet1.Cells(6, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductColdChainUs80_IB_11_Und"
                                sprSch80IB_Sheet1.Cells(7, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductFruitVegUs80_IB_11A_Und"
                                sprSch80IB_Sheet1.Cells(8, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductFoodGrainUs80_IB_11A_Und"
                                sprSch80IB_Sheet1.Cells(9, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductRurHospUs80_IB_11B_Und"
                                sprSch80IB_Sheet1.Cells(10, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductHospAnyAreaUs80IB_11C_Und"
                                sprSch80IB_Sheet1.Cells(11, 2).Value = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                        End Select
                    End If
                Next
            End If
        End If
        ' This is the last schedule, so when it is absent the method can simply return.
        parentNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IC", nsmgr)
        If parentNode Is Nothing Then
            Exit Sub
        End If
        If (parentNode.HasChildNodes = True) Then
            Dim cn As Integer
            For cn = 0 To parentNode.ChildNodes.Count - 1
                Dim childNode As Xml.XmlNode = parentNode.ChildNodes(cn)
                If (Not childNode Is Nothing) Then
                    Select Case childNode.Name.Replace(strVar, "")
                        Case "Sch80SectionCode"
                        Case "DeductInSikkim_Und"
                            ' Assigning the numeric Val result to Text stores its string form, so
                            ' 2500 appears as "2500".
                            spr80ICIE_Sheet1.Cells(0, 2).Text = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductInHimachalP_Und"
                            spr80ICIE_Sheet1.Cells(1, 2).Text = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductInUttaranchal_Und"
                            spr80ICIE_Sheet1.Cells(2, 2).Text = Val(childNode.ChildNodes(1).ChildNodes(0).InnerText)
                        ' The north-east states are nested one level deeper. They fill rows 4 to
                        ' 10, and their subtotal fills row 11. Row 3 is not written by this code.
                        Case "DeductInNorthEast"
                            If (childNode.HasChildNodes = True) Then
                                Dim cn1 As Integer
                                For cn1 = 0 To childNode.ChildNodes.Count - 1
                                    Dim childNode1 As Xml.XmlNode = childNode.ChildNodes(cn1)
                                    If (Not childNode1 Is Nothing) Then
                                        Select Case childNode1.Name.Replace(strVar, "")
                                            Case "Assam_Und"
                                                spr80ICIE_Sheet1.Cells(4, 2).Text = Val(childNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "ArunachalPradesh_Und"
                                                spr80ICIE_Sheet1.Cells(5, 2).Text = Val(childNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Manipur_Und"
                                                spr80ICIE_Sheet1.Cells(6, 2).Text = Val(childNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Mizoram_Und"
                                                spr80ICIE_Sheet1.Cells(7, 2).Text = Val(childNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Meghalaya_Und"
                                                spr80ICIE_Sheet1.Cells(8, 2).Text = Val(childNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Nagaland_Und"
                                                spr80ICIE_Sheet1.Cells(9, 2).Text = Val(childNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Tripura_Und"
                                                spr80ICIE_Sheet1.Cells(10, 2).Text = Val(childNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "TotDeductInNorthEast"
                                                ' Like the schedule totals, the north-east subtotal
                                                ' is read from the element's own text.
                                                spr80ICIE_Sheet1.Cells(11, 2).Text = Val(childNode1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "TotSchedule80_IC"
                            ' The overall 80-IC total goes in row 12, below the north-east
                            ' subtotal.
                            spr80ICIE_Sheet1.Cells(12, 2).Text = Val(childNode.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

    Private Sub ImportScheduleVIA()
        ' Errors are skipped statement by statement, as in the method above. A failure inside a
        ' row write can leave a partly filled row.
        On Error Resume Next
        Dim index As Integer = 0
        Dim parentNode As Xml.XmlNode = Nothing
        ' When the document has no Chapter VI-A schedule, the grid and both total boxes are left
        ' untouched, and the change handler at the end is not called.
        parentNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleVIA", nsmgr)
        If parentNode Is Nothing Then
            Exit Sub
        End If
        If (parentNode.HasChildNodes = True) Then
            Dim cn As Integer
            For cn = 0 To parentNode.ChildNodes.Count - 1
                Dim childNode As Xml.XmlNode = parentNode.ChildNodes(cn)
                If (Not childNode Is Nothing) Then
                    Select Case childNode.Name.Replace(strVar, "")
                        Case "UsrDeductUndChapVIA"
                            If (childNode.HasChildNodes = True) Then
                                For cn1 = 0 To childNode.ChildNodes.Count - 1
                                    ' A child becomes a row only if it has text and is not one of
                                    ' the three total elements. Each kept element adds one row in
                                    ' document order.
                                    If (childNode.ChildNodes(cn1).InnerText <> "") And (childNode.ChildNodes(cn1).Name <> strVar & "TotalChapVIADeductions") And (childNode.ChildNodes(cn1).Name <> strVar & "TotPartBchapterVIA") And (childNode.ChildNodes(cn1).Name <> strVar & "TotPartCchapterVIA") Then
                                        ' The sheet grows one row at a time as needed. For
                                        ' example, with 3 rows, index 3 adds a fourth row before
                                        ' writing.
                                        If index >= sprDeduction_Sheet1.RowCount Then
                                            sprDeduction_Sheet1.RowCount += 1
                                        End If
                                        ' Column 0 gets the element name with the literal
                                        ' "ITRForm:Section" removed, so an element
                                        ' "ITRForm:Section80C" becomes "80C". Column 1 gets the
                                        ' claimed amount as raw text.
                                        sprDeduction_Sheet1.Cells(index, 0).Text = childNode.ChildNodes(cn1).Name.Replace("ITRForm:Section", "")
                                        sprDeduction_Sheet1.Cells(index, 1).Text = childNode.ChildNodes(cn1).InnerText
                                        index += 1
                                    Else
                                        ' Elements with empty text also reach this branch. Only
                                        ' the overall total is kept, and the part B and part C
                                        ' totals are dropped.
                                        If (childNode.ChildNodes(cn1).Name = strVar & "TotalChapVIADeductions") Then
                                            txtTotalDeduction.Text = childNode.ChildNodes(cn1).InnerText
                                        End If
                                    End If
                                Next
                            End If
                        ' Allowed amounts are matched to rows that already exist. They land only
                        ' if the claimed block came earlier in document order and created those
                        ' rows.
                        Case "DeductUndChapVIA"
                            If (childNode.HasChildNodes = True) Then
                                For cn1 = 0 To childNode.ChildNodes.Count - 1
                                    If (childNode.ChildNodes(cn1).InnerText <> "") And (childNode.ChildNodes(cn1).Name <> strVar & "TotalChapVIADeductions") And (childNode.ChildNodes(cn1).Name <> strVar & "TotPartBchapterVIA") And (childNode.ChildNodes(cn1).Name <> strVar & "TotPartCchapterVIA") Then
                                        ' Zero, negative and non-numeric amounts are skipped,
                                        ' which leaves column 2 of that row as it was.
                                        If Val(childNode.ChildNodes(cn1).InnerText) > 0 Then
                                            ' The search covers only rows with content, and Exit
                                            ' For stops at the first row whose column 0 matches.
                                            ' If two rows have the same name, only the first gets
                                            ' the allowed amount.
                                            For i As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(i, 0).Text = childNode.ChildNodes(cn1).Name.Replace("ITRForm:Section", "") Then
                                                    sprDeduction_Sheet1.Cells(i, 2).Text = childNode.ChildNodes(cn1).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    Else
                                        ' The overall allowed total goes to its own box, separate
                                        ' from the claimed total filled earlier.
                                        If (childNode.ChildNodes(cn1).Name = strVar & "TotalChapVIADeductions") Then
                                            txtTotalDeductionAllowable.Text = childNode.ChildNodes(cn1).InnerText
                                        End If
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' The change handler is called directly, with a new plain object as sender and a change at
        ' cell 0,0. This runs its logic once after all rows are loaded, as if the user had edited
        ' the grid.
        sprDeduction_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprDeduction), 0, 0))
    End Sub

End Class
