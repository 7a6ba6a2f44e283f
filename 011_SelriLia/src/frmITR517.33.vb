' Fills the form's schedule grids from a loaded return XML document held in XmlDoc, with element
' names namespaced by the prefix in strVar and resolved through nsmgr.
' ImportSchedule80IA_80IB_80IC copies each known deduction element of three schedules into fixed
' rows of column 2 of its grid, and ImportScheduleVIA builds the deduction grid row by row and
' then fills in allowed amounts and totals. Both methods run under On Error Resume Next, so a
' malformed or missing child makes only that statement be skipped and the import carries on.
Imports System.Xml
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    Private Sub ImportSchedule80IA_80IB_80IC()
        ' Any element lacking the expected children throws on the ChildNodes index; this makes
        ' that cell keep its old value instead of stopping the import.
        On Error Resume Next
        Dim I, j As Integer
        Dim ParentNodeSch80IA, ParentNodeSch80IB, ParentNodeSch80IC As XmlNode
        Dim objNode As XmlNode
        Dim nodecount As Integer
        'Schedule 80IA
        I = 1
        ' The "//" path returns the first Schedule80_IA element anywhere in the document, so a
        ' second one would be ignored.
        ParentNodeSch80IA = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IA", nsmgr)
        If ParentNodeSch80IA Is Nothing Then
        Else
            If ParentNodeSch80IA.HasChildNodes Then
                For j = 0 To ParentNodeSch80IA.ChildNodes.Count - 1
                    objNode = ParentNodeSch80IA.ChildNodes(j)
                    If Not objNode Is Nothing Then
                        ' Stripping the prefix lets the cases match plain names; a name without
                        ' the prefix is compared unchanged.
                        Select Case objNode.Name.Replace(strVar, "")
                            ' Matched so that the section code falls into no other case and
                            ' nothing is written for it.
                            Case "Sch80SectionCode"
                            Case "DeductUs80_IA_4_i"
                                ' Each deduction element holds its amount as the first child of
                                ' its second child; Val reads leading digits, so text such as
                                ' "1500abc" gives 1500 and non-numeric text gives 0.
                                sprSch80IA_Sheet1.Cells(0, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductUs80_IA_4_ii"
                                sprSch80IA_Sheet1.Cells(1, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductUs80_IA_4_iii"
                                sprSch80IA_Sheet1.Cells(2, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductUs80_IA_4_iv"
                                sprSch80IA_Sheet1.Cells(3, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductUs80_IA_4_v"
                                sprSch80IA_Sheet1.Cells(4, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "TotSchedule80_IA"
                                ' The total is read from the element's own text rather than a
                                ' nested child, since this element is taken as a single value.
                                sprSch80IA_Sheet1.Cells(5, 2).Value = Val(objNode.InnerText)
                        End Select
                    End If
                Next
            End If
        End If
        'Schedule 80IB
        I = 1
        ' Schedule80_IB is looked up independently, so it still loads when Schedule80_IA is
        ' absent.
        ParentNodeSch80IB = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IB", nsmgr)
        If ParentNodeSch80IB Is Nothing Then
        Else
            If ParentNodeSch80IB.HasChildNodes Then
                For j = 0 To ParentNodeSch80IB.ChildNodes.Count - 1
                    objNode = ParentNodeSch80IB.ChildNodes(j)
                    If Not objNode Is Nothing Then
                        Select Case objNode.Name.Replace(strVar, "")
                            Case "Sch80SectionCode"
                            Case "DeductJKLocUs80_IB_4_Und"
                                ' Rows 0 to 11 of this grid follow the order of these twelve
                                ' cases; adding an element means choosing a free row here.
                                sprSch80IB_Sheet1.Cells(0, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductBackStatesUs80_IB_4_Und"
                                sprSch80IB_Sheet1.Cells(1, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductBackDisttUs80_IB_5_Und"
                                sprSch80IB_Sheet1.Cells(2, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductMultiplexUs80_IB_7A_Und"
                                sprSch80IB_Sheet1.Cells(3, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductConvCentUs80_IB_7B_Und"
                                sprSch80IB_Sheet1.Cells(4, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductMinOilUs80_IB_9_Und"
                                sprSch80IB_Sheet1.Cells(5, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductHousUs80_IB_10_Und"
                                sprSch80IB_Sheet1.Cells(6, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductColdChainUs80_IB_11_Und"
                                sprSch80IB_Sheet1.Cells(7, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductFruitVegUs80_IB_11A_Und"
                                sprSch80IB_Sheet1.Cells(8, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductFoodGrainUs80_IB_11A_Und"
                                sprSch80IB_Sheet1.Cells(9, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductRurHospUs80_IB_11B_Und"
                                sprSch80IB_Sheet1.Cells(10, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductHospAnyAreaUs80IB_11C_Und"
                                sprSch80IB_Sheet1.Cells(11, 2).Value = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                        End Select
                    End If
                Next
            End If
        End If
        'Schedule 80IC
        ParentNodeSch80IC = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IC", nsmgr)
        ' With no Schedule80_IC element there is nothing left to do in this method, so it returns.
        If ParentNodeSch80IC Is Nothing Then
            Exit Sub
        Else
            If ParentNodeSch80IC.HasChildNodes Then
                For j = 0 To ParentNodeSch80IC.ChildNodes.Count - 1
                    objNode = ParentNodeSch80IC.ChildNodes(j)
                    If Not objNode Is Nothing Then
                        Select Case objNode.Name.Replace(strVar, "")
                            Case "Sch80SectionCode"
                            Case "DeductInSikkim_Und"
                                ' This grid is written through Text rather than Value, so the
                                ' number from Val is stored as its string form.
                                spr80ICIE_Sheet1.Cells(0, 2).Text = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductInHimachalP_Und"
                                spr80ICIE_Sheet1.Cells(1, 2).Text = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            Case "DeductInUttaranchal_Und"
                                spr80ICIE_Sheet1.Cells(2, 2).Text = Val(objNode.ChildNodes(1).ChildNodes(0).InnerText)
                            ' The north-east amounts are grouped one level deeper, so their
                            ' children are walked with a nested loop using the same name matching.
                            Case "DeductInNorthEast"
                                'Northeast part
                                If objNode.HasChildNodes Then
                                    For nodecount = 0 To objNode.ChildNodes.Count - 1
                                        Dim objChildNode As XmlNode
                                        objChildNode = objNode.ChildNodes(nodecount)
                                        If Not objChildNode Is Nothing Then
                                            Select Case objChildNode.Name.Replace(strVar, "")
                                                Case "Assam_Und"
                                                    ' North-east rows start at 4; row 3 is not written
                                                    ' by this method, and the states fill rows 4 to 10
                                                    ' before the group total in row 11.
                                                    spr80ICIE_Sheet1.Cells(4, 2).Text = Val(objChildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                                Case "ArunachalPradesh_Und"
                                                    spr80ICIE_Sheet1.Cells(5, 2).Text = Val(objChildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                                Case "Manipur_Und"
                                                    spr80ICIE_Sheet1.Cells(6, 2).Text = Val(objChildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                                Case "Mizoram_Und"
                                                    spr80ICIE_Sheet1.Cells(7, 2).Text = Val(objChildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                                Case "Meghalaya_Und"
                                                    spr80ICIE_Sheet1.Cells(8, 2).Text = Val(objChildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                                Case "Nagaland_Und"
                                                    spr80ICIE_Sheet1.Cells(9, 2).Text = Val(objChildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                                Case "Tripura_Und"
                                                    spr80ICIE_Sheet1.Cells(10, 2).Text = Val(objChildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                                Case "TotDeductInNorthEast"
                                                    ' The group total, like the schedule total, is read
                                                    ' from the element's own text.
                                                    spr80ICIE_Sheet1.Cells(11, 2).Text = Val(objChildNode.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "TotSchedule80_IC"
                                ' The schedule total goes to row 12, after all north-east rows.
                                spr80ICIE_Sheet1.Cells(12, 2).Text = Val(objNode.InnerText)
                        End Select
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub ImportScheduleVIA()
        On Error Resume Next
        Dim I As Integer
        I = 0
        Dim ParentNodeScheduleVIA As XmlNode
        Dim objNode As XmlNode
        ' Unlike the first method, a missing ScheduleVIA returns before the change handler at the
        ' end is called.
        ParentNodeScheduleVIA = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleVIA", nsmgr)
        If ParentNodeScheduleVIA Is Nothing Then
            Exit Sub
        Else
            If ParentNodeScheduleVIA.HasChildNodes Then
                Dim j As Integer = 0
                For j = 0 To ParentNodeScheduleVIA.ChildNodes.Count - 1
                    objNode = ParentNodeScheduleVIA.ChildNodes(j)
                    If Not objNode Is Nothing Then
                        Select Case objNode.Name.Replace(strVar, "")
                            Case "UsrDeductUndChapVIA"
                                If objNode.HasChildNodes Then
                                    For m As Integer = 0 To objNode.ChildNodes.Count - 1
                                        ' A child becomes a grid row only if it has text and is
                                        ' not one of the three total elements; with And, every
                                        ' condition is evaluated each time.
                                        If objNode.ChildNodes(m).InnerText <> "" And objNode.ChildNodes(m).Name <> strVar & "TotalChapVIADeductions" And objNode.ChildNodes(m).Name <> strVar & "TotPartBchapterVIA" And objNode.ChildNodes(m).Name <> strVar & "TotPartCchapterVIA" Then
                                            If sprDeduction_Sheet1.RowCount <= I Then
                                                sprDeduction_Sheet1.RowCount += 1
                                            End If
                                            ' The section label is the element name with the
                                            ' literal "ITRForm:Section" removed, so an element
                                            ' named ITRForm:Section80C is shown as 80C; this
                                            ' literal, not strVar, decides what is stripped.
                                            sprDeduction_Sheet1.Cells(I, 0).Text = objNode.ChildNodes(m).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(I, 1).Text = objNode.ChildNodes(m).InnerText
                                            I = I + 1
                                        Else
                                            ' Among the skipped children only
                                            ' TotalChapVIADeductions is used, as the claimed
                                            ' total; empty children and the two part totals are
                                            ' dropped.
                                            If objNode.ChildNodes(m).Name = strVar & "TotalChapVIADeductions" Then
                                                txtTotalDeduction.Text = objNode.ChildNodes(m).InnerText
                                            End If
                                        End If
                                    Next
                                End If
                            ' This pass fills column 2 of rows made by the UsrDeductUndChapVIA
                            ' pass, so it finds nothing to update if that element comes later in
                            ' the document or is absent.
                            Case "DeductUndChapVIA"
                                If objNode.HasChildNodes Then
                                    For n As Integer = 0 To objNode.ChildNodes.Count - 1
                                        If objNode.ChildNodes(n).InnerText <> "" And objNode.ChildNodes(n).Name <> strVar & "TotalChapVIADeductions" And objNode.ChildNodes(n).Name <> strVar & "TotPartBchapterVIA" And objNode.ChildNodes(n).Name <> strVar & "TotPartCchapterVIA" Then
                                            ' Only amounts above zero are placed; a zero or
                                            ' non-numeric amount leaves column 2 of the matching
                                            ' row as it was.
                                            If Val(objNode.ChildNodes(n).InnerText) > 0 Then
                                                ' The search covers only NonEmptyRowCount rows and
                                                ' stops at the first row whose label matches; a
                                                ' section with no claimed row is dropped.
                                                For K As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(K, 0).Text = objNode.ChildNodes(n).Name.Replace("ITRForm:Section", "") Then
                                                        sprDeduction_Sheet1.Cells(K, 2).Text = objNode.ChildNodes(n).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            End If
                                        Else
                                            ' Here the same total element supplies the allowable
                                            ' total rather than the claimed one.
                                            If objNode.ChildNodes(n).Name = strVar & "TotalChapVIADeductions" Then
                                                txtTotalDeductionAllowable.Text = objNode.ChildNodes(n).InnerText
                                            End If
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If
        ' The grid's change handler is called directly, as if cell (0, 0) had changed, so it runs
        ' once after every row has been loaded.
        sprDeduction_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprDeduction), 0, 0))
    End Sub

End Class
