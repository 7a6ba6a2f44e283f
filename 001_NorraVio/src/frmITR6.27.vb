' Fills the organisation-details and filing-status controls of the form from one section of a
' return XML document. The section is found by XPath. Its children are then walked by hand, and
' each element is matched on its name with the prefix removed. Matching elements have their text
' copied into textboxes, combo boxes and radio buttons, and coded values are turned into display
' text on the way. Elements with any other name are ignored, and elements that are absent leave
' their controls as they were, so values already on the form survive a partial import.
Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the element-name prefix that is stripped before every name comparison, and
    ''' RootNodeName names the section to read. Neither XmlDoc nor nsmgr is reassigned here,
    ''' although both are passed ByRef. The caller must supply a namespace manager that can resolve
    ''' any prefix contained in strVar, or SelectSingleNode cannot build the path.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, any runtime error makes execution continue at the following statement.
        ' A missing child, a null node or a bad conversion therefore skips only that one
        ' assignment, and the rest of the import still runs.
        On Error Resume Next
        ' The "//" axis searches the whole document and takes the first match at any depth. For
        ' example, strVar "x:" with RootNodeName "PartA_GEN1" gives the path //x:PartA_GEN1.
        Dim RootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' If the section is absent, the method ends here and every control keeps its current
        ' value.
        If RootNode Is Nothing Then Exit Sub
        Dim cNode As XmlNode = Nothing
        If RootNode.HasChildNodes = True Then
            For I As Integer = 0 To RootNode.ChildNodes.Count - 1
                cNode = RootNode.ChildNodes(I)
                If (Not cNode Is Nothing) Then
                    ' Replace removes every occurrence of strVar from the name, not only a leading
                    ' one. With strVar "x:", the element "x:OrgFirmInfo" is compared as
                    ' "OrgFirmInfo". Non-element children such as text or comment nodes have names
                    ' like "#text", so they match no Case and are skipped.
                    Select Case cNode.Name.Replace(strVar, "")
                        Case "OrgFirmInfo"
                            ' Organisation identity, address and contact details live under this
                            ' element. Each recognised child name writes to exactly one control.
                            If cNode.HasChildNodes = True Then
                                Dim cNode2 As XmlNode
                                For K As Integer = 0 To cNode.ChildNodes.Count - 1
                                    cNode2 = cNode.ChildNodes(K)
                                    If (Not cNode2 Is Nothing) Then
                                        Select Case cNode2.Name.Replace(strVar, "")
                                            Case "AssesseeName"
                                                ' The name element is a container, so its
                                                ' surname/organisation name and old-name children
                                                ' are read individually rather than through the
                                                ' parent's combined InnerText.
                                                If cNode2.HasChildNodes Then
                                                    For L As Integer = 0 To cNode2.ChildNodes.Count - 1
                                                        Select Case cNode2.ChildNodes.Item(L).Name.Replace(strVar, "")
                                                            Case "SurNameOrOrgName"
                                                                ' An empty element still assigns an empty string,
                                                                ' which clears the textbox instead of leaving the
                                                                ' earlier value.
                                                                txtAssesseeName.Text = cNode2.ChildNodes.Item(L).InnerText

                                                            Case "OrgOldName"
                                                                txtOldCompanyName.Text = cNode2.ChildNodes.Item(L).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "PAN"
                                                txtPAN.Text = cNode2.InnerText
                                            Case "CINissuedByMCA"
                                                txtCIN.Text = cNode2.InnerText
                                            ' Address children arrive in any order. Each one is
                                            ' matched by name, so the order of elements in the
                                            ' document does not matter, and a repeated element
                                            ' overwrites the earlier value.
                                            Case "Address"
                                                If cNode2.HasChildNodes Then
                                                    For L As Integer = 0 To cNode2.ChildNodes.Count - 1
                                                        If (Not cNode2.ChildNodes.Item(L) Is Nothing) Then
                                                            Select Case cNode2.ChildNodes(L).Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    txtAddress1.Text = cNode2.ChildNodes.Item(L).InnerText
                                                                Case "ResidenceName"
                                                                    txtAddress2.Text = cNode2.ChildNodes.Item(L).InnerText
                                                                Case "RoadOrStreet"
                                                                    txtAddress3.Text = cNode2.ChildNodes.Item(L).InnerText
                                                                Case "LocalityOrArea"
                                                                    txtAddress4.Text = cNode2.ChildNodes.Item(L).InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    txtCity.Text = cNode2.ChildNodes.Item(L).InnerText
                                                                Case "StateCode"
                                                                    ' The state is stored as a code in the XML and shown
                                                                    ' as a name. DecodeState performs the translation,
                                                                    ' and the combo box is set through Text rather than
                                                                    ' SelectedIndex.
                                                                    cboState.Text = DecodeState(cNode2.ChildNodes(L).InnerText)
                                                                Case "CountryCode"
                                                                    ' GetCountryName converts the country code into the
                                                                    ' text the combo box shows, in the same way
                                                                    ' DecodeState does for states.
                                                                    cboCountry.Text = GetCountryName(cNode2.ChildNodes(L).InnerText)
                                                                Case "PinCode"
                                                                    txtPIN.Text = cNode2.ChildNodes(L).InnerText
                                                                Case "ZipCode"
                                                                    txtZipCode.Text = cNode2.ChildNodes(L).InnerText
                                                                Case "Phone"
                                                                    ' Phone is nested one level deeper than the other
                                                                    ' contact fields: its STD code and number are
                                                                    ' separate child elements, read by a third loop.
                                                                    If cNode2.ChildNodes(L).HasChildNodes = True Then
                                                                        For R As Integer = 0 To cNode2.ChildNodes(L).ChildNodes.Count - 1
                                                                            If (Not cNode2.ChildNodes(L).ChildNodes(R) Is Nothing) Then
                                                                                Select Case cNode2.ChildNodes(L).ChildNodes(R).Name.Replace(strVar, "")
                                                                                    Case "STDcode"
                                                                                        txtSTDCode.Text = cNode2.ChildNodes(L).ChildNodes(R).InnerText
                                                                                    Case "PhoneNo"
                                                                                        txtPhoneNo.Text = cNode2.ChildNodes(L).ChildNodes(R).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next R
                                                                    End If
                                                                Case "CountryCodeMobile"
                                                                    txtCountryCodeMobileNo1.Text = cNode2.ChildNodes(L).InnerText
                                                                Case "MobileNo"
                                                                    txtMobileNo1.Text = cNode2.ChildNodes(L).InnerText
                                                                Case "CountryCodeMobileNoSec"
                                                                    txtCountryCodeMobileNo2.Text = cNode2.ChildNodes(L).InnerText
                                                                Case "MobileNoSec"
                                                                    txtMobileNo2.Text = cNode2.ChildNodes(L).InnerText
                                                                Case "EmailAddress"
                                                                    txtEmail1.Text = cNode2.ChildNodes(L).InnerText
                                                                Case "EmailAddressSecondary"
                                                                    txtEmail2.Text = cNode2.ChildNodes(L).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "DateOFFormOrIncorp"
                                                ' IsDate guards CDate, so text that is not a date
                                                ' leaves the masked box untouched. Both calls follow
                                                ' the current culture. A parsed value is always
                                                ' re-emitted as day/month/year; for example,
                                                ' 2019-04-01 becomes 01/04/2019.
                                                If IsDate(cNode2.InnerText) Then mskDOB.Text = CDate(cNode2.InnerText).ToString("dd/MM/yyyy")
                                            Case "DomesticCompFlg"
                                                ' "Y" selects the first item and "N" the second. Any
                                                ' other value, including an empty one, sets
                                                ' SelectedIndex to -1, which clears the selection.
                                                If cNode2.InnerText = "Y" Then
                                                    cboCompanyType.SelectedIndex = 0
                                                ElseIf cNode2.InnerText = "N" Then
                                                    cboCompanyType.SelectedIndex = 1
                                                Else
                                                    cboCompanyType.SelectedIndex = -1
                                                End If
                                            Case "StatusOrCompanyType"
                                                ' Only the texts "6" and "7" are recognised, and
                                                ' they map to the first and second items. Anything
                                                ' else clears the selection.
                                                If cNode2.InnerText = "6" Then
                                                    cboStatus.SelectedIndex = 0
                                                ElseIf cNode2.InnerText = "7" Then
                                                    cboStatus.SelectedIndex = 1
                                                Else
                                                    cboStatus.SelectedIndex = -1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Filing-status children hold the return type, section, receipt, notice
                        ' and yes/no flags. They are walked by the same name-matching loop.
                        Case "FilingStatus"
                            If cNode.HasChildNodes = True Then
                                Dim cNode2 As XmlNode
                                For K As Integer = 0 To cNode.ChildNodes.Count - 1
                                    cNode2 = cNode.ChildNodes(K)
                                    If (Not cNode2 Is Nothing) Then
                                        Select Case cNode2.Name.Replace(strVar, "")
                                            Case "DesigTaxOfficeInfo"
                                                ' Only the first child's text is used. If the
                                                ' element has no children, ChildNodes(0) is Nothing
                                                ' and reading InnerText raises an error, which
                                                ' Resume Next skips, so the textbox is left
                                                ' unchanged.
                                                txtAssDesignation.Text = cNode2.ChildNodes(0).InnerText
                                            Case "ReturnFileSec"
                                                If cNode2.HasChildNodes = True Then
                                                    For L As Integer = 0 To cNode2.ChildNodes.Count - 1
                                                        Select Case cNode2.ChildNodes.Item(L).Name.Replace(strVar, "")
                                                            ' The loop does not exit on a match, so every combo
                                                            ' item is tested and the last one whose first two
                                                            ' characters begin the section text wins. For
                                                            ' example, section text "AB1" matches an item
                                                            ' starting "AB". If no item matches, the combo keeps
                                                            ' its text.
                                                            Case "IncomeTaxSec"
                                                                For j As Integer = 0 To cboReturnCode.Items.Count - 1
                                                                    If cNode2.ChildNodes.Item(L).InnerText.StartsWith(cboReturnCode.Items(j).ToString.Substring(0, 2)) Then
                                                                        cboReturnCode.Text = cboReturnCode.Items(j).ToString
                                                                    End If
                                                                Next
                                                            ' Both this element and the top-level ReceiptNo
                                                            ' element write txtReceiptNo. Whichever comes later
                                                            ' in document order decides the final value, and the
                                                            ' same holds for the two NoticeDate cases.
                                                            Case "AckNoOriginalReturn"
                                                                txtReceiptNo.Text = cNode2.ChildNodes.Item(L).InnerText
                                                            Case "NoticeNo"
                                                                txtNoticeNo.Text = cNode2.ChildNodes.Item(L).InnerText
                                                            Case "NoticeDate"
                                                                If IsDate(cNode2.ChildNodes.Item(L).InnerText) Then mskNoticeDate.Text = CDate(cNode2.ChildNodes.Item(L).InnerText).ToString("dd/MM/yyyy")
                                                        End Select
                                                    Next
                                                End If
                                            Case "ReturnType"
                                                ' The change handler is detached while the type is
                                                ' set from the file, so it does not react to an
                                                ' import-driven change. Resume Next guarantees the
                                                ' AddHandler below still runs even if an assignment
                                                ' fails. The handler is therefore attached again
                                                ' afterwards for later changes made by the user.
                                                RemoveHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
                                                ' Only the four codes O, R, T and C are mapped. Any
                                                ' other code leaves the combo box's current text in
                                                ' place.
                                                Select Case cNode2.InnerText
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
                                                txtReceiptNo.Text = cNode2.InnerText
                                            Case "NoticeDate"
                                                If IsDate(cNode2.InnerText) Then mskNoticeDate.Text = CDate(cNode2.InnerText).ToString("dd/MM/yyyy")
                                            Case "OrigRetFiledDate"
                                                If IsDate(cNode2.InnerText) Then mskRetDate.Text = CDate(cNode2.InnerText).ToString("dd/MM/yyyy")
                                            Case "ResidentialStatus"
                                                Dim strStatus As String
                                                ' Any value other than "NRI", including an empty
                                                ' element, is shown as Resident.
                                                Select Case cNode2.InnerText
                                                    Case "RES"
                                                        strStatus = "Resident"
                                                    Case "NRI"
                                                        strStatus = "Non-Resident"
                                                    Case Else
                                                        strStatus = "Resident"
                                                End Select
                                                cboResStatus.Text = strStatus
                                            Case "Section115BA"
                                                ' These flag combo boxes treat only the exact text
                                                ' "Y" as Yes. Lowercase, empty or any other value
                                                ' becomes "No", so a present element always sets the
                                                ' box to one of the two.
                                                cbo115BA.Text = If(cNode2.InnerText = "Y", "Yes", "No")
                                            Case "GrossReceipt"
                                                cboTurnOver.Text = If(cNode2.InnerText = "Y", "Yes", "No")
                                            Case "ResidentSec90"
                                                cbo90A1.Text = If(cNode2.InnerText = "Y", "Yes", "No")
                                            Case "RegistratedLaw"
                                                ' CStr on InnerText has no effect, because InnerText
                                                ' is already a String. The comparison is the same
                                                ' exact-"Y" test used by the flags above.
                                                cboRegistratedLaw.Text = If(CStr(cNode2.InnerText) = "Y", "Yes", "No")
                                            Case "FinancialStmtFlag"
                                                cboIAS.Text = If(CStr(cNode2.InnerText) = "Y", "Yes", "No")
                                            Case "IsIfsc"
                                                cboIsIfsc.Text = If(CStr(cNode2.InnerText) = "Y", "Yes", "No")
                                            Case "UnderLiquidation"
                                                cboUnderLiquidation.Text = If(CStr(cNode2.InnerText) = "Y", "Yes", "No")
                                            Case "NotifiedUs94AFlg"
                                                ' One radio in the pair is always checked: "Y"
                                                ' chooses Yes and everything else chooses No.
                                                If cNode2.InnerText = "Y" Then
                                                    rdo94AYes.Checked = True
                                                Else
                                                    rdo94ANo.Checked = True
                                                End If
                                            ' This flag follows the same rule: only "Y" shows Yes,
                                            ' and any other text shows No.
                                            Case "FiiFpiFlag"
                                                If cNode2.InnerText = "Y" Then
                                                    cboFPI.Text = "Yes"
                                                Else
                                                    cboFPI.Text = "No"
                                                End If
                                            ' The registration number is copied as written, with
                                            ' no format check.
                                            Case "SebiRegnNo"
                                                txtSEBIRegNo.Text = cNode2.InnerText
                                            Case "AsseseeRepFlg"
                                                ' Any text other than "Y" checks the No button. The
                                                ' representative details below are filled
                                                ' independently of this flag.
                                                If cNode2.InnerText = "Y" Then
                                                    rdoYes.Checked = True
                                                Else
                                                    rdoNo.Checked = True
                                                End If
                                            Case "AssesseeRep"
                                                ' Representative name, address and PAN each go to
                                                ' their own control. Any of them may be missing
                                                ' without affecting the others.
                                                If cNode2.HasChildNodes Then
                                                    For L As Integer = 0 To cNode2.ChildNodes.Count - 1
                                                        If (Not cNode2.ChildNodes(L) Is Nothing) Then
                                                            Select Case cNode2.ChildNodes(L).Name.Replace(strVar, "")
                                                                Case "RepName"
                                                                    txtReprName.Text = cNode2.ChildNodes(L).InnerText
                                                                Case "RepAddress"
                                                                    txtReprAddress.Text = cNode2.ChildNodes(L).InnerText
                                                                Case "RepPAN"
                                                                    ' This is a masked textbox, so text that does not
                                                                    ' fit the mask may be stored differently from the
                                                                    ' XML value.
                                                                    mskReprPAN.Text = cNode2.ChildNodes(L).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "NRI_PE"
                                                ' Unlike the other yes/no radio pairs, a value that
                                                ' is neither "Y" nor "N" checks neither button.
                                                ' Whatever was selected before stays selected.
                                                If cNode2.InnerText = "Y" Then
                                                    rdoPEIndiaYes.Checked = True
                                                ElseIf cNode2.InnerText = "N" Then
                                                    rdoPEIndiaNo.Checked = True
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
