' Fills the ITR416 form's text boxes, combo boxes and radio buttons from a saved return held in an
' XmlDocument. The root element is located by XPath with a namespace manager, and the prefix
' string is stripped from each element name so that matching uses bare local names. Under that
' root, a PersonalInfo subtree feeds the identity, address and contact controls, and a
' FilingStatus subtree feeds the filing and representative controls. Coded values such as gender,
' status and return type are turned into the display text the combo boxes expect before being
' assigned.
Imports System.Xml
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the namespace prefix text (for example "pfx:") that appears in element names; it
    ''' is joined to RootNodeName for the XPath lookup and removed from every child name before
    ''' comparison. Controls whose element is absent keep whatever text they already had, so the
    ''' caller is expected to reset the form first if stale values matter.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim oNodeList As XmlNode
        Dim NodeName As String
        Dim oSelectedNodeList As XmlNode
        Dim XMLSelectedVariable As XmlNode

        ' With Resume Next, a runtime error on any statement skips just that statement and carries
        ' on. So a value that CDate cannot parse, or a lookup helper that throws, leaves that one
        ' control unchanged while the rest of the import still runs.
        On Error Resume Next

        ' The "//" axis finds the first element with this prefixed name anywhere in the document;
        ' any later elements of the same name are ignored. nsmgr must map the prefix, or the
        ' lookup fails.
        oSelectedNodeList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' A document without the root element is treated as having nothing to import, and no
        ' control is touched.
        If oSelectedNodeList Is Nothing Then Exit Sub

        If oSelectedNodeList.HasChildNodes Then
            ' Children are visited in document order, so if a section element is repeated, the
            ' later one's values overwrite the earlier one's.
            For i = 0 To oSelectedNodeList.ChildNodes.Count - 1
                oNodeList = oSelectedNodeList.ChildNodes(i)
                If oNodeList IsNot Nothing Then
                    NodeName = oNodeList.Name
                    ' Only the PersonalInfo and FilingStatus children are handled; any other
                    ' sibling, including text or comment nodes, falls through the Select with no
                    ' effect.
                    Select Case NodeName.Replace(strVar, "")

                        Case "PersonalInfo"
                            If oNodeList.HasChildNodes Then
                                For j = 0 To oNodeList.ChildNodes.Count - 1
                                    XMLSelectedVariable = oNodeList.ChildNodes(j)
                                    If XMLSelectedVariable IsNot Nothing Then
                                        ' Each personal-info child is matched by its name with the
                                        ' prefix removed. For example, "pfx:PAN" becomes "PAN",
                                        ' and an unprefixed "PAN" stays the same, so both reach
                                        ' the same branch.
                                        Select Case XMLSelectedVariable.Name.Replace(strVar, "")
                                            Case "AssesseeName"
                                                ' The name is split into three parts, and each part
                                                ' is written only if its element is present. A
                                                ' missing MiddleName therefore leaves the previous
                                                ' middle-name text in place.
                                                If oNodeList.ChildNodes(j).HasChildNodes Then
                                                    For k = 0 To oNodeList.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case oNodeList.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "FirstName"
                                                                txtFirstName.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "MiddleName"
                                                                txtMiddleName.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "SurNameOrOrgName"
                                                                txtLastName.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "PAN"
                                                txtPAN.Text = oNodeList.ChildNodes(j).InnerText
                                            ' Address holds the postal lines, city, state,
                                            ' country, PIN, a nested Phone element and the mobile
                                            ' and email entries, all as direct children except the
                                            ' phone parts.
                                            Case "Address"
                                                If oNodeList.ChildNodes(j).HasChildNodes Then
                                                    For k = 0 To oNodeList.ChildNodes(j).ChildNodes.Count - 1
                                                        If oNodeList.ChildNodes(j).ChildNodes(k) IsNot Nothing Then
                                                            Select Case oNodeList.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    txtAddress1.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                                Case "ResidenceName"
                                                                    txtAddress2.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                                Case "RoadOrStreet"
                                                                    txtAddress3.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                                Case "LocalityOrArea"
                                                                    txtAddress4.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    txtCity.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                                Case "StateCode"
                                                                    ' The stored state code is not shown directly;
                                                                    ' DecodeState turns it into the text the state combo
                                                                    ' displays.
                                                                    cboState.Text = DecodeState(oNodeList.ChildNodes(j).ChildNodes(k).InnerText)
                                                                Case "CountryCode"
                                                                    ' The country code is likewise passed through
                                                                    ' GetCountryName before being assigned to the
                                                                    ' country combo.
                                                                    cboCountry.Text = GetCountryName(oNodeList.ChildNodes(j).ChildNodes(k).InnerText)
                                                                Case "PinCode"
                                                                    txtPIN.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                                Case "Phone"
                                                                    ' Phone is one level deeper: its STDcode and PhoneNo
                                                                    ' children go to separate boxes, and the same prefix
                                                                    ' stripping applies.
                                                                    If oNodeList.ChildNodes(j).ChildNodes(k).HasChildNodes Then
                                                                        For L = 0 To oNodeList.ChildNodes(j).ChildNodes(k).ChildNodes.Count - 1
                                                                            If oNodeList.ChildNodes(j).ChildNodes(k).ChildNodes(L) IsNot Nothing Then
                                                                                Select Case oNodeList.ChildNodes(j).ChildNodes(k).ChildNodes(L).Name.Replace(strVar, "")
                                                                                    Case "STDcode"
                                                                                        txtSTDCode.Text = oNodeList.ChildNodes(j).ChildNodes(k).ChildNodes(L).InnerText
                                                                                    Case "PhoneNo"
                                                                                        txtPhoneNo.Text = oNodeList.ChildNodes(j).ChildNodes(k).ChildNodes(L).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If
                                                                Case "MobileNo"
                                                                    txtMobileNo1.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                                Case "MobileNoSec"
                                                                    txtMobileNo2.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                                Case "EmailAddress"
                                                                    txtEmail1.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                                Case "EmailAddressSec"
                                                                    txtEmail2.Text = oNodeList.ChildNodes(j).ChildNodes(k).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "DOB"
                                                ' The date element is parsed with CDate and
                                                ' reformatted as day/month/year with two-digit day
                                                ' and month to fit the masked box. A value CDate
                                                ' cannot read skips this assignment, as explained
                                                ' above.
                                                mskDOB.Text = Format(CDate(oNodeList.ChildNodes(j).InnerText), "dd/MM/yyyy")
                                            Case "EmployerCategory"
                                                Dim EmployerCat As String
                                                ' GOV and OTH are expanded to the combo's wording.
                                                ' PSU and NA are already in display form, so they
                                                ' are copied as they are.
                                                Select Case oNodeList.ChildNodes(j).InnerText
                                                    Case "GOV"
                                                        EmployerCat = "Government"

                                                    Case "OTH"
                                                        EmployerCat = "Others"

                                                    Case "PSU", "NA"
                                                        EmployerCat = oNodeList.ChildNodes(j).InnerText
                                                End Select
                                                ' The mapped employer category is written to the
                                                ' combo after the code lookup above.
                                                cboEmployerCategory.Text = EmployerCat

                                            Case "Gender"
                                                ' Only "M" and "F" are recognised; any other value,
                                                ' including an empty element, clears the combo.
                                                If oNodeList.ChildNodes(j).InnerText = "M" Then
                                                    cboSex.Text = "Male"
                                                ElseIf oNodeList.ChildNodes(j).InnerText = "F" Then
                                                    cboSex.Text = "Female"
                                                Else
                                                    cboSex.Text = ""
                                                End If
                                            Case "Status"
                                                ' Only "I" maps to Individual. Every other value,
                                                ' even empty or unexpected text, selects HUF.
                                                If oNodeList.ChildNodes(j).InnerText = "I" Then
                                                    cboStatus.Text = "Individual"
                                                Else
                                                    cboStatus.Text = "HUF"
                                                End If

                                            Case "AadhaarCardFlg"
                                                ' The Aadhaar flag text is copied straight into the
                                                ' combo, so it must already match one of the combo's
                                                ' entries to show as a selection.
                                                cboAadhar.Text = oNodeList.ChildNodes(j).InnerText
                                            Case "AadhaarCardNo"
                                                txtAadharNo.Text = oNodeList.ChildNodes(j).InnerText
                                            Case "PassportNo"
                                                txtPassport.Text = oNodeList.ChildNodes(j).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' FilingStatus carries the assessing officer, the return section and type,
                        ' notice and receipt details, residential status and the representative
                        ' block.
                        Case "FilingStatus"
                            If oNodeList.HasChildNodes Then
                                For j = 0 To oNodeList.ChildNodes.Count - 1
                                    XMLSelectedVariable = oNodeList.ChildNodes(j)
                                    If XMLSelectedVariable IsNot Nothing Then
                                        Select Case XMLSelectedVariable.Name.Replace(strVar, "")
                                            Case "DesigOfficerWardorCircle"
                                                txtAssDesignation.Text = XMLSelectedVariable.InnerText
                                            Case "ReturnFileSec"
                                                ' Each combo item is compared by its first two
                                                ' characters against the start of the stored section
                                                ' value. The loop does not stop at a match, so when
                                                ' several items share a prefix the last matching
                                                ' item is the one selected. An item shorter than two
                                                ' characters raises an error here, and Resume Next
                                                ' skips that comparison.
                                                For z = 0 To cboReturnCode.Items.Count - 1
                                                    ' Example: a stored value "ab9" matches an item
                                                    ' whose text begins "ab", and that item's full text
                                                    ' becomes the combo text.
                                                    If XMLSelectedVariable.InnerText.StartsWith(cboReturnCode.Items(z).ToString.Substring(0, 2)) Then
                                                        cboReturnCode.Text = cboReturnCode.Items(z).ToString
                                                    End If
                                                Next
                                            Case "NoticeNo"
                                                txtNoticeNo.Text = XMLSelectedVariable.InnerText
                                            Case "ReturnType"
                                                ' Only "O" and "R" are mapped; any other return type
                                                ' leaves the combo as it was.
                                                If XMLSelectedVariable.InnerText = "O" Then
                                                    cboReturnType.Text = "Original"
                                                ElseIf XMLSelectedVariable.InnerText = "R" Then
                                                    cboReturnType.Text = "Revised"
                                                End If
                                            Case "NoticeDateUnderSec"
                                                ' The notice date and, below, the original filing
                                                ' date are converted the same way as the date of
                                                ' birth: CDate, then day/month/year.
                                                mskNoticeDate.Text = Format(CDate(XMLSelectedVariable.InnerText), "dd/MM/yyyy")
                                            Case "ReceiptNo"
                                                txtReceiptNo.Text = XMLSelectedVariable.InnerText
                                            Case "OrigRetFiledDate"
                                                mskRetDate.Text = Format(CDate(XMLSelectedVariable.InnerText), "dd/MM/yyyy")
                                            Case "ResidentialStatus"
                                                Dim ResStatus As String
                                                ' Residential status codes RES, NRI and NOR map to
                                                ' the combo's three labels.
                                                Select Case XMLSelectedVariable.InnerText
                                                    Case "RES"
                                                        ResStatus = "Resident"
                                                    Case "NRI"
                                                        ResStatus = "Non-Resident"
                                                    Case "NOR"
                                                        ResStatus = "R-NOR"
                                                    ' Any unrecognised or empty code is shown as
                                                    ' Resident rather than left blank.
                                                    Case Else
                                                        ResStatus = "Resident"
                                                End Select
                                                cboResStatus.Text = ResStatus

                                            Case "TaxStatus"
                                                Dim TaxStat As String
                                                ' The TR, TP and NT codes are translated into
                                                ' TaxStat text here, and no control in this branch
                                                ' receives that text.
                                                Select Case XMLSelectedVariable.InnerText
                                                    Case "TR"
                                                        TaxStat = "Tax Refundable"
                                                    Case "TP"
                                                        TaxStat = "Tax Payable"
                                                    Case "NT"
                                                        TaxStat = "Nil Return"
                                                End Select
                                            Case "NotifiedUs94AFlg"
                                                ' The section 94A flag and the two flags below it
                                                ' follow the same rule: exactly "Y" shows Yes, and
                                                ' anything else, including an empty value, shows No.
                                                If XMLSelectedVariable.InnerText = "Y" Then
                                                    cbo94AYes.Text = "Yes"
                                                Else
                                                    cbo94AYes.Text = "No"
                                                End If
                                            Case "AsseseeRepFlg"
                                                ' The flag picks one of a radio-button pair.
                                                ' Checking one button of a group clears its partner,
                                                ' so exactly one ends up checked whatever the value.
                                                If XMLSelectedVariable.InnerText = "Y" Then
                                                    rdoYes.Checked = True
                                                Else
                                                    rdoNo.Checked = True
                                                End If
                                            Case "AssesseeRep"
                                                ' The representative's name, address and PAN sit as
                                                ' children of AssesseeRep and are matched with the
                                                ' prefix stripped. The PAN goes into a masked box,
                                                ' so text that does not fit the mask may show
                                                ' differently.
                                                If XMLSelectedVariable.HasChildNodes Then
                                                    For k = 0 To XMLSelectedVariable.ChildNodes.Count - 1
                                                        If XMLSelectedVariable.ChildNodes(k) IsNot Nothing Then
                                                            Select Case XMLSelectedVariable.ChildNodes(k).Name.Replace(strVar, "")
                                                                Case "RepName"
                                                                    txtReprName.Text = XMLSelectedVariable.ChildNodes(k).InnerText
                                                                Case "RepAddress"
                                                                    txtReprAddress.Text = XMLSelectedVariable.ChildNodes(k).InnerText
                                                                Case "RepPAN"
                                                                    mskReprPAN.Text = XMLSelectedVariable.ChildNodes(k).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' The civil-code flag is handled like the 94A flag,
                                            ' shown as Yes only for "Y".
                                            Case "PortugeseCC5A"
                                                If XMLSelectedVariable.InnerText = "Y" Then
                                                    cboCivilCode.Text = "Yes"
                                                Else
                                                    cboCivilCode.Text = "No"
                                                End If
                                            ' The flag for a permanent establishment in India is
                                            ' set last in the FilingStatus branch, again Yes only
                                            ' for an exact "Y".
                                            Case "NriPEinIndia"
                                                If XMLSelectedVariable.InnerText = "Y" Then
                                                    cboPEIndiaYes.Text = "Yes"
                                                Else
                                                    cboPEIndiaYes.Text = "No"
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
