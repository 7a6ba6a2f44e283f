' Loads the organisation and filing-status details of one section of an imported XML return into
' this form's controls. The method finds a single section node by XPath and walks two of its child
' groups, OrgFirmInfo and FilingStatus, matching each element by name once the prefix in strVar is
' removed. Text values go straight into text boxes, state and country codes go through DecodeState
' and GetCountryName, dates are reformatted as day/month/year, and Y flags become Yes/No combo
' text. Elements it does not recognise are ignored, and controls whose elements are absent keep
' whatever they held before. Runtime errors are suppressed, and the method ends by re-attaching
' the return-type change handler.
Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports System.Xml

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc is searched with nsmgr so that prefixed names in the XPath resolve. strVar is the
    ''' element-name prefix: it is prepended to RootNodeName for the lookup and stripped from every
    ''' child name before matching, so the Case labels below carry only bare names.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)

        ' With this in force, any runtime error skips to the next statement and the import carries
        ' on. An unparsable value or a missing combo item therefore leaves that one control
        ' unchanged instead of stopping the remaining fields.
        On Error Resume Next
        Dim ParentNode As XmlNode = Nothing, ChildNode As XmlNode = Nothing

        ' The leading "//" finds the section at any depth, and SelectSingleNode returns only the
        ' first match. For example, with strVar "p:" and RootNodeName "Sec", the query is //p:Sec.
        ParentNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Leaving here also skips the handler re-registration at the end of the method, so the
        ' handler wiring is left exactly as it was when the section is absent.
        If ParentNode Is Nothing Then
            Exit Sub
        End If
        If ParentNode.HasChildNodes = True Then

            Dim N1 As XmlNode

            ' Children are read by index in document order. If an element appears more than once,
            ' each copy is assigned in turn and the last one decides the control's value.
            For N = 0 To ParentNode.ChildNodes.Count - 1
                N1 = ParentNode.ChildNodes(N)
                If Not N1 Is Nothing Then
                    ' Replace removes strVar wherever it occurs in the name, not only at the
                    ' start. Matching is on the exact, case-sensitive remainder.
                    Select Case N1.Name.Replace(strVar, "")
                        Case "OrgFirmInfo"
                            If N1.HasChildNodes = True Then

                                Dim N2 As XmlNode

                                For N11 = 0 To N1.ChildNodes.Count - 1
                                    N2 = N1.ChildNodes(N11)
                                    If Not N2 Is Nothing Then
                                        Select Case N2.Name.Replace(strVar, "")
                                            Case "AssesseeName"
                                                If N2.HasChildNodes = True Then
                                                    Dim N3 As XmlNode

                                                    ' Only the organisation's current and old names are
                                                    ' read from AssesseeName; any other child element in
                                                    ' it is skipped.
                                                    For N24 = 0 To N2.ChildNodes.Count - 1
                                                        Select Case N2.ChildNodes(N24).Name.Replace(strVar, "")
                                                            Case "SurNameOrOrgName"
                                                                txtAssesseeName.Text = N2.ChildNodes(N24).InnerText

                                                            Case "OrgOldName"
                                                                txtOldCompanyName.Text = N2.ChildNodes(N24).InnerText

                                                        End Select
                                                    Next
                                                End If

                                            ' PAN and CIN are copied as raw text, with no format
                                            ' or length check here.
                                            Case "PAN"
                                                txtPAN.Text = N2.InnerText

                                            Case "CINissuedByMCA"
                                                txtCIN.Text = N2.InnerText

                                            ' Address holds flat contact fields plus a nested
                                            ' Phone group. Each child is matched on its own, so
                                            ' the order of elements inside Address does not
                                            ' matter.
                                            Case "Address"
                                                If N2.HasChildNodes = True Then
                                                    Dim N3 As XmlNode

                                                    For N33 = 0 To N2.ChildNodes.Count - 1
                                                        N3 = N2.ChildNodes(N33)
                                                        If Not N3 Is Nothing Then
                                                            Select Case N2.ChildNodes(N33).Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    txtAddress1.Text = N2.ChildNodes(N33).InnerText

                                                                Case "ResidenceName"
                                                                    txtAddress2.Text = N2.ChildNodes(N33).InnerText

                                                                Case "RoadOrStreet"
                                                                    txtAddress3.Text = N2.ChildNodes(N33).InnerText

                                                                Case "LocalityOrArea"
                                                                    txtAddress4.Text = N2.ChildNodes(N33).InnerText

                                                                Case "CityOrTownOrDistrict"
                                                                    txtCity.Text = N2.ChildNodes(N33).InnerText

                                                                Case "StateCode"
                                                                    ' The state and country elements hold codes. The
                                                                    ' combo text is set to whatever DecodeState or
                                                                    ' GetCountryName returns for that code, not to the
                                                                    ' code itself.
                                                                    cboState.Text = DecodeState(N2.ChildNodes(N33).InnerText)

                                                                Case "CountryCode"
                                                                    cboCountry.Text = GetCountryName(N2.ChildNodes(N33).InnerText)

                                                                Case "PinCode"
                                                                    txtPIN.Text = N2.ChildNodes(N33).InnerText

                                                                Case "ZipCode"
                                                                    txtZipCode.Text = N2.ChildNodes(N33).InnerText

                                                                Case "Phone"
                                                                    ' Phone is one level deeper than the other address
                                                                    ' fields, so its STDcode and PhoneNo children are
                                                                    ' matched in an inner loop.
                                                                    If N2.ChildNodes(N33).HasChildNodes = True Then
                                                                        For X = 0 To N2.ChildNodes(N33).ChildNodes.Count - 1
                                                                            If N2.ChildNodes(N33).ChildNodes(X) IsNot Nothing Then
                                                                                Select Case N2.ChildNodes(N33).ChildNodes(X).Name.Replace(strVar, "")
                                                                                    Case "STDcode"
                                                                                        txtSTDCode.Text = N2.ChildNodes(N33).ChildNodes(X).InnerText

                                                                                    Case "PhoneNo"
                                                                                        txtPhoneNo.Text = N2.ChildNodes(N33).ChildNodes(X).InnerText

                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If

                                                                ' Primary and secondary mobile numbers each keep
                                                                ' their country code in a separate text box, which
                                                                ' preserves the split used in the XML.
                                                                Case "CountryCodeMobile"
                                                                    txtCountryCodeMobileNo1.Text = N2.ChildNodes(N33).InnerText

                                                                Case "MobileNo"
                                                                    txtMobileNo1.Text = N2.ChildNodes(N33).InnerText

                                                                Case "CountryCodeMobileNoSec"
                                                                    txtCountryCodeMobileNo2.Text = N2.ChildNodes(N33).InnerText

                                                                Case "MobileNoSec"
                                                                    txtMobileNo2.Text = N2.ChildNodes(N33).InnerText

                                                                Case "EmailAddress"
                                                                    txtEmail1.Text = N2.ChildNodes(N33).InnerText

                                                                Case "EmailAddressSecondary"
                                                                    txtEmail2.Text = N2.ChildNodes(N33).InnerText

                                                            End Select
                                                        End If
                                                    Next
                                                End If

                                            ' IsDate guards CDate so that a value that cannot be
                                            ' parsed leaves the masked box unchanged. A parsed
                                            ' value is rewritten as dd/MM/yyyy, so 2019-04-01
                                            ' becomes 01/04/2019. Parsing follows the current
                                            ' culture's rules for ambiguous forms.
                                            Case "DateOFFormOrIncorp"
                                                If IsDate(N2.InnerText) = True Then
                                                    mskDOB.Text = CDate(N2.InnerText).ToString("dd/MM/yyyy")
                                                End If

                                            Case "DateofBusCommencement"
                                                If IsDate(N2.InnerText) = True Then
                                                    mskDateofBusCommencement.Text = CDate(N2.InnerText).ToString("dd/MM/yyyy")
                                                End If

                                            ' Only the codes "6" and "7" select an entry, at index
                                            ' 0 and index 1. Any other value, including an empty
                                            ' one, sets the index to -1, which clears the
                                            ' selection.
                                            Case "StatusOrCompanyType"
                                                Select Case N2.InnerText
                                                    Case "6"
                                                        cboStatus.SelectedIndex = 0

                                                    Case "7"
                                                        cboStatus.SelectedIndex = 1

                                                    Case Else
                                                        cboStatus.SelectedIndex = -1

                                                End Select

                                            ' Y and N map to the first and second combo entries.
                                            ' Anything else clears the selection, following the
                                            ' same pattern as the status mapping above.
                                            Case "DomesticCompFlg"
                                                Select Case N2.InnerText
                                                    Case "Y"
                                                        cboCompanyType.SelectedIndex = 0

                                                    Case "N"
                                                        cboCompanyType.SelectedIndex = 1

                                                    Case Else
                                                        cboCompanyType.SelectedIndex = -1

                                                End Select

                                        End Select
                                    End If
                                Next

                            End If

                        ' FilingStatus covers the return section, receipt and filing dates,
                        ' residential status, and a set of Y/N flags. Several of these flags are
                        ' paired with a detail field such as a registration or certificate number.
                        Case "FilingStatus"
                            If N1.HasChildNodes = True Then

                                Dim N2 As XmlNode

                                For N11 = 0 To N1.ChildNodes.Count - 1
                                    N2 = N1.ChildNodes(N11)
                                    If Not N2 Is Nothing Then
                                        Select Case N2.Name.Replace(strVar, "")
                                            Case "ReturnFileSec"
                                                If N2.HasChildNodes = True Then
                                                    Dim N3 As XmlNode

                                                    ' Only IncomeTaxSec is read inside ReturnFileSec,
                                                    ' and its value is matched against the combo items
                                                    ' rather than assigned directly.
                                                    For N23 = 0 To N2.ChildNodes.Count - 1
                                                        Select Case N2.ChildNodes(N23).Name.Replace(strVar, "")
                                                            Case "IncomeTaxSec"
                                                                ' The loop does not stop at the first hit. If
                                                                ' several items share the same two-character prefix,
                                                                ' the last matching item's text is the one left in
                                                                ' the combo.
                                                                For N4 = 0 To cboReturnCode.Items.Count - 1
                                                                    ' The first two characters of each combo item act as
                                                                    ' the key. For example, a value of 11 selects an
                                                                    ' item whose text begins with 11. An item shorter
                                                                    ' than two characters raises an error here, which is
                                                                    ' skipped under On Error Resume Next.
                                                                    If N2.ChildNodes(N23).InnerText.StartsWith(cboReturnCode.Items(N4).ToString.Substring(0, 2)) Then
                                                                        cboReturnCode.Text = cboReturnCode.Items(N4).ToString
                                                                    End If
                                                                Next

                                                        End Select
                                                    Next
                                                End If

                                            ' The receipt number, original filing date and notice
                                            ' date identify an earlier return. They are stored as
                                            ' text and dd/MM/yyyy dates in the same way as the
                                            ' dates above.
                                            Case "ReceiptNo"
                                                txtReceiptNo.Text = N2.InnerText


                                            Case "OrigRetFiledDate"
                                                If IsDate(N2.InnerText) = True Then
                                                    mskRetDate.Text = CDate(N2.InnerText).ToString("dd/MM/yyyy")
                                                End If

                                            Case "NoticeDateUnderSec"
                                                If IsDate(N2.InnerText) = True Then
                                                    mskNoticeDateUnderSec.Text = CDate(N2.InnerText).ToString("dd/MM/yyyy")
                                                End If

                                            ' Only NRI maps to Non-Resident. RES, an empty value
                                            ' and any other code all fall back to Resident.
                                            Case "ResidentialStatus"
                                                Select Case N2.InnerText
                                                    Case "RES"
                                                        cboResStatus.Text = "Resident"

                                                    Case "NRI"
                                                        cboResStatus.Text = "Non-Resident"

                                                    Case Else
                                                        cboResStatus.Text = "Resident"
                                                End Select

                                            Case "Section115BA"
                                                ' Each of these flags becomes Yes only for the exact
                                                ' uppercase text Y. N, an empty value, a lowercase y
                                                ' and anything else all give No.
                                                cbo115BA.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            Case "GrossReceipt"
                                                cboTurnOver.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            Case "ResidentSec90"
                                                cbo90A1.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            Case "NRI_PE"
                                                cboPEIndiaNo.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            Case "RegistratedLaw"
                                                cboRegistratedLaw.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            Case "FinancialStmtFlag"
                                                cboIAS.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            Case "IsIfsc"
                                                cboIsIfsc.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            Case "UnderLiquidation"
                                                cboUnderLiquidation.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            Case "FiiFpiFlag"
                                                cboFPI.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            ' The SEBI registration number is stored as free text,
                                            ' independent of the FiiFpiFlag value read just before
                                            ' it.
                                            Case "SebiRegnNo"
                                                txtSEBIRegNo.Text = N2.InnerText

                                            Case "Sec581AFlag"
                                                cboSec581AFlag.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            Case "AsseseeRepFlg"
                                                cboAsseseeRepFlg.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            ' AssesseeRep is read only for its name, address and
                                            ' PAN, and it is handled the same way whatever value
                                            ' AsseseeRepFlg carries.
                                            Case "AssesseeRep"
                                                If N2.HasChildNodes = True Then
                                                    Dim N3 As XmlNode

                                                    For N33 = 0 To N2.ChildNodes.Count - 1
                                                        N3 = N2.ChildNodes(N33)
                                                        If Not N3 Is Nothing Then
                                                            Select Case N2.ChildNodes(N33).Name.Replace(strVar, "")
                                                                Case "RepName"
                                                                    txtReprName.Text = N2.ChildNodes(N33).InnerText

                                                                Case "RepAddress"
                                                                    txtReprAddress.Text = N2.ChildNodes(N33).InnerText

                                                                Case "RepPAN"
                                                                    ' The representative's PAN goes into a masked box,
                                                                    ' so characters that the mask rejects are dropped.
                                                                    mskReprPAN.Text = N2.ChildNodes(N33).InnerText

                                                            End Select
                                                        End If
                                                    Next
                                                End If

                                            ' The DPIIT and inter-ministerial entries follow the
                                            ' same pattern as the flags above, a Y flag to Yes/No
                                            ' plus its number copied as plain text.
                                            Case "StartUpDPIITFlag"
                                                cboStartUpDPIITFlag.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            Case "RecgnNumAllottedByDPIIT"
                                                txtRecgnNumAllottedByDPIIT.Text = N2.InnerText


                                            Case "InterMinisterialCertFlag"
                                                cboInterMinisterialCertFlag.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            Case "CertificationNumber"
                                                txtCertificationNumber.Text = N2.InnerText

                                            Case "Form2AccordPara5DPIITFlag"
                                                cboForm2AccordPara5DPIITFlag.Text = If(N2.InnerText = "Y", "Yes", "No")

                                            ' Format with the dd/MM/yyyy pattern gives the same
                                            ' day/month/year text as the ToString calls used for
                                            ' the other dates.
                                            Case "DateOfFilingForm2"
                                                If IsDate(N2.InnerText) Then
                                                    mskDateOfFilingForm2.Text = Format(CDate(N2.InnerText), "dd/MM/yyyy")
                                                End If

                                        End Select
                                    End If
                                Next

                            End If

                    End Select
                End If
            Next

        End If

        ' Removing the handler before adding it stops repeated imports from stacking extra
        ' subscriptions. If the handler was attached once beforehand, it stays attached exactly
        ' once.
        RemoveHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged

    End Sub

End Class
