' Copies one section of a loaded XML return into the form's controls. ImportPartA_GEN1 finds the
' section element with an XPath query, then walks its children by name, handling the PersonalInfo
' and FilingStatus groups. Each recognised leaf's text goes into a text box, combo box, radio
' button or masked box, and state codes, country codes, flags and dates are converted on the way.
' Repeating detail entries are written row by row into two spreadsheet sheets, which gain rows as
' the import proceeds. Elements are matched by name after strVar is removed, so their order in the
' XML matters only where two elements feed the same control; there the later one wins.
Imports System.Xml

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc must already be loaded, and nsmgr must resolve any prefix contained in strVar. Both
    ''' are passed ByRef but are only read here. Controls are written only for elements that are
    ''' present in the XML, so fields absent from the file keep whatever the form held before the
    ''' call.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        'Personal Information
        Dim XMLNodeList As XmlNode
        ' With strVar "p:" and RootNodeName "Root", the query is "//p:Root". The leading //
        ' searches the whole document, and SelectSingleNode returns only the first match in
        ' document order, so a second copy of the section is never read. A prefix that nsmgr
        ' cannot resolve makes the query throw an XPathException.
        XMLNodeList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A missing section is not treated as an error: the method returns and every control stays
        ' as it was.
        If XMLNodeList Is Nothing Then Exit Sub
        If XMLNodeList.HasChildNodes Then
            Dim XMLNode2 As XmlNode
            ' i and i1 are shared by the outer loop and the group loops; the deeper loops declare
            ' their own counters inline.
            Dim i, i1 As Integer

            ' Top-level children are visited by index in document order. Anything other than
            ' PersonalInfo or FilingStatus, including text or comment nodes whose names start with
            ' "#", matches no Case and is skipped.
            For i = 0 To XMLNodeList.ChildNodes.Count - 1
                XMLNode2 = XMLNodeList.ChildNodes(i)
                If Not XMLNode2 Is Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not only a leading
                    ' one. With strVar "p:", the element p:PersonalInfo compares as PersonalInfo.
                    ' The same stripping is repeated at each nested level below.
                    Select Case XMLNode2.Name.Replace(strVar, "")
                        Case "PersonalInfo"

                            Dim XMLNode3 As XmlNode
                            If XMLNode2.HasChildNodes Then
                                ' Each PersonalInfo child fills one or a few controls. If a child
                                ' element is repeated in the XML, the later occurrence overwrites
                                ' the earlier value.
                                For i1 = 0 To XMLNode2.ChildNodes.Count - 1
                                    XMLNode3 = XMLNode2.ChildNodes(i1)
                                    If Not XMLNode3 Is Nothing Then
                                        Select Case XMLNode3.Name.Replace(strVar, "")
                                            Case "AssesseeName"
                                                If XMLNode3.HasChildNodes Then
                                                    ' Name parts are matched one at a time, so a missing
                                                    ' part leaves its text box unchanged rather than
                                                    ' blanking it.
                                                    For i2 As Integer = 0 To XMLNode3.ChildNodes.Count - 1
                                                        Select Case XMLNode3.ChildNodes(i2).Name.Replace(strVar, "")
                                                            Case "FirstName"
                                                                txtFirstName.Text = XMLNode3.ChildNodes(i2).InnerText
                                                            Case "MiddleName"
                                                                txtMiddleName.Text = XMLNode3.ChildNodes(i2).InnerText
                                                            Case "SurNameOrOrgName"
                                                                txtLastName.Text = XMLNode3.ChildNodes(i2).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "PAN"
                                                txtPAN.Text = XMLNode3.InnerText
                                            Case "Address"
                                                If XMLNode3.HasChildNodes Then
                                                    ' Address children map one to one onto controls. The
                                                    ' exceptions are StateCode and CountryCode, whose
                                                    ' raw codes are passed through DecodeState and
                                                    ' GetCountryName, with the returned strings assigned
                                                    ' as combo text.
                                                    For i2 As Integer = 0 To XMLNode3.ChildNodes.Count - 1
                                                        If Not XMLNode3.ChildNodes(i2) Is Nothing Then
                                                            Select Case XMLNode3.ChildNodes(i2).Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    txtAddress1.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "ResidenceName"
                                                                    txtAddress2.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "RoadOrStreet"
                                                                    txtAddress3.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "LocalityOrArea"
                                                                    txtAddress4.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    txtCity.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "StateCode"
                                                                    cboState.Text = DecodeState(XMLNode3.ChildNodes(i2).InnerText)
                                                                Case "CountryCode"
                                                                    cboCountry.Text = GetCountryName(XMLNode3.ChildNodes(i2).InnerText)
                                                                Case "PinCode"
                                                                    txtPIN.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "ZipCode"
                                                                    txtZipCode.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "Phone"
                                                                    ' Phone is the only Address child with children of
                                                                    ' its own. Its STDcode and PhoneNo parts fill
                                                                    ' separate boxes, and a Phone element with no
                                                                    ' children changes neither box.
                                                                    If XMLNode3.ChildNodes(i2).HasChildNodes Then
                                                                        For i3 As Integer = 0 To XMLNode3.ChildNodes(i2).ChildNodes.Count - 1
                                                                            If Not XMLNode3.ChildNodes(i2).ChildNodes(i3) Is Nothing Then
                                                                                Select Case XMLNode3.ChildNodes(i2).ChildNodes(i3).Name.Replace(strVar, "")
                                                                                    Case "STDcode"
                                                                                        txtSTDCode.Text = XMLNode3.ChildNodes(i2).ChildNodes(i3).InnerText
                                                                                    Case "PhoneNo"
                                                                                        txtPhoneNo.Text = XMLNode3.ChildNodes(i2).ChildNodes(i3).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If
                                                                ' The primary and secondary mobile numbers, and the
                                                                ' two e-mail addresses, each have their own box; the
                                                                ' Sec suffix selects the second one.
                                                                Case "CountryCodeMobile"
                                                                    txtCountryCodeMobileNo1.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "MobileNo"
                                                                    txtMobileNo1.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "CountryCodeMobileNoSec"
                                                                    txtCountryCodeMobileNo2.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "MobileNoSec"
                                                                    txtMobileNo2.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "EmailAddress"
                                                                    txtEmail1.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "EmailAddressSec"
                                                                    txtEmail2.Text = XMLNode3.ChildNodes(i2).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "DOB"
                                                ' CDate parses the text and throws
                                                ' InvalidCastException on empty or unparsable input.
                                                ' That ends the method, and controls filled before
                                                ' that point stay filled. A parsed date is rewritten
                                                ' day first with a four-digit year for the masked
                                                ' box.
                                                mskDOB.Text = Format(CDate(XMLNode3.InnerText), "dd/MM/yyyy")
                                            Case "Status"
                                                ' Only the exact text "I" selects Individual; every
                                                ' other value, including empty text, selects HUF.
                                                If XMLNode3.InnerText = "I" Then cboStatus.Text = "Individual" Else cboStatus.Text = "HUF"
                                            Case "AadhaarCardNo"
                                                txtAadharNo.Text = XMLNode3.InnerText
                                            Case "AadhaarEnrolmentId"
                                                txtAadharId.Text = XMLNode3.InnerText
                                        End Select
                                    End If
                                Next i1
                            End If

                        Case "FilingStatus"

                            ' FilingStatus follows the same pattern as PersonalInfo, with its own
                            ' XMLNode3 scoped to this Case block.
                            Dim XMLNode3 As XmlNode
                            If XMLNode2.HasChildNodes Then
                                For i1 = 0 To XMLNode2.ChildNodes.Count - 1
                                    XMLNode3 = XMLNode2.ChildNodes(i1)
                                    If Not XMLNode3 Is Nothing Then
                                        Select Case XMLNode3.Name.Replace(strVar, "")
                                            Case "ReturnFileSec"
                                                ' Each combo item is compared by its first two
                                                ' characters against the start of the ReturnFileSec
                                                ' text. The loop does not stop at a match, so when
                                                ' several items share a prefix the last one in the
                                                ' list is chosen. An item shorter than two
                                                ' characters makes Substring throw
                                                ' ArgumentOutOfRangeException. For example, the text
                                                ' "11" selects an item whose text begins with "11".
                                                For i2 As Integer = 0 To cboReturnCode.Items.Count - 1
                                                    If XMLNode3.InnerText.StartsWith(cboReturnCode.Items(i2).ToString.Substring(0, 2)) Then
                                                        cboReturnCode.Text = cboReturnCode.Items(i2).ToString
                                                    End If
                                                Next
                                            Case "ReturnType"

                                            Case "NoticeDate"
                                                mskNoticeDate.Text = Format(CDate(XMLNode3.InnerText), "dd/MM/yyyy")
                                            Case "ReceiptNo"
                                                txtReceiptNo.Text = XMLNode3.InnerText
                                            Case "OrigRetFiledDate"
                                                mskRetDate.Text = Format(CDate(XMLNode3.InnerText), "dd/MM/yyyy")
                                            ' NoticeDate and NoticeDateUnderSec both fill
                                            ' mskNoticeDate, so whichever appears later inside
                                            ' FilingStatus decides the shown date.
                                            Case "NoticeDateUnderSec"
                                                mskNoticeDate.Text = Format(CDate(XMLNode3.InnerText), "dd/MM/yyyy")
                                            Case "ResidentialStatus"
                                                ' The three residency codes each map to a combo
                                                ' text; any other value, including empty text, falls
                                                ' back to Resident.
                                                Select Case XMLNode3.InnerText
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
                                                ' Only an exact uppercase "Y" gives Yes; lowercase,
                                                ' other or empty text gives No. The same Y-only rule
                                                ' applies to the other Yes/No flags below.
                                                cboBenefitUs115HFlg.Text = If(XMLNode3.InnerText = "Y", "Yes", "No")
                                            Case "PortugeseCC5A"
                                                If XMLNode3.InnerText = "Y" Then
                                                    cboCivilCode.Text = "Yes"
                                                Else : cboCivilCode.Text = "No"
                                                End If
                                            Case "AsseseeRepFlg"
                                                ' Exactly one of the two radio buttons is checked,
                                                ' so the representative answer is always set once
                                                ' this element appears.
                                                If XMLNode3.InnerText = "Y" Then rdoYes.Checked = True Else rdoNo.Checked = True
                                            Case "AssesseeRep"
                                                ' Representative details are read only when the
                                                ' element has children; each part overwrites its own
                                                ' control independently.
                                                If XMLNode3.HasChildNodes Then
                                                    For i2 As Integer = 0 To XMLNode3.ChildNodes.Count - 1
                                                        If Not XMLNode3.ChildNodes(i2) Is Nothing Then
                                                            Select Case XMLNode3.ChildNodes(i2).Name.Replace(strVar, "")
                                                                Case "RepName"
                                                                    txtReprName.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "RepCapacity"
                                                                    ' The codes L, M, G and O select indices 0 to 3 in
                                                                    ' that order, so the combo must keep its items in
                                                                    ' this order with at least four entries. Any other
                                                                    ' code leaves the current selection unchanged.
                                                                    If XMLNode3.ChildNodes(i2).InnerText = "L" Then
                                                                        cboRepCapacity.SelectedIndex = 0
                                                                    ElseIf XMLNode3.ChildNodes(i2).InnerText = "M" Then
                                                                        cboRepCapacity.SelectedIndex = 1
                                                                    ElseIf XMLNode3.ChildNodes(i2).InnerText = "G" Then
                                                                        cboRepCapacity.SelectedIndex = 2
                                                                    ElseIf XMLNode3.ChildNodes(i2).InnerText = "O" Then
                                                                        cboRepCapacity.SelectedIndex = 3
                                                                    End If
                                                                Case "RepAddress"
                                                                    txtReprAddress.Text = XMLNode3.ChildNodes(i2).InnerText
                                                                Case "RepPAN"
                                                                    mskReprPAN.Text = XMLNode3.ChildNodes(i2).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "ConditionsResStatus"
                                                ' Codes 1, 3 and 5 select index 0, and codes 2 and 4
                                                ' select index 1, so the combo shows only two
                                                ' groups. Any other value leaves the selection as it
                                                ' was.
                                                Select Case XMLNode3.InnerText
                                                    Case "1"
                                                        cboSubResident.SelectedIndex = 0
                                                    Case "2"
                                                        cboSubResident.SelectedIndex = 1
                                                    Case "3"
                                                        cboSubResident.SelectedIndex = 0
                                                    Case "4"
                                                        cboSubResident.SelectedIndex = 1
                                                    Case "5"
                                                        cboSubResident.SelectedIndex = 0
                                                End Select
                                            Case "JurisdictionResPrevYr"
                                                If XMLNode3.HasChildNodes Then
                                                    Dim strJuris As String
                                                    ' Only the first child is inspected, and only when
                                                    ' it is named JurisdictionResPrevYrDtls. Any later
                                                    ' jurisdiction entries are not read, so at most one
                                                    ' jurisdiction and TIN reach the form.
                                                    strJuris = XMLNode3.ChildNodes(0).Name.Replace(strVar, "")
                                                    If strJuris = "JurisdictionResPrevYrDtls" Then
                                                        If XMLNode3.ChildNodes(0).HasChildNodes Then
                                                            Dim j As Int16
                                                            For j = 0 To XMLNode3.ChildNodes(0).ChildNodes.Count - 1
                                                                Dim strJurisInfo As String
                                                                strJurisInfo = XMLNode3.ChildNodes(0).ChildNodes(j).Name.Replace(strVar, "")
                                                                Select Case strJurisInfo
                                                                    Case "JurisdictionResidence"
                                                                        ' The combo text joins the name returned by
                                                                        ' GetCountryName, a hyphen and the raw code. For
                                                                        ' example, the name "X" with the code "99" gives
                                                                        ' "X-99".
                                                                        cboNonResJuri.Text = GetCountryName(XMLNode3.ChildNodes(0).ChildNodes(j).InnerText) & "-" & XMLNode3.ChildNodes(0).ChildNodes(j).InnerText
                                                                    Case "TIN"
                                                                        txtNonResTIN.Text = XMLNode3.ChildNodes(0).ChildNodes(j).InnerText
                                                                End Select
                                                            Next
                                                        End If
                                                    End If
                                                End If
                                            Case "TotalPrStayIndiaPrevYr"
                                                ' The previous-year stay goes to txtNonResPeriod,
                                                ' while the next element, the four-preceding-years
                                                ' total, is written to txtNonResTIN2.
                                                txtNonResPeriod.Text = XMLNode3.InnerText
                                            Case "TotalPrStayIndia4PrecYr"
                                                txtNonResTIN2.Text = XMLNode3.InnerText
                                            Case "NriPEinIndia"
                                                If XMLNode3.InnerText = "Y" Then
                                                    cboPEIndiaYes.Text = "Yes"
                                                Else
                                                    cboPEIndiaYes.Text = "No"
                                                End If
                                            Case "CompDirectorPrvYrFlg"
                                                ' IIf evaluates both branches and returns Object,
                                                ' which becomes the combo text. Both branches are
                                                ' constants, so the rule stays Y-only as above.
                                                cboDirector.Text = IIf(XMLNode3.InnerText = "Y", "Yes", "No")
                                            Case "CompDirectorPrvYr"
                                                If XMLNode3.HasChildNodes Then
                                                    ' intRow counts rows written, not XML children. It
                                                    ' advances only after a CompDirectorPrvYrDtls
                                                    ' element with children has been written, so rows
                                                    ' fill from 0 without gaps and overwrite any rows
                                                    ' already in the sheet.
                                                    Dim intRow As Int16 = 0
                                                    For i2 As Int16 = 0 To XMLNode3.ChildNodes.Count - 1
                                                        ' Before each child, the sheet grows by one row
                                                        ' whenever intRow has reached the last row, which
                                                        ' keeps a spare empty row after the data. With
                                                        ' RowCount 1 and intRow 0, the test 0 >= 0 adds a
                                                        ' row, giving 2. After the first entry intRow is 1,
                                                        ' so 1 >= 1 adds another, giving 3. The test runs
                                                        ' even for children that turn out not to be detail
                                                        ' entries.
                                                        If intRow >= sprDirector_Sheet1.RowCount - 1 Then
                                                            sprDirector_Sheet1.RowCount += 1
                                                        End If
                                                        Select Case XMLNode3.ChildNodes(i2).Name.Replace(strVar, "")
                                                            Case "CompDirectorPrvYrDtls"
                                                                If XMLNode3.ChildNodes(i2).HasChildNodes Then
                                                                    ' Columns are fixed by element name: company name 0,
                                                                    ' company type 1, PAN 2, shares type 3, DIN 4. PAN
                                                                    ' and DIN are assigned through Text, and the others
                                                                    ' through Value.
                                                                    For k1 As Int16 = 0 To XMLNode3.ChildNodes(i2).ChildNodes.Count - 1
                                                                        Select Case XMLNode3.ChildNodes(i2).ChildNodes(k1).Name.Replace(strVar, "")
                                                                            Case "NameOfCompany"
                                                                                sprDirector_Sheet1.Cells(intRow, 0).Value = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "CompanyType"
                                                                                sprDirector_Sheet1.Cells(intRow, 1).Value = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "PAN"
                                                                                sprDirector_Sheet1.Cells(intRow, 2).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "SharesTypes"
                                                                                sprDirector_Sheet1.Cells(intRow, 3).Value = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "DIN"
                                                                                sprDirector_Sheet1.Cells(intRow, 4).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                        End Select
                                                                    Next k1
                                                                    intRow += 1
                                                                End If
                                                        End Select
                                                    Next i2
                                                End If
                                            Case "HeldUnlistedEqShrPrYrFlg"
                                                cboUnlisted.Text = IIf(XMLNode3.InnerText = "Y", "Yes", "No")
                                            Case "HeldUnlistedEqShrPrYr"
                                                If XMLNode3.HasChildNodes Then
                                                    ' Unlisted holdings use the same row counting and
                                                    ' spare-row growth as the director sheet, but fill
                                                    ' fourteen columns, 0 to 13.
                                                    Dim intRow As Int16 = 0
                                                    For i2 As Int16 = 0 To XMLNode3.ChildNodes.Count - 1
                                                        If intRow >= sprUnlisted_Sheet1.RowCount - 1 Then
                                                            sprUnlisted_Sheet1.RowCount += 1
                                                        End If
                                                        Select Case XMLNode3.ChildNodes(i2).Name.Replace(strVar, "")
                                                            Case "HeldUnlistedEqShrPrYrDtls"
                                                                If XMLNode3.ChildNodes(i2).HasChildNodes Then
                                                                    ' Columns run from company name, type and PAN (0 to
                                                                    ' 2), through opening shares and cost (3 and 4),
                                                                    ' shares acquired (5), purchase date (6), and face,
                                                                    ' issue and purchase price per share (7 to 9). They
                                                                    ' continue with shares transferred and sale
                                                                    ' consideration (10 and 11), and end with closing
                                                                    ' shares and cost (12 and 13).
                                                                    For k1 As Int16 = 0 To XMLNode3.ChildNodes(i2).ChildNodes.Count - 1
                                                                        Select Case XMLNode3.ChildNodes(i2).ChildNodes(k1).Name.Replace(strVar, "")
                                                                            Case "NameOfCompany"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 0).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "CompanyType"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 1).Value = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "PAN"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 2).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "OpngBalNumberOfShares"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 3).Value = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "OpngBalCostOfAcquisition"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 4).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "ShrAcqDurYrNumberOfShares"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 5).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "DateOfSubscrPurchase"
                                                                                ' An empty purchase date is skipped before CDate,
                                                                                ' which would throw on empty text, so that cell
                                                                                ' keeps its previous content. A non-empty date is
                                                                                ' shown day first.
                                                                                If XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText <> "" Then sprUnlisted_Sheet1.Cells(intRow, 6).Text = Format(CDate(XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText), "dd/MM/yyyy")
                                                                            Case "FaceValuePerShare"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 7).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "IssuePricePerShare"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 8).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "PurchasePricePerShare"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 9).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "ShrTrnfNumberOfShares"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 10).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "ShrTrnfSaleConsideration"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 11).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "ClsngBalNumberOfShares"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 12).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                            Case "ClsngBalCostOfAcquisition"
                                                                                sprUnlisted_Sheet1.Cells(intRow, 13).Text = XMLNode3.ChildNodes(i2).ChildNodes(k1).InnerText
                                                                        End Select
                                                                    Next k1
                                                                    ' The row index moves on only after a detail entry
                                                                    ' that has children, so empty or unrecognised
                                                                    ' entries do not leave blank rows between filled
                                                                    ' ones.
                                                                    intRow += 1
                                                                End If
                                                        End Select
                                                    Next i2
                                                End If
                                        End Select
                                    End If
                                Next i1
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
End Class
