' Fills the general-information part of the ITR3 form from an imported XML return.
' ImportPartA_GEN1 finds the first element whose name is strVar followed by RootNodeName, anywhere
' in the document. It then walks that element's PersonalInfo and FilingStatus children level by
' level, comparing each element name with strVar removed. It copies the element text, or a display
' value mapped from a code, into the form's text boxes, masked boxes, combo boxes and radio
' buttons. Unrecognised elements are ignored, and fields with no matching element keep whatever
' they already held.
Imports System.Xml

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads data only; XmlDoc and nsmgr are not reassigned here despite ByRef. strVar must be the
    ''' same string the XML element names carry, since it is used both to build the XPath and to
    ''' strip names before matching.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as CDate failing on unparseable text, makes execution resume at
        ' the next statement. A bad value therefore leaves its one control unchanged, and the rest
        ' of the import still runs.
        On Error Resume Next

        Dim RootNode As XmlNode
        ' The leading "//" searches the whole document, and SelectSingleNode returns only the
        ' first match in document order. nsmgr must resolve any namespace prefix contained in
        ' strVar.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no root element, nothing on the form is touched.
        If RootNode Is Nothing Then Exit Sub
        Dim n As XmlNode
        If RootNode.HasChildNodes Then
            Dim i As Integer
            For i = 0 To RootNode.ChildNodes.Count - 1
                n = RootNode.ChildNodes(i)
                If n Is Nothing Then Continue For

                ' Replace strips every occurrence of strVar in the name, not just a leading one.
                ' Only the two direct children handled below are read; other siblings fall through
                ' the Select.
                Select Case n.Name.Replace(strVar, "")
                    ' PersonalInfo holds flat values plus the nested AssesseeName and Address
                    ' groups, which are read one level deeper.
                    Case "PersonalInfo"   'Starting Element
                        Dim r As XmlNode
                        Dim j As Integer
                        If n.HasChildNodes Then
                            For j = 0 To n.ChildNodes.Count - 1
                                r = n.ChildNodes(j)
                                If r Is Nothing Then Continue For
                                Select Case r.Name.Replace(strVar, "")
                                    Case "AssesseeName"
                                        Dim l As Integer
                                        If r.HasChildNodes Then
                                            For l = 0 To r.ChildNodes.Count - 1
                                                ' Name parts are matched by child element name, so
                                                ' their order in the XML does not matter.
                                                Select Case r.ChildNodes(l).Name.Replace(strVar, "")
                                                    Case "FirstName"
                                                        txtFirstName.Text = r.ChildNodes(l).InnerText
                                                    Case "MiddleName"
                                                        txtMiddleName.Text = r.ChildNodes(l).InnerText
                                                    Case "SurNameOrOrgName"
                                                        txtLastName.Text = r.ChildNodes(l).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "PAN"
                                        txtPAN.Text = r.InnerText
                                    ' Address mixes plain fields with a further nested Phone
                                    ' group. Mobile numbers and e-mail addresses also sit here
                                    ' rather than directly under PersonalInfo.
                                    Case "Address"
                                        Dim l As Integer
                                        If r.HasChildNodes Then
                                            For l = 0 To r.ChildNodes.Count - 1
                                                If r.ChildNodes(l) Is Nothing Then Continue For
                                                Select Case r.ChildNodes(l).Name.Replace(strVar, "")
                                                    Case "ResidenceNo"
                                                        txtAddress1.Text = r.ChildNodes(l).InnerText
                                                    Case "ResidenceName"
                                                        txtAddress2.Text = r.ChildNodes(l).InnerText
                                                    Case "RoadOrStreet"
                                                        txtAddress3.Text = r.ChildNodes(l).InnerText
                                                    Case "LocalityOrArea"
                                                        txtAddress4.Text = r.ChildNodes(l).InnerText
                                                    Case "CityOrTownOrDistrict"
                                                        txtCity.Text = r.ChildNodes(l).InnerText
                                                    Case "StateCode"
                                                        ' State and country arrive as codes and are
                                                        ' converted by DecodeState and GetCountryName before
                                                        ' being shown as combo text.
                                                        cboState.Text = DecodeState(r.ChildNodes(l).InnerText)
                                                    Case "CountryCode"
                                                        cboCountry.Text = GetCountryName(r.ChildNodes(l).InnerText)
                                                    Case "PinCode"
                                                        txtPIN.Text = r.ChildNodes(l).InnerText
                                                    Case "ZipCode"
                                                        txtZipCode.Text = r.ChildNodes(l).InnerText
                                                    Case "Phone"
                                                        ' Phone has its own children, STD code and number,
                                                        ' so it needs a third nested loop.
                                                        If r.ChildNodes(l).HasChildNodes Then
                                                            Dim p As Integer
                                                            For p = 0 To r.ChildNodes(l).ChildNodes.Count - 1
                                                                If r.ChildNodes(l).ChildNodes(p) Is Nothing Then Continue For
                                                                Select Case r.ChildNodes(l).ChildNodes(p).Name.Replace(strVar, "")
                                                                    Case "STDcode"
                                                                        txtSTDCode.Text = r.ChildNodes(l).ChildNodes(p).InnerText
                                                                    Case "PhoneNo"
                                                                        txtPhoneNo.Text = r.ChildNodes(l).ChildNodes(p).InnerText
                                                                End Select
                                                            Next
                                                        End If
                                                    Case "CountryCodeMobile"
                                                        txtCountryCodeMobileNo1.Text = r.ChildNodes(l).InnerText
                                                    Case "MobileNo"
                                                        txtMobileNo1.Text = r.ChildNodes(l).InnerText
                                                    Case "CountryCodeMobileNoSec"
                                                        txtCountryCodeMobileNo2.Text = r.ChildNodes(l).InnerText
                                                    Case "MobileNoSec"
                                                        txtMobileNo2.Text = r.ChildNodes(l).InnerText
                                                    Case "EmailAddress"
                                                        txtEmail1.Text = r.ChildNodes(l).InnerText
                                                    Case "EmailAddressSec"
                                                        txtEmail2.Text = r.ChildNodes(l).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "DOB"
                                        ' CDate parses the text using the current culture, and the
                                        ' result is reformatted to the day-first form the masked
                                        ' box expects. For example, "2015-07-31" becomes
                                        ' "31/07/2015".
                                        mskDOB.Text = Format(CDate(r.InnerText), "dd/MM/yyyy")
                                    Case "EmployerCategory"
                                        ' Only GOV and OTH are expanded to words. PSU and NA are
                                        ' shown as they are, and any other value leaves the combo
                                        ' unchanged.
                                        Select Case r.InnerText
                                            Case "GOV"
                                                cboEmployerCategory.Text = "Government"
                                            Case "OTH"
                                                cboEmployerCategory.Text = "Others"
                                            Case "PSU", "NA"
                                                cboEmployerCategory.Text = r.InnerText
                                        End Select
                                    Case "Status"
                                        ' Any value other than "I", including an empty element, is
                                        ' treated as HUF.
                                        If r.InnerText = "I" Then
                                            cboStatus.Text = "Individual"
                                        Else
                                            cboStatus.Text = "HUF"
                                        End If
                                    Case "AadhaarCardNo"
                                        txtAadharNo.Text = r.InnerText
                                    Case "AadhaarEnrolmentId"
                                        txtAadharId.Text = r.InnerText
                                End Select
                            Next
                        End If
                    ' FilingStatus holds return-level details: section, return type, notice and
                    ' receipt data, residential status, the yes/no flags, and the representative's
                    ' details.
                    Case "FilingStatus"
                        If n.HasChildNodes Then
                            Dim r As XmlNode
                            Dim j As Integer
                            For j = 0 To n.ChildNodes.Count - 1
                                r = n.ChildNodes(j)
                                If r Is Nothing Then Continue For
                                Select Case r.Name.Replace(strVar, "")
                                    Case "DesigOfficerWardorCircle"
                                        txtAssDesignation.Text = r.InnerText
                                    Case "ReturnFileSec"
                                        Dim k As Integer
                                        ' Each combo item's first two characters are compared with
                                        ' the start of the XML text. For example, text "12"
                                        ' selects an item beginning "12". The loop does not stop
                                        ' at a match, so if several items share the same two
                                        ' characters, the last one wins.
                                        For k = 0 To cboReturnCode.Items.Count - 1
                                            If r.InnerText.StartsWith(cboReturnCode.Items(k).ToString.Substring(0, 2)) Then cboReturnCode.Text = cboReturnCode.Items(k).ToString
                                        Next
                                    Case "NoticeNo"
                                        txtNoticeNo.Text = r.InnerText
                                    Case "ReturnType"
                                        ' The handler is detached so that setting the text during
                                        ' import does not run cboReturnType_SelectedIndexChanged.
                                        ' It is reattached right after; because of On Error Resume
                                        ' Next, the AddHandler line is still reached even if a
                                        ' statement between fails.
                                        RemoveHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
                                        ' An unknown return-type code leaves the combo as it was.
                                        Select Case r.InnerText
                                            Case "O"
                                                cboReturnType.Text = "Original"
                                            Case "R"
                                                cboReturnType.Text = "Revised"
                                            Case "T"
                                                cboReturnType.Text = "Rectification"
                                            Case "C"
                                                cboReturnType.Text = "Defective Return u/s139(9)"
                                        End Select
                                        AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged

                                    Case "NoticeDateUnderSec"
                                        ' Notice and original-filing dates go through the same
                                        ' CDate and dd/MM/yyyy conversion as the date of birth.
                                        mskNoticeDate.Text = Format(CDate(r.InnerText), "dd/MM/yyyy")
                                    Case "ReceiptNo"
                                        txtReceiptNo.Text = r.InnerText
                                    Case "OrigRetFiledDate"
                                        mskRetDate.Text = Format(CDate(r.InnerText), "dd/MM/yyyy")
                                    Case "ResidentialStatus"
                                        ' Unknown or empty residential status codes default to
                                        ' Resident rather than leaving the previous value in
                                        ' place.
                                        Select Case r.InnerText
                                            Case "RES"
                                                cboResStatus.Text = "Resident"
                                            Case "NRI"
                                                cboResStatus.Text = "Non-Resident"
                                            Case "NOR"
                                                cboResStatus.Text = "R-NOR"
                                            Case Else
                                                cboResStatus.Text = "Resident"
                                        End Select
                                    Case "BenefitUs115HFlg"
                                        ' Each Y/N flag maps "Y" to Yes and anything else,
                                        ' including empty text, to No.
                                        If r.InnerText = "Y" Then cboBenefitUs115HFlg.Text = "Yes" Else cboBenefitUs115HFlg.Text = "No"
                                    Case "NotifiedUs94AFlg"
                                        If r.InnerText = "Y" Then
                                            cbo94AYes.Text = "Yes"
                                        Else
                                            cbo94AYes.Text = "No"
                                        End If
                                    Case "AsseseeRepFlg"
                                        ' Setting one radio button is enough if rdoYes and rdoNo
                                        ' share a container, since WinForms then clears the other.
                                        If r.InnerText = "Y" Then
                                            rdoYes.Checked = True
                                        Else
                                            rdoNo.Checked = True
                                        End If
                                    Case "AssesseeRep"
                                        ' Representative details are read only when an AssesseeRep
                                        ' element is present. Its absence does not clear fields
                                        ' already filled, whatever the flag above says.
                                        If r.HasChildNodes Then
                                            Dim l As Integer
                                            For l = 0 To r.ChildNodes.Count - 1
                                                If r.ChildNodes(l) Is Nothing Then Continue For
                                                Select Case r.ChildNodes(l).Name.Replace(strVar, "")
                                                    Case "RepName"
                                                        txtReprName.Text = r.ChildNodes(l).InnerText
                                                    Case "RepAddress"
                                                        txtReprAddress.Text = r.ChildNodes(l).InnerText
                                                    Case "RepPAN"
                                                        mskReprPAN.Text = r.ChildNodes(l).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "PortugeseCC5A"
                                        ' Same Y-or-No mapping as the other flags, applied to the
                                        ' civil-code combo.
                                        If r.InnerText = "Y" Then cboCivilCode.Text = "Yes" Else cboCivilCode.Text = "No"
                                    Case "NriPEinIndia"
                                        ' The permanent-establishment flag is the last
                                        ' FilingStatus field handled; any later siblings are
                                        ' skipped by the Select.
                                        If r.InnerText = "Y" Then
                                            cboPEIndiaYes.Text = "Yes"
                                        Else
                                            cboPEIndiaYes.Text = "No"
                                        End If
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
    End Sub

End Class
