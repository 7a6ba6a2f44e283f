' Fills the general-information controls of frmITR517 from the PartA_GEN1 element of the form's
' already loaded XmlDoc, using the form's nsmgr and strVar to find and match element names.
' ImportPartA_GEN1 walks two child groups, OrgFirmInfo and FilingStatus, and dispatches on each
' child's name to set text boxes, masked boxes, combo boxes and radio buttons. Coded values such
' as status numbers, return type letters and Y/N flags are mapped to the display strings the
' controls use. XmlDoc, nsmgr and strVar must be set before the method is called. Elements the
' method does not recognise are ignored.
Imports System.Xml

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matching is by element name and not by position, so sibling order in the XML does not
    ''' matter. A repeated element overwrites the control set by the earlier one. Controls whose
    ''' elements are absent keep whatever they held before the call.
    ''' </summary>
    Private Sub ImportPartA_GEN1()
        ' With Resume Next, any runtime error moves to the next statement. Examples are a failed
        ' CDate, a missing child, or an item too short for Substring. That one assignment is
        ' skipped and the rest of the import carries on.
        On Error Resume Next
        ' The XPath "//" searches the whole document, so PartA_GEN1 is found at any depth. The
        ' first match in document order is used.
        Dim PartA_GEN1 As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "PartA_GEN1", nsmgr)
        ' If there is no PartA_GEN1 element, the form is left entirely unchanged.
        If PartA_GEN1 Is Nothing Then Exit Sub
        If PartA_GEN1.HasChildNodes = True Then
            Dim oNode As XmlNode
            For i As Integer = 0 To PartA_GEN1.ChildNodes.Count - 1
                oNode = PartA_GEN1.ChildNodes.Item(i)
                If oNode Is Nothing = False Then
                    ' Every occurrence of strVar is removed from the node's qualified name. This
                    ' lets the Case labels be written as bare element names.
                    Select Case oNode.Name.Replace(strVar, "")
                        Case "OrgFirmInfo"
                            Dim p2Node As XmlNode
                            If oNode.HasChildNodes Then
                                For j = 0 To oNode.ChildNodes.Count - 1
                                    p2Node = oNode.ChildNodes(j)
                                    If p2Node Is Nothing = False Then
                                        Select Case p2Node.Name.Replace(strVar, "")
                                            Case "AssesseeName"
                                                ' AssesseeName has two leaves. The current
                                                ' organisation name goes to txtOrgName and a former
                                                ' name goes to txtOldName.
                                                If p2Node.HasChildNodes Then
                                                    For k = 0 To p2Node.ChildNodes.Count - 1
                                                        Select Case p2Node.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "SurNameOrOrgName"
                                                                txtOrgName.Text = p2Node.ChildNodes(k).InnerText
                                                            Case "OrgOldName"
                                                                txtOldName.Text = p2Node.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "PAN"
                                                txtPAN.Text = p2Node.InnerText
                                            Case "LLPINissuedByMCA"
                                                txtLLPIN.Text = p2Node.InnerText
                                            ' Address children are flat leaves, except Phone,
                                            ' which nests one level deeper. That is why Phone
                                            ' needs its own inner loop.
                                            Case "Address"
                                                If p2Node.HasChildNodes Then
                                                    For k = 0 To p2Node.ChildNodes.Count - 1
                                                        If p2Node.ChildNodes(k) Is Nothing = False Then
                                                            Select Case p2Node.ChildNodes(k).Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    txtAddress1.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "ResidenceName"
                                                                    txtAddress2.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "RoadOrStreet"
                                                                    txtAddress3.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "LocalityOrArea"
                                                                    txtAddress4.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    txtCity.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "StateCode"
                                                                    ' The raw state code is not shown directly. It is
                                                                    ' passed through DecodeState, and the returned text
                                                                    ' becomes the combo's Text.
                                                                    cboState.Text = DecodeState(p2Node.ChildNodes(k).InnerText)
                                                                Case "CountryCode"
                                                                    ' Likewise, the country code is converted by
                                                                    ' GetCountryName before it is assigned.
                                                                    cboCountry.Text = GetCountryName(p2Node.ChildNodes(k).InnerText)
                                                                Case "PinCode"
                                                                    txtPIN.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "ZipCode"
                                                                    txtZipCode.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "Phone"
                                                                    ' Phone holds STDcode and PhoneNo as separate
                                                                    ' children, and these fill two separate boxes.
                                                                    If p2Node.ChildNodes(k).HasChildNodes Then
                                                                        For l = 0 To p2Node.ChildNodes(k).ChildNodes.Count - 1
                                                                            If p2Node.ChildNodes(k).ChildNodes(l) Is Nothing = False Then
                                                                                Select Case p2Node.ChildNodes(k).ChildNodes(l).Name.Replace(strVar, "")
                                                                                    Case "STDcode"
                                                                                        txtSTDCode.Text = p2Node.ChildNodes(k).ChildNodes(l).InnerText
                                                                                    Case "PhoneNo"
                                                                                        txtPhoneNo.Text = p2Node.ChildNodes(k).ChildNodes(l).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If
                                                                Case "MobileNo"
                                                                    txtMobileNo1.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "MobileNoSec"
                                                                    txtMobileNo2.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "EmailAddress"
                                                                    txtEmail1.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "EmailAddressSecondary"
                                                                    txtEmail2.Text = p2Node.ChildNodes(k).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "DateOFFormOrIncorp"
                                                ' IsDate guards the conversion, so an unparseable
                                                ' value leaves mskDOB untouched. A parseable one is
                                                ' reformatted for the mask. For example,
                                                ' "2015-04-01" becomes "01/04/2015".
                                                If IsDate(p2Node.InnerText) Then mskDOB.Text = Format(CDate(p2Node.InnerText), "dd/MM/yyyy")
                                            Case "StatusOrCompanyType"
                                                ' Only the codes 1, 2, 3, 4, 5, 7, 9 and 14 are
                                                ' mapped. Any other value, for example "6", leaves
                                                ' cboStatus with its previous text.
                                                If p2Node.InnerText = "1" Then
                                                    cboStatus.Text = "Firm"
                                                ElseIf p2Node.InnerText = "2" Then
                                                    cboStatus.Text = "Local authority"
                                                ElseIf p2Node.InnerText = "3" Then
                                                    cboStatus.Text = "Co-op bank"
                                                ElseIf p2Node.InnerText = "4" Then
                                                    cboStatus.Text = "Co-op society"
                                                ElseIf p2Node.InnerText = "5" Then
                                                    cboStatus.Text = "Limited Liability Partner"
                                                ElseIf p2Node.InnerText = "7" Then
                                                    cboStatus.Text = "Private Discretionary Trust"
                                                ElseIf p2Node.InnerText = "14" Then
                                                    cboStatus.Text = "Any other AOP/BOI"
                                                ElseIf p2Node.InnerText = "9" Then
                                                    cboStatus.Text = "Artificial juridical person"
                                                End If
                                            Case "SubStatus"
                                                ' SubStatus uses its own numbering, separate from
                                                ' StatusOrCompanyType. For example, "5" here means
                                                ' "Limited Liability Partnership", and "8" means
                                                ' "Any Other AOP/BOI". Unlisted values such as "1"
                                                ' leave cboSubStatus unchanged.
                                                If p2Node.InnerText = "10" Then
                                                    cboSubStatus.Text = "Partnership Firm"
                                                ElseIf p2Node.InnerText = "5" Then
                                                    cboSubStatus.Text = "Limited Liability Partnership"
                                                ElseIf p2Node.InnerText = "3" Then
                                                    cboSubStatus.Text = "Cooperative Bank"
                                                ElseIf p2Node.InnerText = "11" Then
                                                    cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act"
                                                ElseIf p2Node.InnerText = "4" Then
                                                    cboSubStatus.Text = "Cooperative Society"
                                                ElseIf p2Node.InnerText = "7" Then
                                                    cboSubStatus.Text = "Private Discretionary Trust"
                                                ElseIf p2Node.InnerText = "12" Then
                                                    cboSubStatus.Text = "Estate of the deseased"
                                                ElseIf p2Node.InnerText = "13" Then
                                                    cboSubStatus.Text = "Any other Trust/Institution (same as PDT)"
                                                ElseIf p2Node.InnerText = "8" Then
                                                    cboSubStatus.Text = "Any Other AOP/BOI"
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        Case "FilingStatus"
                            ' p2Node can be declared again here because each Case branch is its
                            ' own block scope.
                            Dim p2Node As XmlNode
                            If oNode.HasChildNodes Then
                                For j = 0 To oNode.ChildNodes.Count - 1
                                    p2Node = oNode.ChildNodes(j)
                                    If p2Node Is Nothing = False Then
                                        Select Case p2Node.Name.Replace(strVar, "")
                                            Case "ReturnFileSec"
                                                ' Every combo item's first two characters are tested
                                                ' as a prefix of the element's text. The loop never
                                                ' exits early, so if several items match, the last
                                                ' one in the list wins. For example, text "13..."
                                                ' selects an item whose text begins "13". InnerText
                                                ' here includes the text of any child elements, such
                                                ' as NoticeNo, appended after the element's own
                                                ' text.
                                                For k = 0 To cboReturnCode.Items.Count - 1
                                                    If p2Node.InnerText.StartsWith(cboReturnCode.Items(k).ToString.Substring(0, 2)) Then cboReturnCode.Text = cboReturnCode.Items(k).ToString
                                                Next
                                                ' ReturnFileSec can also carry notice details as
                                                ' children, and these are read after the return code
                                                ' has been chosen.
                                                If p2Node.HasChildNodes Then
                                                    For k = 0 To p2Node.ChildNodes.Count - 1
                                                        If p2Node.ChildNodes(k) Is Nothing = False Then
                                                            Select Case p2Node.ChildNodes(k).Name.Replace(strVar, "")
                                                                Case "NoticeNo"
                                                                    txtNoticeNo.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "NoticeDate"
                                                                    ' Unlike the other date fields, this conversion has
                                                                    ' no IsDate check. A non-date value raises an error,
                                                                    ' and Resume Next skips the assignment, leaving
                                                                    ' mskNoticeDate unchanged.
                                                                    mskNoticeDate.Text = Format(CDate(p2Node.ChildNodes(k).InnerText), "dd/MM/yyyy")
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "DesigTaxOfficeInfo"
                                                ' Only the first child's text is used. If the
                                                ' element has no children, the access fails and,
                                                ' under Resume Next, txtAssDesignation keeps its old
                                                ' value.
                                                txtAssDesignation.Text = p2Node.ChildNodes(0).InnerText
                                            Case "ReturnType"
                                                ' Only "O" and "R" are recognised. Any other letter
                                                ' leaves cboReturnType as it was.
                                                If p2Node.InnerText = "O" Then
                                                    cboReturnType.Text = "Original"
                                                ElseIf p2Node.InnerText = "R" Then
                                                    cboReturnType.Text = "Revised"
                                                End If
                                            Case "ReceiptNo"
                                                txtReceiptNo.Text = p2Node.InnerText
                                            Case "OrigRetFiledDate"
                                                ' The original filing date is written only when
                                                ' parseable, in the same dd/MM/yyyy form as the
                                                ' other masked date boxes.
                                                If IsDate(p2Node.InnerText) Then mskRetDate.Text = Format(CDate(p2Node.InnerText), "dd/MM/yyyy")
                                            Case "NoticeDateUnderSec"
                                                ' This writes the same mskNoticeDate box as the
                                                ' NoticeDate child of ReturnFileSec. If both
                                                ' elements are present, the one processed later in
                                                ' document order determines the final value.
                                                If IsDate(p2Node.InnerText) Then mskNoticeDate.Text = Format(CDate(p2Node.InnerText), "dd/MM/yyyy").ToString
                                            Case "ResidentialStatus"
                                                Dim strRst As String
                                                ' Unlike most fields here, residential status always
                                                ' sets the combo. Any unrecognised code, including
                                                ' empty text, falls back to "Resident".
                                                Select Case p2Node.InnerText
                                                    Case "RES"
                                                        strRst = "Resident"
                                                    Case "NRI"
                                                        strRst = "Non-Resident"
                                                    Case "NOR"
                                                        ' "NOR" is shown with the combo's own short label
                                                        ' "R-NOR".
                                                        strRst = "R-NOR"
                                                    Case Else
                                                        strRst = "Resident"
                                                End Select
                                                cboResStatus.Text = strRst
                                            Case "NotifiedUs94AFlg"
                                                ' Only "Y" selects Yes. Any other text, including
                                                ' "N" or an empty element, selects rdo94ANo, so an
                                                ' element that is present always decides this pair.
                                                If p2Node.InnerText = "Y" Then
                                                    rdo94AYes.Checked = True
                                                Else
                                                    rdo94ANo.Checked = True
                                                End If
                                            Case "NRI_PE"
                                                ' Here only explicit "Y" or "N" acts. Other values
                                                ' leave both radio buttons as they were, unlike the
                                                ' 94A and representative flags.
                                                If p2Node.InnerText = "Y" Then
                                                    rdoPEIndiaYes.Checked = True
                                                ElseIf p2Node.InnerText = "N" Then
                                                    rdoPEIndiaNo.Checked = True
                                                End If
                                            ' The Y/N flag is translated into the combo's
                                            ' "Yes"/"No" items, not into radio buttons.
                                            Case "FiiFpiFlag"
                                                If p2Node.InnerText = "Y" Then
                                                    cboFPI.Text = "Yes"
                                                ElseIf p2Node.InnerText = "N" Then
                                                    cboFPI.Text = "No"
                                                End If
                                            ' The SEBI registration number is copied verbatim, and
                                            ' its value is not checked against the FiiFpiFlag
                                            ' setting.
                                            Case "SebiRegnNo"
                                                txtSEBIRegNo.Text = p2Node.InnerText
                                            Case "AsseseeRepFlg"
                                                ' Only "Y" selects rdoYes, and every other value
                                                ' selects rdoNo. The representative details below
                                                ' are read whether or not the flag is "Y".
                                                If p2Node.InnerText = "Y" Then
                                                    rdoYes.Checked = True
                                                Else
                                                    rdoNo.Checked = True
                                                End If
                                            Case "AssesseeRep"
                                                ' AssesseeRep supplies the representative's name,
                                                ' address and PAN. Each is copied as plain text, and
                                                ' unknown child names are skipped.
                                                If p2Node.HasChildNodes Then
                                                    For k = 0 To p2Node.ChildNodes.Count - 1
                                                        If p2Node.ChildNodes(k) Is Nothing = False Then
                                                            Select Case p2Node.ChildNodes(k).Name.Replace(strVar, "")
                                                                Case "RepName"
                                                                    txtReprName.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "RepAddress"
                                                                    txtReprAddress.Text = p2Node.ChildNodes(k).InnerText
                                                                Case "RepPAN"
                                                                    ' The PAN goes into a masked box. Characters that
                                                                    ' the mask rejects may not appear, depending on the
                                                                    ' control's mask settings.
                                                                    mskReprPAN.Text = p2Node.ChildNodes(k).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

End Class
