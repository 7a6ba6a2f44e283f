' Fills the tax-return form's deduction grids and text boxes from an imported XML return, one
' routine per schedule. Each routine finds its schedule's root element with an XPath search
' through the shared namespace manager. It walks only that element's direct children and
' identifies each one by its name with the strVar prefix removed. The matching value is then
' written into a fixed cell or control. ImportScheduleVIA builds the deduction rows from the
' claimed amounts first, then matches the allowable amounts against those rows by section code,
' and ends by running the deduction sheet's change handler.
Imports System.Xml
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Xml.Serialization

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level counter that serves as the inner loop variable in ImportScheduleVIA, so it keeps
    ''' its last value after that routine returns.
    ''' </summary>
    Dim j As Integer


    ''' <summary>
    ''' Copies Schedule 80-IA amounts into column 2 of the 80-IA sheet, one fixed row per deduction
    ''' element, with the schedule total in row 4.
    ''' </summary>
    Private Sub ImportSchedule80_IA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as a missing child node, skips the failing statement and leaves
        ' that cell unchanged instead of aborting the whole import.
        On Error Resume Next

        Dim Row As Integer = 1
        Dim hr As XmlNode
        ' The leading "//" searches the whole document and takes the first element in document
        ' order with this qualified name. The prefix in strVar has to be known to nsmgr, or the
        ' query raises an error and hr stays Nothing.
        hr = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A return without this schedule is not an error; the sheet is simply left as it was.
        If hr Is Nothing = True Then Exit Sub
        If hr.HasChildNodes = True Then
            Dim CNode As XmlNode
            For k As Integer = 0 To hr.ChildNodes.Count - 1
                CNode = hr.ChildNodes(k)
                If CNode Is Nothing = False Then
                    ' Replace strips every occurrence of strVar from the qualified name; with
                    ' strVar "ITRForm:", "ITRForm:DeductUs80_IA_4_ii" becomes
                    ' "DeductUs80_IA_4_ii".
                    Select Case CNode.Name.Replace(strVar, "")
                        ' The section code element is matched and deliberately ignored so it
                        ' writes nothing.
                        Case "Sch80SectionCode"
                        Case "DeductUs80_IA_4_ii"
                            ' The amount lies two levels down, in the first child of the element's
                            ' second child. If that nesting is absent, the index error is
                            ' swallowed and the cell keeps its old text.
                            sprSch80IA_Sheet1.Cells(0, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_iii"
                            sprSch80IA_Sheet1.Cells(1, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_iv"
                            sprSch80IA_Sheet1.Cells(2, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_v"
                            sprSch80IA_Sheet1.Cells(3, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        ' The total is a flat element, so its own InnerText is used rather than
                        ' the nested path used for the individual amounts.
                        Case "TotSchedule80_IA"
                            sprSch80IA_Sheet1.Cells(4, 2).Text = CNode.InnerText
                            'Allowable sum is sent in to xml only.I didn't see any tag to retrieve the sum.
                    End Select
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Copies Schedule 80-IB amounts into column 2 of the 80-IB sheet, rows 0 to 11 in the order of
    ''' the cases below. The schedule has no total row here.
    ''' </summary>
    Private Sub ImportSchedule80_IB(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next

        Dim Row As Integer = 1
        Dim hr As XmlNode
        hr = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If hr Is Nothing = True Then Exit Sub
        If hr.HasChildNodes = True Then
            Dim CNode As XmlNode
            For k As Integer = 0 To hr.ChildNodes.Count - 1
                CNode = hr.ChildNodes(k)
                If CNode Is Nothing = False Then
                    ' Names are compared exactly, so an element whose stripped name has no case is
                    ' skipped silently.
                    Select Case CNode.Name.Replace(strVar, "")
                        Case "Sch80SectionCode"
                        Case "DeductJKLocUs80_IB_4_Und"
                            sprSch80IB_Sheet1.Cells(0, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductBackStatesUs80_IB_4_Und"
                            sprSch80IB_Sheet1.Cells(1, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductBackDisttUs80_IB_5_Und"
                            sprSch80IB_Sheet1.Cells(2, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductMultiplexUs80_IB_7A_Und"
                            sprSch80IB_Sheet1.Cells(3, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductConvCentUs80_IB_7B_Und"
                            sprSch80IB_Sheet1.Cells(4, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductMinOilUs80_IB_9_Und"
                            sprSch80IB_Sheet1.Cells(5, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductHousUs80_IB_10_Und"
                            sprSch80IB_Sheet1.Cells(6, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductColdChainUs80_IB_11_Und"
                            sprSch80IB_Sheet1.Cells(7, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductFruitVegUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(8, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductFoodGrainUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(9, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductRurHospUs80_IB_11B_Und"
                            sprSch80IB_Sheet1.Cells(10, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        ' This tag lacks the underscore between 80 and IB that the other tags
                        ' carry, and it must stay spelled this way to match the incoming element
                        ' name.
                        Case "DeductHospAnyAreaUs80IB_11C_Und"
                            sprSch80IB_Sheet1.Cells(11, 2).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies Schedule 80-IC amounts into column 3 of the 80-IC sheet. Sikkim, Himachal and
    ''' Uttaranchal go to rows 0 to 2, the north-eastern states to rows 4 to 11, and the schedule
    ''' total to row 12. Row 3 is not written by this routine.
    ''' </summary>
    Private Sub ImportSchedule80_IC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim hr As XmlNode
        hr = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If hr Is Nothing = True Then Exit Sub
        If hr.HasChildNodes = True Then
            Dim CNode As XmlNode
            For k As Integer = 0 To hr.ChildNodes.Count - 1
                CNode = hr.ChildNodes(k)
                If CNode Is Nothing = False Then
                    Select Case CNode.Name.Replace(strVar, "")
                        Case "Sch80SectionCode"
                        Case "DeductInSikkim_Und"
                            spr80ICIE_Sheet1.Cells(0, 3).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductInHimachalP_Und"
                            spr80ICIE_Sheet1.Cells(1, 3).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductInUttaranchal_Und"
                            spr80ICIE_Sheet1.Cells(2, 3).Text = CNode.ChildNodes(1).ChildNodes(0).InnerText
                        ' The north-east element is a container, so its own children are walked
                        ' one level deeper and matched by name against the same stripped prefix.
                        Case "DeductInNorthEast"
                            If CNode.HasChildNodes = True Then
                                For l As Integer = 0 To CNode.ChildNodes.Count - 1
                                    Dim CINode As XmlNode
                                    CINode = CNode.ChildNodes(l)
                                    If CINode Is Nothing = False Then
                                        Select Case CINode.Name.Replace(strVar, "")
                                            Case "Assam_Und"
                                                ' Each state amount uses the same two-level path as
                                                ' the top-level amounts, placed in rows 4 to 10 in
                                                ' the order Assam to Tripura.
                                                spr80ICIE_Sheet1.Cells(4, 3).Text = CINode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "ArunachalPradesh_Und"
                                                spr80ICIE_Sheet1.Cells(5, 3).Text = CINode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Manipur_Und"
                                                spr80ICIE_Sheet1.Cells(6, 3).Text = CINode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Mizoram_Und"
                                                spr80ICIE_Sheet1.Cells(7, 3).Text = CINode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Meghalaya_Und"
                                                spr80ICIE_Sheet1.Cells(8, 3).Text = CINode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Nagaland_Und"
                                                spr80ICIE_Sheet1.Cells(9, 3).Text = CINode.ChildNodes(1).ChildNodes(0).InnerText
                                            Case "Tripura_Und"
                                                spr80ICIE_Sheet1.Cells(10, 3).Text = CINode.ChildNodes(1).ChildNodes(0).InnerText
                                            ' The north-east subtotal is a flat element and lands
                                            ' in row 11, just below Tripura.
                                            Case "TotDeductInNorthEast"
                                                spr80ICIE_Sheet1.Cells(11, 3).Text = CINode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The grand total takes row 12, after the north-east subtotal.
                        Case "TotSchedule80_IC"
                            spr80ICIE_Sheet1.Cells(12, 3).Text = CNode.InnerText
                    End Select
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Loads Chapter VI-A deductions in two passes over the schedule's children.
    ''' UsrDeductUndChapVIA supplies the claimed amounts: it appends rows to sprDeduction_Sheet1
    ''' with the section code in column 0, the amount in column 1 and, for some sections, a
    ''' user-type text in column 3. DeductUndChapVIA supplies the allowable amounts, written to
    ''' column 2 of the row whose code matches. Part totals go to separate text boxes.
    ''' </summary>
    Private Sub ImportScheduleVIA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' Next grid row to fill; it advances only when a claimed-amount row is actually written.
        Dim Row As Integer = 0
        ' User-type codes are kept between loop iterations because they arrive as separate sibling
        ' elements. A code is only picked up for its section row if its element comes earlier in
        ' the document.
        Dim Section80DUsrType As String, Section80UUsrType As String
        Dim Section80DDUsrType As String, Section80DDBUsrType As String
        Dim hr As XmlNode
        hr = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If hr Is Nothing = True Then Exit Sub
        If hr.HasChildNodes = True Then
            Dim CNode As XmlNode
            For k As Integer = 0 To hr.ChildNodes.Count - 1
                CNode = hr.ChildNodes(k)
                If CNode Is Nothing = False Then
                    Select Case CNode.Name.Replace(strVar, "")
                        Case "UsrDeductUndChapVIA"
                            If CNode.HasChildNodes = True Then
                                For l As Integer = 0 To CNode.ChildNodes.Count - 1
                                    ' Non-empty, non-total children become rows; totals and empty
                                    ' elements take the Else branch. Empty elements that are not
                                    ' totals match nothing there and are dropped.
                                    If CNode.ChildNodes(l).InnerText <> "" And CNode.ChildNodes(l).Name <> strVar & "TotalChapVIADeductions" And CNode.ChildNodes(l).Name <> strVar & "TotPartBchapterVIA" And CNode.ChildNodes(l).Name <> strVar & "TotPartCchapterVIA" And CNode.ChildNodes(l).Name <> strVar & "TotPartCAandDchapterVIA" Then
                                        ' The sheet grows by one row before the branches decide
                                        ' whether to write. A user-type element or a zero amount
                                        ' can therefore add a row that stays blank while Row does
                                        ' not advance.
                                        If Row >= sprDeduction_Sheet1.RowCount Then
                                            sprDeduction_Sheet1.RowCount += 1
                                        End If
                                        ' These comparisons use the literal "ITRForm:" prefix
                                        ' rather than strVar, so they only match when the file
                                        ' uses that exact prefix.
                                        If CNode.ChildNodes(l).Name = "ITRForm:Section80DHealthInsPremium" Then
                                            If CNode.ChildNodes(l).HasChildNodes = True Then
                                                ' The health-insurance element holds the 80D
                                                ' breakdown. Its children fill the 80D combo boxes
                                                ' and text boxes directly, and no grid row is
                                                ' written for it.
                                                For j = 0 To CNode.ChildNodes(l).ChildNodes.Count - 1
                                                    If CNode.ChildNodes(l).ChildNodes(j) Is Nothing = False Then
                                                        Select Case CNode.ChildNodes(l).ChildNodes(j).Name.Replace(strVar, "")
                                                            Case "HealthInsurancePremium"
                                                                ' The stored code is turned into display text by
                                                                ' get80DUserTypeText before it is put in the combo
                                                                ' box.
                                                                cbo80DHealth.Text = get80DUserTypeText(CNode.ChildNodes(l).ChildNodes(j).InnerText)
                                                            Case "Sec80DHealthInsurancePremiumUsr"
                                                                txt80DHealth.Text = CNode.ChildNodes(l).ChildNodes(j).InnerText
                                                            Case "MedicalExpenditure"
                                                                cbo80DMedical.Text = get80DMedicalExpenditureUserTypeText(CNode.ChildNodes(l).ChildNodes(j).InnerText)
                                                            Case "Sec80DMedicalExpenditureUsr"
                                                                txt80DMedical.Text = CNode.ChildNodes(l).ChildNodes(j).InnerText
                                                            Case "PreventiveHealthCheckUp"
                                                                cbo80DPreventive.Text = get80DPreventiveHealthCheckUpUserTypeText(CNode.ChildNodes(l).ChildNodes(j).InnerText)
                                                            Case "Sec80DPreventiveHealthCheckUpUsr"
                                                                txt80DPreventive.Text = CNode.ChildNodes(l).ChildNodes(j).InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ElseIf CNode.ChildNodes(l).Name = "ITRForm:Section80DUsrType" Then
                                            ' The 80D user-type code is only remembered here; it
                                            ' is written when the Section80D element is reached.
                                            Section80DUsrType = CNode.ChildNodes(l).InnerText
                                        ElseIf CNode.ChildNodes(l).Name = "ITRForm:Section80DDUsrType" Then
                                            Section80DDUsrType = CNode.ChildNodes(l).InnerText
                                        ElseIf CNode.ChildNodes(l).Name = "ITRForm:Section80DDBUsrType" Then
                                            Section80DDBUsrType = CNode.ChildNodes(l).InnerText
                                        ElseIf CNode.ChildNodes(l).Name = "ITRForm:Section80UUsrType" Then
                                            Section80UUsrType = CNode.ChildNodes(l).InnerText
                                        ElseIf CNode.ChildNodes(l).Name = "ITRForm:Section80D" Then
                                            ' Stripping "ITRForm:Section" leaves the bare section
                                            ' code, so "ITRForm:Section80DD" becomes "80DD". The
                                            ' allowable-amount pass later looks rows up by this
                                            ' column-0 text.
                                            sprDeduction_Sheet1.Cells(Row, 0).Text = CNode.ChildNodes(l).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(Row, 1).Text = CNode.ChildNodes(l).InnerText
                                            ' Sets up the row's column-3 cell as a
                                            ' section-specific combo before the user-type text is
                                            ' placed in it.
                                            TPITRMod1.Set80ComboCellTypeText("80D", Row, sprDeduction_Sheet1)
                                            ' If Section80DUsrType was not seen before this
                                            ' element, the variable is still unset when it is
                                            ' converted here.
                                            sprDeduction_Sheet1.Cells(Row, 3).Text = get80DUserTypeText(Section80DUsrType)
                                            Row = Row + 1
                                        ElseIf CNode.ChildNodes(l).Name = "ITRForm:Section80U" Then
                                            sprDeduction_Sheet1.Cells(Row, 0).Text = CNode.ChildNodes(l).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(Row, 1).Text = CNode.ChildNodes(l).InnerText
                                            TPITRMod1.Set80ComboCellTypeText("80U", Row, sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(Row, 3).Text = get80UUserTypeText(Section80UUsrType)
                                            Row = Row + 1
                                        ElseIf CNode.ChildNodes(l).Name = "ITRForm:Section80DD" Then
                                            sprDeduction_Sheet1.Cells(Row, 0).Text = CNode.ChildNodes(l).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(Row, 1).Text = CNode.ChildNodes(l).InnerText
                                            TPITRMod1.Set80ComboCellTypeText("80DD", Row, sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(Row, 3).Text = get80DDUserTypeText(Section80DDUsrType)
                                            Row = Row + 1
                                        ElseIf CNode.ChildNodes(l).Name = "ITRForm:Section80DDB" Then
                                            sprDeduction_Sheet1.Cells(Row, 0).Text = CNode.ChildNodes(l).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(Row, 1).Text = CNode.ChildNodes(l).InnerText
                                            TPITRMod1.Set80ComboCellTypeText("80DDB", Row, sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(Row, 3).Text = get80DDBUserTypeText(Section80DDBUsrType)
                                            Row = Row + 1
                                        Else
                                            ' Sections without a user type are listed only when
                                            ' their amount is positive. Val reads leading digits,
                                            ' so "1500" passes, while text that does not start
                                            ' with a number counts as 0 and is skipped.
                                            If Val(CNode.ChildNodes(l).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(Row, 0).Text = CNode.ChildNodes(l).Name.Replace("ITRForm:Section", "")
                                                sprDeduction_Sheet1.Cells(Row, 1).Text = CNode.ChildNodes(l).InnerText
                                                Row = Row + 1
                                            End If
                                        End If
                                    Else
                                        ' Part totals of the claimed amounts go straight to their
                                        ' text boxes rather than into the grid.
                                        If CNode.ChildNodes(l).Name = strVar & "TotPartBchapterVIA" Then
                                            txtPartBDeduction.Text = CNode.ChildNodes(l).InnerText
                                        ElseIf CNode.ChildNodes(l).Name = strVar & "TotPartCchapterVIA" Then
                                            txtPartCDeduction.Text = CNode.ChildNodes(l).InnerText
                                        ElseIf CNode.ChildNodes(l).Name = strVar & "TotPartCAandDchapterVIA" Then
                                            txtPartCAandDDeduction.Text = CNode.ChildNodes(l).InnerText
                                        ElseIf CNode.ChildNodes(l).Name = strVar & "TotalChapVIADeductions" Then
                                            txtTotalDeduction.Text = CNode.ChildNodes(l).InnerText
                                        End If
                                    End If
                                Next
                            End If
                        ' Allowable amounts are only placed into rows that already hold a section
                        ' code in column 0, as written by the UsrDeductUndChapVIA branch or
                        ' already present in the sheet.
                        Case "DeductUndChapVIA"
                            If CNode.HasChildNodes = True Then
                                For l As Integer = 0 To CNode.ChildNodes.Count - 1
                                    If CNode.ChildNodes(l).InnerText <> "" And CNode.ChildNodes(l).Name <> strVar & "TotalChapVIADeductions" And CNode.ChildNodes(l).Name <> strVar & "TotPartBchapterVIA" And CNode.ChildNodes(l).Name <> strVar & "TotPartCchapterVIA" And CNode.ChildNodes(l).Name <> strVar & "TotPartCAandDchapterVIA" Then
                                        ' Zero or non-numeric allowable amounts are ignored, so
                                        ' the matching row keeps whatever column 2 held before.
                                        If Val(CNode.ChildNodes(l).InnerText) > 0 Then
                                            Dim m As Integer
                                            ' Scans the filled rows in order and stops at the
                                            ' first row whose code matches, writing the allowable
                                            ' amount into column 2.
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = CNode.ChildNodes(l).Name.Replace("ITRForm:Section", "") Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = CNode.ChildNodes(l).InnerText
                                                    Exit For
                                                ElseIf CNode.ChildNodes(l).Name.Replace("ITRForm:Section", "") = "80D" Then
                                                    txtTotal80DDeduction.Text = CNode.ChildNodes(l).InnerText
                                                End If
                                            Next
                                        End If
                                    Else
                                        ' Totals of the allowable amounts fill their own text
                                        ' boxes, parallel to the claimed totals.
                                        If CNode.ChildNodes(l).Name = strVar & "TotalChapVIADeductions" Then
                                            txtTotalDeductionAllowable.Text = CNode.ChildNodes(l).InnerText
                                        ElseIf CNode.ChildNodes(l).Name = strVar & "TotPartBchapterVIA" Then
                                            txtPartBDeductionAllowable.Text = CNode.ChildNodes(l).InnerText
                                        ElseIf CNode.ChildNodes(l).Name = strVar & "TotPartCchapterVIA" Then
                                            txtPartCDeductionAllowable.Text = CNode.ChildNodes(l).InnerText
                                        ElseIf CNode.ChildNodes(l).Name = strVar & "TotPartCAandDchapterVIA" Then
                                            txtPartCAandDDeductionAllowable.Text = CNode.ChildNodes(l).InnerText
                                        End If
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' Runs the deduction sheet's change handler once after all rows are loaded, passing
        ' Nothing for both sender and event arguments. It is reached only when the schedule root
        ' was found.
        sprDeduction_Change(Nothing, Nothing)
    End Sub
End Class
