' Loads the deduction figures of a tax return from an XML document into the controls of this form.
' The method finds one root element by XPath and walks its direct children. For the two recognised
' groups, the claimed amounts and the allowable amounts, it copies each known grandchild's text
' into a matching text box or combo box. Element names are compared only after the strVar prefix
' is stripped from them. Every value passes through Val, so the form shows normalised numbers
' rather than the raw text, and elements with unrecognised names are skipped without error.
Imports Microsoft.Office.Interop
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is joined in front of RootNodeName to build the XPath and is also removed from every
    ''' child name before matching, so it must be the prefix the document really uses. nsmgr must
    ''' resolve that prefix, or SelectSingleNode cannot match it. Neither ByRef argument is
    ''' reassigned here.
    ''' </summary>
    Private Sub ImportScheduleVIA(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' c is the index for the outer loop over the root's direct children.
        Dim c = 0
        ' The leading "//" searches the whole document, and only the first matching element is
        ' used.
        Dim RootNode As Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the root is absent the method returns at once, and every control keeps whatever
        ' value it already had.
        If RootNode Is Nothing Then Return
        If RootNode.HasChildNodes Then
            Dim nChildNode As Xml.XmlNode
            Dim eIndex As Int16
            ' Only direct children are examined. Deeper groups are reached only through the
            ' explicit inner loops below.
            For c = 0 To RootNode.ChildNodes.Count - 1
                nChildNode = RootNode.ChildNodes(c)
                If Not nChildNode Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not just a leading
                    ' one, and the stripped name is then compared exactly and case-sensitively.
                    Select Case nChildNode.Name.Replace(strVar, "")
                        ' This group holds the amounts the user entered. Each child goes to the
                        ' matching "Amt" text box or "Type" combo box, and the order of the
                        ' children in the XML does not matter.
                        Case "UsrDeductUndChapVIA"
                            If nChildNode.HasChildNodes Then
                                Dim i As Integer
                                Dim u As Integer
                                ' If the same element name appears twice, the later one overwrites
                                ' the control, because each child is assigned on its own as it is
                                ' met.
                                For u = 0 To nChildNode.ChildNodes.Count - 1
                                    Select Case (nChildNode.ChildNodes(u).Name.Replace(strVar, ""))
                                        Case "Section80C"
                                            ' Val reads only the leading numeric part of the text,
                                            ' with "." as the only decimal separator. For example
                                            ' "150000" gives "150000", "1,50,000" stops at the
                                            ' comma and gives "1", and empty text gives "0", so
                                            ' the box shows 0 rather than staying blank.
                                            txt80CAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80CCC"
                                            txt80CCCAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80CCDEmployeeOrSE"
                                            txt80CCD1EmployeeAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80CCD1B"
                                            txt80CCD1BAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80CCDEmployer"
                                            txt80CCD2EmployerAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80DHealthInsPremium"
                                            ' The health insurance section is nested one level
                                            ' deeper than the others, so its children are walked
                                            ' with a separate index i.
                                            For i = 0 To nChildNode.ChildNodes(u).ChildNodes.Count - 1
                                                Select Case (nChildNode.ChildNodes(u).ChildNodes(i).Name.Replace(strVar, ""))
                                                    Case "HealthInsurancePremium"
                                                        ' CInt rounds the Val result to the nearest integer,
                                                        ' with halves going to the even neighbour, so "1.5"
                                                        ' selects index 2 and empty text selects index 0. A
                                                        ' result below -1 or past the last item makes the
                                                        ' ComboBox assignment throw, which stops the rest of
                                                        ' the import.
                                                        cbo80DHealthInsuranceType.SelectedIndex = CInt(Val(nChildNode.ChildNodes(u).ChildNodes(i).InnerText))
                                                    Case "Sec80DHealthInsurancePremiumUsr"
                                                        txt80DHealthInsuranceAmt.Text = CStr(Val(nChildNode.ChildNodes(u).ChildNodes(i).InnerText))
                                                    Case "MedicalExpenditure"
                                                        cbo80DMedicalExpenditureType.SelectedIndex = CInt(Val(nChildNode.ChildNodes(u).ChildNodes(i).InnerText))
                                                    Case "Sec80DMedicalExpenditureUsr"
                                                        txt80DMedicalExpenditureAmt.Text = CStr(Val(nChildNode.ChildNodes(u).ChildNodes(i).InnerText))
                                                    Case "PreventiveHealthCheckUp"
                                                        cbo80DPreventiveHealthCheckupType.SelectedIndex = CInt(Val(nChildNode.ChildNodes(u).ChildNodes(i).InnerText))
                                                    Case "Sec80DPreventiveHealthCheckUpUsr"
                                                        txt80DPreventiveHealthCheckupAmt.Text = CStr(Val(nChildNode.ChildNodes(u).ChildNodes(i).InnerText))
                                                End Select
                                            Next
                                        ' Each "UsrType" element sets a combo index in the same
                                        ' way as the health insurance types, and its paired amount
                                        ' arrives in a separate sibling element.
                                        Case "Section80DDUsrType"
                                            cbo80DDType.SelectedIndex = CInt(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80DD"
                                            txt80DDAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80DDBUsrType"
                                            cbo80DDBType.SelectedIndex = CInt(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80DDB"
                                            txt80DDBAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80E"
                                            txt80EAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80EE"
                                            txt80EEAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80G"
                                            txt80GAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80GG"
                                            txt80GGAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80GGA"
                                            txt80GGAAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80GGC"
                                            txt80GGCAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80UUsrType"
                                            cbo80UType.SelectedIndex = CInt(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80U"
                                            txt80UAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80RRB"
                                            txt80RRBAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80QQB"
                                            txt80QQBAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80CCG"
                                            txt80CCGAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80TTA"
                                            txt80TTAAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80TTB"
                                            txt80TTBAmt.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        ' The total is copied as stored in the document, and
                                        ' nothing here recomputes or checks it against the
                                        ' individual amounts above.
                                        Case "TotalChapVIADeductions"
                                            txtTotalDeduction.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                    End Select
                                Next

                            End If
                        ' This group holds the allowable amounts and fills the "Allowable" text
                        ' boxes. It has no type combo boxes, and 80D arrives as one flat value
                        ' instead of the nested breakdown used for the claimed amounts.
                        Case "DeductUndChapVIA"
                            ' eIndex is reset whenever an allowable group is met.
                            eIndex = 0
                            If nChildNode.HasChildNodes Then
                                Dim u As Integer
                                For u = 0 To nChildNode.ChildNodes.Count - 1
                                    Select Case (nChildNode.ChildNodes(u).Name.Replace(strVar, ""))
                                        Case "Section80C"
                                            txt80CAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80CCC"
                                            txt80CCCAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80CCDEmployeeOrSE"
                                            txt80CCD1EmployeeAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80CCD1B"
                                            txt80CCD1BAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80CCDEmployer"
                                            txt80CCD2EmployerAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        ' Unlike the claimed group, 80D is read here as a single
                                        ' element straight into one text box.
                                        Case "Section80D"
                                            txt80DAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80DD"
                                            txt80DDAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80DDB"
                                            txt80DDBAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80E"
                                            txt80EAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80EE"
                                            txt80EEAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80G"
                                            txt80GAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80GG"
                                            txt80GGAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80GGA"
                                            txt80GGAAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80GGC"
                                            txt80GGCAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80U"
                                            txt80UAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80RRB"
                                            txt80RRBAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80QQB"
                                            txt80QQBAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80CCG"
                                            txt80CCGAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80TTA"
                                            txt80TTAAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        Case "Section80TTB"
                                            txt80TTBAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                        ' The allowable total is likewise taken as stored, so it
                                        ' can differ from the sum of the allowable boxes if the
                                        ' document's figures disagree.
                                        Case "TotalChapVIADeductions"
                                            txtTotalDeductionAllowable.Text = CStr(Val(nChildNode.ChildNodes(u).InnerText))
                                    End Select
                                Next
                            End If

                    End Select
                End If
            Next
        End If


    End Sub
End Class
