' Loads the general organisation details and filing status of a return from an XML document into
' this form's controls. ImportPartA_GEN1 finds the first PartA_GEN1 element in the shared XmlDoc
' through the namespace manager nsmgr. It then walks that element's OrgFirmInfo and FilingStatus
' children, matching each element by its name with strVar removed. It copies the element's text,
' or a label mapped from a code, into a text box, masked box, combo box or radio button. XmlDoc,
' nsmgr and strVar must be set before the call, and controls whose elements are absent keep
' whatever value they already held.
Imports System.Xml


Partial Public Class frmITR516

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the organisation and filing-status controls from the PartA_GEN1 block. Nothing is
    ''' cleared first, so an element that appears twice leaves the value of the later one, in
    ''' document order.
    ''' </summary>
    Private Sub ImportPartA_GEN1()
        ' Any runtime error inside the walk skips only the failing statement and carries on with
        ' the next one. For example, an element whose text CDate cannot parse leaves its control
        ' unchanged instead of ending the import.
        On Error Resume Next
        ' The "//" path matches a PartA_GEN1 element at any depth and returns the first in
        ' document order. The prefix in strVar is resolved through nsmgr.
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "PartA_GEN1", nsmgr)

        ' If the block is absent, no control is touched.
        If node Is Nothing Then Exit Sub

        Dim nodeList As XmlNodeList
        Dim childnodeList As XmlNodeList
        Dim node1 As XmlNode
        Dim i As Int32

        If node.HasChildNodes = True Then
            ' The child list is captured here, so reusing the variable node for grandchildren
            ' further down does not disturb this outer loop.
            nodeList = node.ChildNodes
            For i = 0 To nodeList.Count - 1
                node1 = nodeList(i)
                If node1 IsNot Nothing Then
                    ' Element names are compared after every occurrence of strVar is removed, so
                    ' prefixed names match these plain case labels. Names that match no case are
                    ' ignored.
                    Select Case node1.Name.Replace(strVar, "")
                        Case "OrgFirmInfo"
                            If node1.HasChildNodes = True Then
                                Dim j As Int32
                                childnodeList = node1.ChildNodes
                                For j = 0 To childnodeList.Count - 1
                                    ' The variable node is reused for each OrgFirmInfo child, and
                                    ' its original PartA_GEN1 reference is no longer needed after
                                    ' this point.
                                    node = childnodeList(j)
                                    If node IsNot Nothing Then
                                        Select Case node.Name.Replace(strVar, "")
                                            Case "AssesseeName"
                                                If node.HasChildNodes = True Then
                                                    Dim k As Int32
                                                    Dim subnodList As XmlNodeList
                                                    subnodList = node.ChildNodes
                                                    For k = 0 To subnodList.Count - 1
                                                        ' Only the current name and the old name are read
                                                        ' from AssesseeName, and other sub-elements are
                                                        ' skipped.
                                                        Select Case subnodList(k).Name.Replace(strVar, "")
                                                            Case "SurNameOrOrgName"
                                                                txtOrgName.Text = subnodList(k).InnerText
                                                            Case "OrgOldName"
                                                                txtOldName.Text = subnodList(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "PAN"
                                                txtPAN.Text = node.InnerText
                                            Case "LLPINissuedByMCA"
                                                txtLLPIN.Text = node.InnerText
                                            Case "Address"
                                                If node.HasChildNodes = True Then
                                                    Dim k As Int32
                                                    Dim subnodList As XmlNodeList
                                                    subnodList = node.ChildNodes
                                                    For k = 0 To subnodList.Count - 1
                                                        If subnodList(k) IsNot Nothing Then
                                                            Select Case subnodList(k).Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    ' node.ChildNodes(k) is the same node as
                                                                    ' subnodList(k), so each address field reads the
                                                                    ' sub-element whose name was just matched.
                                                                    txtAddress1.Text = node.ChildNodes(k).InnerText
                                                                Case "ResidenceName"
                                                                    txtAddress2.Text = node.ChildNodes(k).InnerText
                                                                Case "RoadOrStreet"
                                                                    txtAddress3.Text = node.ChildNodes(k).InnerText
                                                                Case "LocalityOrArea"
                                                                    txtAddress4.Text = node.ChildNodes(k).InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    txtCity.Text = node.ChildNodes(k).InnerText
                                                                Case "StateCode"
                                                                    ' The state code element is not shown as it stands.
                                                                    ' DecodeState turns it into the text placed in the
                                                                    ' state combo box.
                                                                    cboState.Text = DecodeState(node.ChildNodes(k).InnerText)
                                                                Case "CountryCode"
                                                                    ' The country code likewise goes through
                                                                    ' GetCountryName before it reaches the country combo
                                                                    ' box.
                                                                    cboCountry.Text = GetCountryName(node.ChildNodes(k).InnerText)
                                                                Case "PinCode"
                                                                    txtPIN.Text = node.ChildNodes(k).InnerText
                                                                Case "Phone"
                                                                    ' Phone is a nested element, so its STD code and
                                                                    ' number are read from its own children rather than
                                                                    ' from its combined text.
                                                                    If node.ChildNodes(k).HasChildNodes = True Then
                                                                        Dim m As Int32
                                                                        For m = 0 To node.ChildNodes(k).ChildNodes.Count - 1
                                                                            If node.ChildNodes(k).ChildNodes(m) IsNot Nothing Then
                                                                                Select Case node.ChildNodes(k).ChildNodes(m).Name.Replace(strVar, "")
                                                                                    Case "STDcode"
                                                                                        txtSTDCode.Text = node.ChildNodes(k).ChildNodes(m).InnerText
                                                                                    Case "PhoneNo"
                                                                                        txtPhoneNo.Text = node.ChildNodes(k).ChildNodes(m).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If
                                                                Case "MobileNo"
                                                                    txtMobileNo1.Text = node.ChildNodes(k).InnerText
                                                                Case "MobileNoSec"
                                                                    txtMobileNo2.Text = node.ChildNodes(k).InnerText
                                                                Case "EmailAddress"
                                                                    txtEmail1.Text = node.ChildNodes(k).InnerText
                                                                Case "EmailAddressSecondary"
                                                                    txtEmail2.Text = node.ChildNodes(k).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "DateOFFormOrIncorp"
                                                ' The date is only written when IsDate accepts the
                                                ' text. It is then reformatted as two-digit day,
                                                ' two-digit month and four-digit year, separated by
                                                ' slashes, to suit the masked box.
                                                If IsDate(node.InnerText) = True Then
                                                    mskDOB.Text = Format(CDate(node.InnerText), "dd/MM/yyyy")
                                                End If
                                            Case "StatusOrCompanyType"
                                                ' Only the status codes 1, 2, 14 and 9 are mapped to
                                                ' labels. Any other code leaves cboStatus unchanged.
                                                ' For example, text "14" sets "AOP/BOI".
                                                If node.InnerText = "1" Then
                                                    cboStatus.Text = "Firm"
                                                ElseIf node.InnerText = "2" Then
                                                    cboStatus.Text = "Local Authority"
                                                ElseIf node.InnerText = "14" Then
                                                    cboStatus.Text = "AOP/BOI"
                                                ElseIf node.InnerText = "9" Then
                                                    cboStatus.Text = "Artificial juridical person"
                                                End If
                                            Case "SubStatus"
                                                ' Nine sub-status codes are mapped to their labels,
                                                ' and an unlisted code leaves cboSubStatus as it
                                                ' was. For example, text "5" selects "Limited
                                                ' Liability Partnership".
                                                If node.InnerText = "10" Then
                                                    cboSubStatus.Text = "Partnership Firm"
                                                ElseIf node.InnerText = "5" Then
                                                    cboSubStatus.Text = "Limited Liability Partnership"
                                                ElseIf node.InnerText = "3" Then
                                                    cboSubStatus.Text = "Cooperative Bank"
                                                ElseIf node.InnerText = "11" Then
                                                    cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act"
                                                ElseIf node.InnerText = "4" Then
                                                    cboSubStatus.Text = "Cooperative Society"
                                                ElseIf node.InnerText = "7" Then
                                                    cboSubStatus.Text = "Private Discretionary Trust"
                                                ElseIf node.InnerText = "12" Then
                                                    cboSubStatus.Text = "Estate of the deseased"
                                                ElseIf node.InnerText = "13" Then
                                                    cboSubStatus.Text = "Any other Trust/Institution"
                                                ElseIf node.InnerText = "8" Then
                                                    cboSubStatus.Text = "Any Other AOP/BOI"
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        Case "FilingStatus"
                            If node1.HasChildNodes = True Then
                                Dim j As Int32
                                Dim childnodeList1 As XmlNodeList
                                Dim node2 As XmlNode
                                childnodeList1 = node1.ChildNodes
                                For j = 0 To childnodeList1.Count - 1
                                    node2 = childnodeList1(j)
                                    If node2 IsNot Nothing Then
                                        Select Case node2.Name.Replace(strVar, "")
                                            Case "ReturnFileSec"
                                                Dim k As Int32
                                                For k = 0 To cboReturnCode.Items.Count - 1
                                                    ' InnerText concatenates the text of all
                                                    ' descendants, including any NoticeNo and NoticeDate
                                                    ' children, so only its start is compared. Each
                                                    ' combo item's first two characters are tested
                                                    ' against that start. For example, text beginning
                                                    ' "12" selects the item whose text begins "12". The
                                                    ' loop does not stop at a match, so the last
                                                    ' matching item wins.
                                                    If node2.InnerText.StartsWith(cboReturnCode.Items(k).ToString.Substring(0, 2)) Then
                                                        cboReturnCode.Text = cboReturnCode.Items(k).ToString
                                                    End If
                                                Next
                                                ' ReturnFileSec can also carry notice details as
                                                ' children, and these are read separately after the
                                                ' section code.
                                                If node2.HasChildNodes = True Then
                                                    Dim m As Int32
                                                    For m = 0 To node2.ChildNodes.Count - 1
                                                        If node2.ChildNodes(m) IsNot Nothing Then
                                                            Select Case node2.ChildNodes(m).Name.Replace(strVar, "")
                                                                Case "NoticeNo"
                                                                    txtNoticeNo.Text = node2.ChildNodes(m).InnerText
                                                                Case "NoticeDate"
                                                                    ' Unlike the other date fields, this one has no
                                                                    ' IsDate check. Text that CDate rejects raises an
                                                                    ' error, which is skipped, and mskNoticeDate keeps
                                                                    ' its previous value.
                                                                    mskNoticeDate.Text = Format(CDate(node2.ChildNodes(m).InnerText), "dd/MM/yyyy")
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "DesigTaxOfficeInfo"
                                                ' Only the first child's text is used. The
                                                ' designation is taken from position rather than by
                                                ' name.
                                                txtAssDesignation.Text = node2.ChildNodes(0).InnerText
                                            Case "ReturnType"
                                                ' Only "O" and "R" are recognised as return types,
                                                ' and any other value leaves cboReturnType
                                                ' untouched.
                                                If node2.InnerText = "O" Then
                                                    cboReturnType.Text = "Original"
                                                ElseIf node2.InnerText = "R" Then
                                                    cboReturnType.Text = "Revised"
                                                End If
                                            Case "ReceiptNo"
                                                txtReceiptNo.Text = node2.InnerText
                                            Case "OrigRetFiledDate"
                                                If IsDate(node2.InnerText) = True Then
                                                    mskRetDate.Text = Format(CDate(node2.InnerText), "dd/MM/yyyy")
                                                End If
                                            Case "NoticeDateUnderSec"
                                                If IsDate(node2.InnerText) = True Then
                                                    ' This writes the same masked box as NoticeDate
                                                    ' above, so whichever of the two elements comes
                                                    ' later in the document decides the shown date.
                                                    mskNoticeDate.Text = Format(CDate(node2.InnerText), "dd/MM/yyyy").ToString
                                                End If
                                            Case "ResidentialStatus"
                                                Dim ResStat As String
                                                ' Unlike the other coded fields, an unrecognised or
                                                ' empty residential status falls back to "Resident"
                                                ' instead of leaving the combo box unchanged.
                                                Select Case node2.InnerText
                                                    Case "RES"
                                                        ResStat = "Resident"
                                                    Case "NRI"
                                                        ResStat = "Non-Resident"
                                                    Case "NOR"
                                                        ResStat = "R-NOR"
                                                    Case Else
                                                        ResStat = "Resident"
                                                End Select
                                                cboResStatus.Text = ResStat
                                            Case "NotifiedUs94AFlg"
                                                ' Any value other than "Y", including empty text,
                                                ' selects the No option.
                                                If node2.InnerText = "Y" Then
                                                    rdo94AYes.Checked = True
                                                Else
                                                    rdo94ANo.Checked = True
                                                End If
                                            Case "NRI_PE"
                                                ' Only an explicit "Y" or "N" changes the
                                                ' permanent-establishment option, and other text
                                                ' leaves both radio buttons as they were.
                                                If node2.InnerText = "Y" Then
                                                    rdoPEIndiaYes.Checked = True
                                                ElseIf node2.InnerText = "N" Then
                                                    rdoPEIndiaNo.Checked = True
                                                End If
                                            Case "FiiFpiFlag"
                                                ' Only "Y" and "N" are mapped, to "Yes" and "No",
                                                ' and any other value leaves cboFPI unchanged.
                                                If node2.InnerText = "Y" Then
                                                    cboFPI.Text = "Yes"
                                                ElseIf node2.InnerText = "N" Then
                                                    cboFPI.Text = "No"
                                                End If
                                            Case "SebiRegnNo"
                                                txtSEBIRegNo.Text = node2.InnerText
                                            Case "AsseseeRepFlg"
                                                ' As with the 94A flag, anything but "Y" selects
                                                ' rdoNo.
                                                If node2.InnerText = "Y" Then
                                                    rdoYes.Checked = True
                                                Else
                                                    rdoNo.Checked = True
                                                End If
                                            Case "AssesseeRep"
                                                ' The representative's name, address and PAN come
                                                ' from named children. A missing child simply leaves
                                                ' its control unchanged.
                                                If node2.HasChildNodes = True Then
                                                    Dim k As Int32
                                                    For k = 0 To node2.ChildNodes.Count - 1
                                                        If node2.ChildNodes(k) IsNot Nothing Then
                                                            Select Case node2.ChildNodes(k).Name.Replace(strVar, "")
                                                                Case "RepName"
                                                                    txtReprName.Text = node2.ChildNodes(k).InnerText
                                                                Case "RepAddress"
                                                                    txtReprAddress.Text = node2.ChildNodes(k).InnerText
                                                                Case "RepPAN"
                                                                    ' The PAN is assigned straight to the masked box, so
                                                                    ' any text that does not fit the mask is handled by
                                                                    ' the control.
                                                                    mskReprPAN.Text = node2.ChildNodes(k).InnerText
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
