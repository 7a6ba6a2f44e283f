' Fills this tax-return form's controls from an imported XML document, mirrors one amount box into
' another, re-reads the assessee's return file when the form closes, and maps function keys to the
' toolbar actions. ImportPartA_GEN1 finds one root element and walks only its PersonalInfo and
' FilingStatus branches. Each recognised element's text is copied into a control, and short codes
' are translated into the display texts the combos use. While it sets the return-type combo, it
' detaches that combo's SelectedIndexChanged handler so the import does not start the handler's
' own logic. Elements it does not recognise are skipped silently.
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is a namespace prefix. It is prepended to RootNodeName for the XPath lookup and
    ''' stripped from every child's Name before matching, so "ITR:PAN" with strVar "ITR:" is
    ''' compared as "PAN". nsmgr must resolve that prefix. Replace strips every occurrence of strVar
    ''' in the name, not just a leading one. Controls whose elements are absent keep whatever text
    ''' they already held.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim XmlNode1, XmlNode2 As Xml.XmlNode

        ' The "//" axis searches the whole document, and SelectSingleNode returns only the first
        ' matching element in document order.
        XmlNode1 = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no root element nothing is imported and the form is left exactly as it was.
        If XmlNode1 Is Nothing Then Exit Sub

        If XmlNode1.HasChildNodes Then
            ' Children are visited by index in document order. If an element name appears twice,
            ' the later one overwrites the control set by the earlier one.
            For l As Integer = 0 To XmlNode1.ChildNodes.Count - 1
                XmlNode2 = XmlNode1.ChildNodes(l)
                If XmlNode2 IsNot Nothing Then
                    ' Only the PersonalInfo and FilingStatus branches are read. Any other child of
                    ' the root is ignored.
                    Select Case XmlNode2.Name.Replace(strVar, "")
                        Case "PersonalInfo"
                            If XmlNode2.HasChildNodes Then
                                Dim XmlNode3 As Xml.XmlNode
                                For l1 As Integer = 0 To XmlNode2.ChildNodes.Count - 1
                                    XmlNode3 = XmlNode2.ChildNodes(l1)
                                    If XmlNode3 IsNot Nothing Then
                                        Select Case XmlNode3.Name.Replace(strVar, "")
                                            Case "AssesseeName"
                                                If XmlNode3.HasChildNodes Then
                                                    For l2 As Integer = 0 To XmlNode3.ChildNodes.Count - 1
                                                        ' Only the three name parts are mapped. Any name
                                                        ' part missing from the XML leaves its textbox
                                                        ' unchanged rather than cleared.
                                                        If XmlNode3.ChildNodes(l2).Name.Replace(strVar, "") = "FirstName" Then
                                                            txtFirstName.Text = XmlNode3.ChildNodes(l2).InnerText
                                                        ElseIf XmlNode3.ChildNodes(l2).Name.Replace(strVar, "") = "MiddleName" Then
                                                            txtMiddleName.Text = XmlNode3.ChildNodes(l2).InnerText
                                                        ElseIf XmlNode3.ChildNodes(l2).Name.Replace(strVar, "") = "SurNameOrOrgName" Then
                                                            txtLastName.Text = XmlNode3.ChildNodes(l2).InnerText
                                                        End If
                                                    Next
                                                End If
                                            Case "PAN"
                                                ' InnerText joins the text of all descendants, so a
                                                ' PAN element with nested markup would yield the
                                                ' concatenated text.
                                                txtPAN.Text = XmlNode3.InnerText
                                            Case "Address"
                                                If XmlNode3.HasChildNodes Then
                                                    For l2 As Integer = 0 To XmlNode3.ChildNodes.Count - 1
                                                        If XmlNode3.ChildNodes(l2) IsNot Nothing Then
                                                            Select Case XmlNode3.ChildNodes(l2).Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    txtAddress1.Text = XmlNode3.ChildNodes(l2).InnerText
                                                                Case "ResidenceName"
                                                                    txtAddress2.Text = XmlNode3.ChildNodes(l2).InnerText
                                                                Case "RoadOrStreet"
                                                                    txtAddress3.Text = XmlNode3.ChildNodes(l2).InnerText
                                                                Case "LocalityOrArea"
                                                                    txtAddress4.Text = XmlNode3.ChildNodes(l2).InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    txtCity.Text = XmlNode3.ChildNodes(l2).InnerText
                                                                Case "StateCode"
                                                                    ' The state and country elements hold codes, which
                                                                    ' DecodeState and GetCountryName turn into the texts
                                                                    ' assigned to the combos.
                                                                    cboState.Text = DecodeState(XmlNode3.ChildNodes(l2).InnerText)
                                                                Case "CountryCode"
                                                                    cboCountry.Text = GetCountryName(XmlNode3.ChildNodes(l2).InnerText)
                                                                Case "PinCode"
                                                                    txtPIN.Text = XmlNode3.ChildNodes(l2).InnerText
                                                                Case "ZipCode"
                                                                    txtZipCode.Text = XmlNode3.ChildNodes(l2).InnerText
                                                                Case "Phone"
                                                                    ' Phone is a nested group whose STDcode and PhoneNo
                                                                    ' children fill two separate boxes. Other children
                                                                    ' of Phone are ignored.
                                                                    If XmlNode3.ChildNodes(l2).HasChildNodes Then
                                                                        For l3 As Integer = 0 To XmlNode3.ChildNodes(l2).ChildNodes.Count - 1
                                                                            If XmlNode3.ChildNodes(l2).ChildNodes(l3) IsNot Nothing Then
                                                                                Select Case XmlNode3.ChildNodes(l2).ChildNodes(l3).Name.Replace(strVar, "")
                                                                                    Case "STDcode"
                                                                                        txtSTDCode.Text = XmlNode3.ChildNodes(l2).ChildNodes(l3).InnerText
                                                                                    Case "PhoneNo"
                                                                                        txtPhoneNo.Text = XmlNode3.ChildNodes(l2).ChildNodes(l3).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If
                                                                Case "CountryCodeMobile"
                                                                    txtMobileNoCountryCode1.Text = XmlNode3.ChildNodes(l2).InnerText
                                                                Case "MobileNo"
                                                                    txtMobileNo1.Text = XmlNode3.ChildNodes(l2).InnerText
                                                                Case "CountryCodeMobileNoSec"
                                                                    txtMobileNoCountryCode2.Text = XmlNode3.ChildNodes(l2).InnerText
                                                                Case "MobileNoSec"
                                                                    txtMobileNo2.Text = XmlNode3.ChildNodes(l2).InnerText
                                                                Case "EmailAddress"
                                                                    txtEmail1.Text = XmlNode3.ChildNodes(l2).InnerText
                                                                Case "EmailAddressSec"
                                                                    txtEmail2.Text = XmlNode3.ChildNodes(l2).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "DOB"
                                                ' CDate parses the text using the current culture's
                                                ' rules. Text it cannot read raises an exception
                                                ' that is not caught here, which stops the rest of
                                                ' the import. For example, "1985-04-12" becomes
                                                ' "12/04/1985". The "/" in the pattern is output as
                                                ' the culture's date separator.
                                                mskDOB.Text = Format(CDate(XmlNode3.InnerText), "dd/MM/yyyy")
                                            Case "EmployerCategory"
                                                ' GOV and OTH are expanded to full words, while PSU
                                                ' and NA are copied as they are. Any other code
                                                ' leaves the combo unchanged.
                                                Select Case XmlNode3.InnerText
                                                    Case "GOV"
                                                        cboEmployerCategory.Text = "Government"
                                                    Case "OTH"
                                                        cboEmployerCategory.Text = "Others"
                                                    Case "PSU", "NA"
                                                        cboEmployerCategory.Text = XmlNode3.InnerText
                                                End Select
                                            Case "Status"
                                                ' Only "I" maps to Individual. Every other value,
                                                ' including an empty one, is shown as HUF.
                                                If XmlNode3.InnerText = "I" Then
                                                    cboStatus.Text = "Individual"
                                                Else
                                                    cboStatus.Text = "HUF"
                                                End If
                                            Case "AadhaarCardNo"
                                                txtAadharNo.Text = XmlNode3.InnerText
                                            Case "AadhaarEnrolmentId"
                                                txtAadharId.Text = XmlNode3.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        Case "FilingStatus"
                            If XmlNode2.HasChildNodes Then
                                Dim XmlNode3 As Xml.XmlNode
                                For l1 As Integer = 0 To XmlNode2.ChildNodes.Count - 1
                                    XmlNode3 = XmlNode2.ChildNodes(l1)
                                    If XmlNode3 IsNot Nothing Then
                                        Select Case XmlNode3.Name.Replace(strVar, "")
                                            Case "DesigOfficerWardorCircle"
                                                txtAssDesignation.Text = XmlNode3.InnerText
                                            Case "ReturnFileSec"
                                                ' Each combo item is tested, and the item whose
                                                ' first two characters begin the XML value is
                                                ' selected. Because the loop does not stop at a
                                                ' match, the last matching item wins. For example, a
                                                ' value "13" selects the last item whose text starts
                                                ' with "13". Substring(0, 2) requires every item to
                                                ' be at least two characters long.
                                                For cnt As Integer = 0 To cboReturnCode.Items.Count - 1
                                                    If XmlNode3.InnerText.StartsWith(cboReturnCode.Items(cnt).ToString.Substring(0, 2)) Then
                                                        cboReturnCode.Text = cboReturnCode.Items(cnt).ToString
                                                    End If
                                                Next
                                            Case "NoticeNo"
                                                txtNoticeNo.Text = XmlNode3.InnerText
                                            Case "NoticeDate"
                                                ' This writes the raw text without date parsing.
                                                ' NoticeDateUnderSec further down writes the same
                                                ' mask box after formatting, so whichever element
                                                ' comes later in the XML decides what is shown.
                                                mskNoticeDate.Text = XmlNode3.InnerText
                                            Case "ReturnType"
                                                ' The handler is detached before the combo's Text is
                                                ' changed, so importing a return type does not run
                                                ' cboReturnType_SelectedIndexChanged. It is attached
                                                ' again right after the Select. A code other than O,
                                                ' R, T or C leaves the combo text unchanged.
                                                RemoveHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
                                                Select Case XmlNode3.InnerText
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
                                            Case "ReceiptNo"
                                                txtReceiptNo.Text = XmlNode3.InnerText
                                            Case "OrigRetFiledDate"
                                                ' This uses the same CDate parse and dd/MM/yyyy
                                                ' display as the date of birth, with the same risk
                                                ' that unreadable text aborts the import.
                                                mskRetDate.Text = Format(CDate(XmlNode3.InnerText), "dd/MM/yyyy")
                                            Case "ResidentialStatus"
                                                Select Case XmlNode3.InnerText
                                                    Case "RES"
                                                        cboResStatus.Text = "Resident"
                                                    Case "NRI"
                                                        cboResStatus.Text = "Non-Resident"
                                                    Case "NOR"
                                                        cboResStatus.Text = "R-NOR"
                                                    ' Any unrecognised or empty residential status falls
                                                    ' back to Resident, unlike the other combos, which
                                                    ' are left unchanged.
                                                    Case Else
                                                        cboResStatus.Text = "Resident"
                                                End Select
                                            Case "BenefitUs115HFlg"
                                                ' Only "Y" becomes Yes, and every other value
                                                ' becomes No. The next line gets the same result
                                                ' through IIf.
                                                cboBenefitUs115HFlg.Text = If(XmlNode3.InnerText = "Y", "Yes", "No")
                                            Case "NotifiedUs94AFlg"
                                                cbo94AYes.Text = IIf(XmlNode3.InnerText = "Y", "Yes", "No")
                                            Case "AsseseeRepFlg"
                                                ' The representative flag drives the two radio
                                                ' buttons. Any value other than "Y" checks rdoNo.
                                                If XmlNode3.InnerText = "Y" Then
                                                    rdoYes.Checked = True
                                                Else
                                                    rdoNo.Checked = True
                                                End If
                                            Case "AssesseeRep"
                                                ' The representative's name, address and PAN come
                                                ' from nested children. Other children are ignored.
                                                If XmlNode3.HasChildNodes Then
                                                    For l3 As Integer = 0 To XmlNode3.ChildNodes.Count - 1
                                                        If XmlNode3.ChildNodes(l3) IsNot Nothing Then
                                                            Select Case XmlNode3.ChildNodes(l3).Name.Replace(strVar, "")
                                                                Case "RepName"
                                                                    txtReprName.Text = XmlNode3.ChildNodes(l3).InnerText
                                                                Case "RepAddress"
                                                                    txtReprAddress.Text = XmlNode3.ChildNodes(l3).InnerText
                                                                Case "RepPAN"
                                                                    mskReprPAN.Text = XmlNode3.ChildNodes(l3).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "PortugeseCC5A"
                                                ' Unlike the Yes/No flags above, only "Y" and "N"
                                                ' are handled here. Any other value leaves
                                                ' cboCivilCode as it was.
                                                If XmlNode3.InnerText = "Y" Then
                                                    cboCivilCode.Text = "Yes"
                                                ElseIf XmlNode3.InnerText = "N" Then
                                                    cboCivilCode.Text = "No"
                                                End If
                                            Case "NoticeDateUnderSec"
                                                ' This writes the same mask box as NoticeDate, but
                                                ' as a parsed date in dd/MM/yyyy form.
                                                mskNoticeDate.Text = Format(CDate(XmlNode3.InnerText), "dd/MM/yyyy")
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Every edit to txtTotIncDTAAppl is copied straight into txtRelief90, replacing anything typed
    ''' there directly.
    ''' </summary>
    Private Sub txtTotIncDTAAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTAAppl.TextChanged
        txtRelief90.Text = txtTotIncDTAAppl.Text
    End Sub

    ''' <summary>
    ''' On every close, the return file is read again for the file number in the first row of
    ''' dtAssesseeInfo. That table must therefore hold at least one row by the time the form closes.
    ''' </summary>
    Private Sub frmITR2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim XMLD As New clsReturnFile
        ' The File_No value is converted with ToString, so a DBNull value is passed on as an empty
        ' string.
        XMLD.ReadFile(dtAssesseeInfo.Rows(0).Item("File_No").ToString)
    End Sub

    ''' <summary>
    ''' This handles this form's KeyDown even though its name refers to frmITR3. Keys F2 to F11 each
    ''' call one toolbar click handler, passing the key event's sender and arguments on. All other
    ''' keys are ignored.
    ''' </summary>
    Private Sub frmITR3_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' F2 runs the fill-from-computation action. The order F2 to F11 follows the sequence
            ' of the toolbar actions, from filling and saving through validating, building and
            ' checking the XML, to previewing, printing, importing and uploading.
            PicFillFrmComputation_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            PicSave_Click(sender, e)
        ElseIf e.KeyCode = Keys.F4 Then
            PicValidateData_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            PicNonEReturnAckno_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            PicGenerateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            picValidateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            PicPreview_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
            PicPrint_Click(sender, e)
        ElseIf e.KeyCode = Keys.F10 Then
            ' F10 runs the XML import, which is where ImportPartA_GEN1 would be reached if
            ' PicImportXML_Click calls it.
            PicImportXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            PicUploadReturn_Click(sender, e)
        End If
    End Sub

End Class
