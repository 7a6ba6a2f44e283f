' Copies three sections of an imported XML return into this form's grid sheets and text boxes.
' Each importer builds an XPath from a namespace prefix and a root element name, and returns
' quietly if that element is absent. Otherwise it walks the root's direct children, strips the
' prefix from each name and uses a Select Case to choose the target cell or control. Values are
' copied as text without arithmetic. The Chapter VI-A importer is the exception: it appends rows
' to the deduction sheet, fills a second column by matching those rows, then calls the sheet's
' change handler. Every importer runs under On Error Resume Next, so a malformed or short element
' skips only the failing assignment and the loop continues.
Option Strict Off
Option Explicit On
Imports System.Xml
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level counter used by the health-premium loop in ImportScheduleVIA, whose For j has no
    ''' As clause. The loops in the other two importers declare their own local j, which hides this
    ''' field.
    ''' </summary>
    Dim j As Integer

    ''' <summary>
    ''' Fills column 3 of the 80-IC sheet. The three single-state elements go to rows 0–2, the seven
    ''' north-east states to rows 4–10, the north-east total to row 11 and the schedule total to row
    ''' 12. Row 3 is not written here.
    ''' </summary>
    Private Sub ImportSchedule80_IC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)


        ' A state element with fewer than two children, or a second child with no child of its
        ' own, makes the indexed access raise. Resume Next then skips only that cell write.
        On Error Resume Next

        Dim nodes As XmlElement
        Dim XMLCall As XmlNode
        Dim ContactXMLCall As XmlNode
        Dim ContactsXMLCall As XmlNode
        Dim subnodes As XmlElement
        Dim subnode As XmlNode

        ' With strVar "ITRForm:" and a root name R, the query is "//ITRForm:R", which takes the
        ' first match anywhere in the document. If nsmgr cannot resolve the prefix, the call
        ' raises and XMLCall stays Nothing, so the next line exits.
        XMLCall = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If XMLCall Is Nothing Then Exit Sub

        If XMLCall.HasChildNodes = True Then
            For j As Integer = 0 To XMLCall.ChildNodes.Count - 1

                ContactXMLCall = XMLCall.ChildNodes.Item(j)

                If ContactXMLCall Is Nothing = False Then
                    ' Replace removes every occurrence of the prefix. For example,
                    ' "ITRForm:TotSchedule80_IC" becomes "TotSchedule80_IC", and the bare name is
                    ' what the cases compare against.
                    Select Case ContactXMLCall.Name.Replace(strVar, "")

                        ' The section code element is recognised but deliberately produces no
                        ' output.
                        Case "Sch80SectionCode"

                        Case "DeductInSikkim_Und"

                            ' The amount is taken from the first child of the element's second
                            ' child node, not from the element's own text. A document whose
                            ' children are ordered differently lands the wrong text or raises.
                            spr80ICIE_Sheet1.Cells(0, 3).Text = ContactXMLCall.ChildNodes.Item(1).ChildNodes.Item(0).InnerText
                        Case "DeductInHimachalP_Und"

                            spr80ICIE_Sheet1.Cells(1, 3).Text = ContactXMLCall.ChildNodes.Item(1).ChildNodes.Item(0).InnerText
                        Case "DeductInUttaranchal_Und"

                            spr80ICIE_Sheet1.Cells(2, 3).Text = ContactXMLCall.ChildNodes.Item(1).ChildNodes.Item(0).InnerText
                        Case "DeductInNorthEast"

                            ' The north-east block nests one level deeper: each state is a child
                            ' element, read with the same second-child, first-child pattern.
                            If ContactXMLCall.HasChildNodes = True Then
                                For k As Integer = 0 To ContactXMLCall.ChildNodes.Count - 1

                                    subnode = ContactXMLCall.ChildNodes.Item(k)
                                    If subnode Is Nothing = False Then
                                        Select Case subnode.Name.Replace(strVar, "")
                                            Case "Assam_Und"

                                                spr80ICIE_Sheet1.Cells(4, 3).Text = subnode.ChildNodes.Item(1).ChildNodes.Item(0).InnerText
                                            Case "ArunachalPradesh_Und"

                                                spr80ICIE_Sheet1.Cells(5, 3).Text = subnode.ChildNodes.Item(1).ChildNodes.Item(0).InnerText
                                            Case "Manipur_Und"

                                                spr80ICIE_Sheet1.Cells(6, 3).Text = subnode.ChildNodes.Item(1).ChildNodes.Item(0).InnerText
                                            Case "Mizoram_Und"

                                                spr80ICIE_Sheet1.Cells(7, 3).Text = subnode.ChildNodes.Item(1).ChildNodes.Item(0).InnerText
                                            Case "Meghalaya_Und"

                                                spr80ICIE_Sheet1.Cells(8, 3).Text = subnode.ChildNodes.Item(1).ChildNodes.Item(0).InnerText
                                            Case "Nagaland_Und"

                                                spr80ICIE_Sheet1.Cells(9, 3).Text = subnode.ChildNodes.Item(1).ChildNodes.Item(0).InnerText
                                            Case "Tripura_Und"

                                                spr80ICIE_Sheet1.Cells(10, 3).Text = subnode.ChildNodes.Item(1).ChildNodes.Item(0).InnerText
                                            Case "TotDeductInNorthEast"

                                                ' The north-east total is read from the whole
                                                ' subnode's InnerText, unlike the per-state rows.
                                                spr80ICIE_Sheet1.Cells(11, 3).Text = subnode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "TotSchedule80_IC"

                            ' InnerText concatenates all descendant text, so this is only a single
                            ' figure when the element is a leaf.
                            spr80ICIE_Sheet1.Cells(12, 3).Text = ContactXMLCall.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reads Chapter VI-A deductions in two passes over the root's children. The user-claimed block
    ''' appends one grid row per shown section, with code in column 0, amount in column 1 and, for
    ''' the four typed sections, a type text in column 3. The allowed block later writes column 2
    ''' onto rows whose code matches. The claimed block must therefore come earlier in document
    ''' order for column 2 to find its rows.
    ''' </summary>
    Private Sub ImportScheduleVIA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)


        On Error Resume Next

        ' Next free row of sprDeduction. It starts at 0, so imported rows overwrite the sheet from
        ' the top.
        Dim i As Integer = 0
        ' These hold the "UsrType" texts until the matching amount element arrives. If an amount
        ' comes before its type element, column 3 is derived from Nothing.
        Dim Section80D As String
        Dim Section80U As String
        Dim Section80DD As String
        Dim Section80DDB As String
        Dim nodes As XmlElement
        Dim XMLCall As XmlNode
        Dim ContactXMLCall As XmlNode
        Dim ContactsXMLCall As XmlNode
        Dim subnodes As XmlElement
        Dim subnode As XmlNode
        XMLCall = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XMLCall Is Nothing Then Exit Sub


        If XMLCall.HasChildNodes = True Then
            For nodeIndex As Integer = 0 To XMLCall.ChildNodes.Count - 1


                ContactXMLCall = XMLCall.ChildNodes.Item(nodeIndex)

                If ContactXMLCall Is Nothing = False Then
                    Select Case ContactXMLCall.Name.Replace(strVar, "")
                        Case "UsrDeductUndChapVIA"
                            If ContactXMLCall.HasChildNodes = True Then

                                For K As Integer = 0 To ContactXMLCall.ChildNodes.Count - 1
                                    ' Skips empty elements and the four totals. The totals are
                                    ' handled by the ElseIf branches below and go to text boxes
                                    ' rather than grid rows.
                                    If ContactXMLCall.ChildNodes.Item(K).InnerText <> "" And ContactXMLCall.ChildNodes.Item(K).Name _
                                         <> strVar & "TotalChapVIADeductions" And ContactXMLCall.ChildNodes.Item(K).Name _
                                          <> strVar & "TotPartBchapterVIA" And ContactXMLCall.ChildNodes.Item(K).Name _
                                          <> strVar & "TotPartCchapterVIA" And ContactXMLCall.ChildNodes.Item(K).Name _
                                         <> strVar & "TotPartCAandDchapterVIA" Then
                                        ' Grows the sheet by one row whenever i has reached
                                        ' RowCount. This runs for every qualifying element,
                                        ' including type elements that do not advance i, so the
                                        ' sheet only ever has room for the next write.
                                        If i >= sprDeduction_Sheet1.RowCount Then
                                            sprDeduction_Sheet1.RowCount += 1
                                        End If
                                        ' This and the later ElseIf tests compare the full
                                        ' qualified name with the literal "ITRForm:" prefix rather
                                        ' than strVar. They only match elements written with that
                                        ' exact prefix.
                                        If ContactXMLCall.ChildNodes.Item(K).Name = "ITRForm:Section80DHealthInsPremium" Then
                                            If ContactXMLCall.ChildNodes.Item(K).HasChildNodes = True Then
                                                ' Health-insurance, medical-expenditure and
                                                ' preventive check-up values go to their own combo
                                                ' and text box pairs, not to the grid. The combos
                                                ' take text converted from the stored type value.
                                                For j = 0 To ContactXMLCall.ChildNodes.Item(K).ChildNodes.Count - 1
                                                    If ContactXMLCall.ChildNodes.Item(K).ChildNodes.Item(j) Is Nothing = False Then
                                                        Select Case ContactXMLCall.ChildNodes.Item(K).ChildNodes.Item(j).Name.Replace(strVar, "")
                                                            Case "HealthInsurancePremium"
                                                                cbo80DHealth.Text = get80DUserTypeText(ContactXMLCall.ChildNodes.Item(K).ChildNodes.Item(j).InnerText)
                                                            Case "Sec80DHealthInsurancePremiumUsr"

                                                                txt80DHealth.Text = ContactXMLCall.ChildNodes.Item(K).ChildNodes.Item(j).InnerText
                                                            Case "MedicalExpenditure"

                                                                cbo80DMedical.Text = get80DMedicalExpenditureUserTypeText(ContactXMLCall.ChildNodes.Item(K).ChildNodes.Item(j).InnerText)
                                                            Case "Sec80DMedicalExpenditureUsr"

                                                                txt80DMedical.Text = ContactXMLCall.ChildNodes.Item(K).ChildNodes.Item(j).InnerText
                                                            Case "PreventiveHealthCheckUp"

                                                                cbo80DPreventive.Text = get80DPreventiveHealthCheckUpUserTypeText(ContactXMLCall.ChildNodes.Item(K).ChildNodes.Item(j).InnerText)
                                                            Case "Sec80DPreventiveHealthCheckUpUsr"

                                                                txt80DPreventive.Text = ContactXMLCall.ChildNodes.Item(K).ChildNodes.Item(j).InnerText
                                                        End Select
                                                    End If
                                                Next j
                                            End If
                                        ElseIf ContactXMLCall.ChildNodes.Item(K).Name = "ITRForm:Section80DUsrType" Then
                                            ' Only captured here. It is consumed when the
                                            ' "ITRForm:Section80D" amount element is reached.
                                            Section80D = ContactXMLCall.ChildNodes.Item(K).InnerText


                                        ElseIf ContactXMLCall.ChildNodes.Item(K).Name = "ITRForm:Section80DDUsrType" Then


                                            Section80DD = ContactXMLCall.ChildNodes.Item(K).InnerText


                                        ElseIf ContactXMLCall.ChildNodes.Item(K).Name = "ITRForm:Section80DDBUsrType" Then


                                            Section80DDB = ContactXMLCall.ChildNodes.Item(K).InnerText


                                        ElseIf ContactXMLCall.ChildNodes.Item(K).Name = "ITRForm:Section80UUsrType" Then


                                            Section80U = ContactXMLCall.ChildNodes.Item(K).InnerText


                                        ElseIf ContactXMLCall.ChildNodes.Item(K).Name = "ITRForm:Section80D" Then
                                            ' The code shown in column 0 comes from stripping
                                            ' "ITRForm:Section". For example, "ITRForm:Section80D"
                                            ' becomes "80D", which is also the key the allowed
                                            ' block matches on.
                                            sprDeduction_Sheet1.Cells(i, 0).Text = ContactXMLCall.ChildNodes.Item(K).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(i, 1).Text = ContactXMLCall.ChildNodes.Item(K).InnerText

                                            ' Called with the section code, row and sheet before
                                            ' column 3 receives the type text.
                                            Set80ComboCellTypeText("80D", i, Me.sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(i, 3).Text = get80DUserTypeText(Section80D)
                                            ' The typed sections get a row whenever their text is
                                            ' non-empty, even if the amount is zero.
                                            i += 1
                                        ElseIf ContactXMLCall.ChildNodes.Item(K).Name = "ITRForm:Section80U" Then
                                            sprDeduction_Sheet1.Cells(i, 0).Text = ContactXMLCall.ChildNodes.Item(K).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(i, 1).Text = ContactXMLCall.ChildNodes.Item(K).InnerText

                                            Set80ComboCellTypeText("80U", i, Me.sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(i, 3).Text = get80UUserTypeText(Section80U)
                                            i += 1


                                        ElseIf ContactXMLCall.ChildNodes.Item(K).Name = "ITRForm:Section80DD" Then
                                            sprDeduction_Sheet1.Cells(i, 0).Text = ContactXMLCall.ChildNodes.Item(K).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(i, 1).Text = ContactXMLCall.ChildNodes.Item(K).InnerText

                                            Set80ComboCellTypeText("80DD", i, Me.sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(i, 3).Text = get80DDUserTypeText(Section80DD)
                                            i += 1
                                        ElseIf ContactXMLCall.ChildNodes.Item(K).Name = "ITRForm:Section80DDB" Then
                                            sprDeduction_Sheet1.Cells(i, 0).Text = ContactXMLCall.ChildNodes.Item(K).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(i, 1).Text = ContactXMLCall.ChildNodes.Item(K).InnerText

                                            Set80ComboCellTypeText("80DDB", i, Me.sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(i, 3).Text = get80DDBUserTypeText(Section80DDB)
                                            i += 1
                                        ElseIf Val(ContactXMLCall.ChildNodes.Item(K).InnerText) > 0 Then
                                            sprDeduction_Sheet1.Cells(i, 0).Text = ContactXMLCall.ChildNodes.Item(K).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(i, 1).Text = ContactXMLCall.ChildNodes.Item(K).InnerText
                                            i += 1
                                        End If

                                    ElseIf ContactXMLCall.ChildNodes.Item(K).Name = strVar & "TotPartBchapterVIA" Then
                                        txtPartBDeduction.Text = ContactXMLCall.ChildNodes.Item(K).InnerText
                                    ElseIf ContactXMLCall.ChildNodes.Item(K).Name = strVar & "TotPartCchapterVIA" Then
                                        txtPartCDeduction.Text = ContactXMLCall.ChildNodes.Item(K).InnerText
                                    ElseIf ContactXMLCall.ChildNodes.Item(K).Name = strVar & "TotPartCAandDchapterVIA" Then
                                        txtPartCAandDDeduction.Text = ContactXMLCall.ChildNodes.Item(K).InnerText
                                    ElseIf ContactXMLCall.ChildNodes.Item(K).Name = strVar & "TotalChapVIADeductions" Then
                                        txtTotalDeduction.Text = ContactXMLCall.ChildNodes.Item(K).InnerText
                                    End If
                                Next

                            End If
                        ' Allowed amounts: for each positive value, the rows are scanned for a
                        ' matching code and the value is written to column 2 of the first match.
                        Case "DeductUndChapVIA"


                            If ContactXMLCall.HasChildNodes = True Then

                                For K As Integer = 0 To ContactXMLCall.ChildNodes.Count - 1
                                    If ContactXMLCall.ChildNodes.Item(K).InnerText <> "" And ContactXMLCall.ChildNodes.Item(K).Name _
                                        <> strVar & "TotalChapVIADeductions" And ContactXMLCall.ChildNodes.Item(K).Name _
                                         <> strVar & "TotPartBchapterVIA" And ContactXMLCall.ChildNodes.Item(K).Name _
                                         <> strVar & "TotPartCchapterVIA" And ContactXMLCall.ChildNodes.Item(K).Name _
                                        <> strVar & "TotPartCAandDchapterVIA" Then

                                        If Val(ContactXMLCall.ChildNodes.Item(K).InnerText) > 0 Then


                                            ' Only rows up to NonEmptyRowCount are searched. A
                                            ' section with an allowed amount but no claimed row
                                            ' gets no column 2 value.
                                            For C As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

                                                If sprDeduction_Sheet1.Cells(C, 0).Text = (ContactXMLCall.ChildNodes.Item(K).Name.Replace("ITRForm:Section", "")) Then
                                                    sprDeduction_Sheet1.Cells(C, 2).Text = ContactXMLCall.ChildNodes.Item(K).InnerText
                                                    Exit For
                                                ElseIf ContactXMLCall.ChildNodes.Item(K).Name.Replace("ITRForm:Section", "") = "80D" Then
                                                    txtTotal80DDeduction.Text = ContactXMLCall.ChildNodes.Item(K).InnerText
                                                End If
                                            Next
                                        End If
                                    ElseIf ContactXMLCall.ChildNodes.Item(K).Name = strVar & "TotalChapVIADeductions" Then
                                        txtTotalDeductionAllowable.Text = ContactXMLCall.ChildNodes.Item(K).InnerText
                                    ElseIf ContactXMLCall.ChildNodes.Item(K).Name = strVar & "TotPartBchapterVIA" Then
                                        txtPartBDeductionAllowable.Text = ContactXMLCall.ChildNodes.Item(K).InnerText
                                    ElseIf ContactXMLCall.ChildNodes.Item(K).Name = strVar & "TotPartCchapterVIA" Then
                                        txtPartCDeductionAllowable.Text = ContactXMLCall.ChildNodes.Item(K).InnerText
                                    ElseIf ContactXMLCall.ChildNodes.Item(K).Name = strVar & "TotPartCAandDchapterVIA" Then
                                        txtPartCAandDDeductionAllowable.Text = ContactXMLCall.ChildNodes.Item(K).InnerText
                                    End If
                                Next

                            End If
                    End Select
                End If
            Next
        End If
        ' Runs once after both blocks so the handler sees every imported row and column. It is not
        ' reached when the root element is missing, because of the early exit.
        sprDeduction_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Fills column 3 of the AMT sheet. Total income goes to row 0, the three claimed deductions to
    ''' rows 2–4, the adjustment total to row 5 and tax payable to row 6. Row 1 is not written here.
    ''' </summary>
    Private Sub ImportITRScheduleAMT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        On Error Resume Next


        Dim nodes As XmlElement
        Dim XMLCall As XmlNode
        Dim ContactXMLCall As XmlNode
        Dim ContactsXMLCall As XmlNode
        Dim subnodes As XmlElement
        Dim subnode As XmlNode
        XMLCall = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XMLCall Is Nothing Then Exit Sub
        If XMLCall.HasChildNodes = True Then
            ' This loop variable is local and hides the class-level j.
            For j As Integer = 0 To XMLCall.ChildNodes.Count - 1

                ContactXMLCall = XMLCall.ChildNodes.Item(j)

                If ContactXMLCall Is Nothing = False Then
                    Select Case ContactXMLCall.Name.Replace(strVar, "")

                        Case "TotalIncItem11"
                            sprSCHAMT_Sheet1.Cells(0, 3).Text = ContactXMLCall.InnerText
                        Case "AdjustmentSec115JC"
                            If ContactXMLCall.HasChildNodes = True Then

                                For k As Integer = 0 To ContactXMLCall.ChildNodes.Count - 1
                                    If ContactXMLCall.ChildNodes.Item(k) Is Nothing = False Then
                                        Select Case ContactXMLCall.ChildNodes.Item(k).Name.Replace(strVar, "")
                                            Case "DeductClaimSec6A"
                                                sprSCHAMT_Sheet1.Cells(2, 3).Text = ContactXMLCall.ChildNodes.Item(k).InnerText
                                            Case "DeductClaimSec10AA"
                                                sprSCHAMT_Sheet1.Cells(3, 3).Text = ContactXMLCall.ChildNodes.Item(k).InnerText
                                            Case "DeductClaimSec35AD"
                                                sprSCHAMT_Sheet1.Cells(4, 3).Text = ContactXMLCall.ChildNodes.Item(k).InnerText
                                            ' Shares row 5 with AdjustedUnderSec115JC below.
                                            ' Whichever of the two elements comes later in
                                            ' document order is the value left in the cell.
                                            Case "Total"
                                                sprSCHAMT_Sheet1.Cells(5, 3).Text = ContactXMLCall.ChildNodes.Item(k).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "AdjustedUnderSec115JC"

                            ' Writes the same cell as the adjustment "Total" above.
                            sprSCHAMT_Sheet1.Cells(5, 3).Text = ContactXMLCall.InnerText
                        Case "TaxPayableUnderSec115JC"

                            sprSCHAMT_Sheet1.Cells(6, 3).Text = ContactXMLCall.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
End Class
