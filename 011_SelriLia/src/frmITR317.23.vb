' Fills the personal-information and filing-status controls of the form from an XML return
' document. ImportPartA_GEN1 finds one root element by XPath and walks its children in document
' order. It strips the prefix string from each element name and matches the rest against fixed
' names. Each match copies the element text into a text box, masked box or combo box, sometimes
' turning a short code into display text first. Elements missing from the XML leave their controls
' as they were, and when an element repeats, the last one read wins.
Imports System.Windows.Forms
Imports System.Xml
Imports System.Xml.XPath
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

#Region "ImportPartA_GEN"
    ''' <summary>
    ''' strVar is both put in front of RootNodeName in the XPath query and removed from every child
    ''' element name before matching. It must therefore be the exact prefix text the document's
    ''' element names carry, and nsmgr must be able to resolve it. Nothing on the form is cleared
    ''' first, so controls keep earlier values unless a matching element overwrites them.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)

        ' Any runtime error skips only the failing statement and processing carries on. For
        ' example, a date CDate cannot parse leaves that masked box unchanged while the rest of
        ' the import continues, and no error reaches the caller.
        On Error Resume Next

        ' The leading "//" searches the whole document, and SelectSingleNode returns the first
        ' match in document order. For example, with strVar "x:" and RootNodeName "PartA_GEN1" the
        ' query is //x:PartA_GEN1. If the query itself raises an error, it is skipped and
        ' PartANode stays Nothing.
        Dim PartANode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' No matching root element means the form is left entirely unchanged.
        If PartANode Is Nothing Then
            Exit Sub
        End If

        If (PartANode.HasChildNodes) Then
            Dim PartANodeDet As XmlNode = Nothing

            ' ChildNodes also holds non-element nodes such as text or comments. Their names, like
            ' #text, match no Case below, so they are passed over.
            For j As Integer = 0 To PartANode.ChildNodes.Count - 1
                PartANodeDet = PartANode.ChildNodes(j)
                If Not PartANodeDet Is Nothing Then
                    ' Replace removes the prefix wherever it occurs in the name, so
                    ' "x:PersonalInfo" becomes "PersonalInfo". There is no Case Else at any level,
                    ' so element names not listed are silently ignored.
                    Select Case PartANodeDet.Name.Replace(strVar, "")

                        ' PersonalInfo is handled in layers: name parts, then an address holding a
                        ' nested phone, then flat single-value fields.
                        Case "PersonalInfo"

                            If PartANodeDet.HasChildNodes Then
                                Dim PersNodeDet As XmlNode = Nothing
                                For i As Integer = 0 To PartANodeDet.ChildNodes.Count - 1
                                    PersNodeDet = PartANodeDet.ChildNodes(i)
                                    If Not PersNodeDet Is Nothing Then
                                        Select Case PersNodeDet.Name.Replace(strVar, "")

                                            Case "AssesseeName"

                                                If PersNodeDet.HasChildNodes Then
                                                    Dim AssNameNodeDetails As XmlNode = Nothing
                                                    ' Only FirstName, MiddleName and SurNameOrOrgName
                                                    ' are taken; any other child of AssesseeName is
                                                    ' ignored.
                                                    For k As Integer = 0 To PersNodeDet.ChildNodes.Count - 1
                                                        AssNameNodeDetails = PersNodeDet.ChildNodes(k)

                                                        Select Case AssNameNodeDetails.Name.Replace(strVar, "")

                                                            Case "FirstName"
                                                                ' PersNodeDet.ChildNodes(k) is the same node as
                                                                ' AssNameNodeDetails. InnerText joins the text of
                                                                ' all its descendants.
                                                                txtFirstName.Text = PersNodeDet.ChildNodes(k).InnerText
                                                            Case "MiddleName"
                                                                txtMiddleName.Text = PersNodeDet.ChildNodes(k).InnerText
                                                            Case "SurNameOrOrgName"
                                                                txtLastName.Text = PersNodeDet.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "PAN"
                                                ' The PAN text is copied as-is, without any format
                                                ' check here.
                                                txtPAN.Text = PersNodeDet.InnerText

                                            Case "Address"
                                                ' Each Address child maps to exactly one control.
                                                ' Phone is the only one that has children of its
                                                ' own.
                                                If PersNodeDet.HasChildNodes Then
                                                    Dim AdrsNodeDets As XmlNode = Nothing


                                                    For j1 As Integer = 0 To PersNodeDet.ChildNodes.Count - 1

                                                        AdrsNodeDets = PersNodeDet.ChildNodes(j1)
                                                        If Not AdrsNodeDets Is Nothing Then
                                                            Select Case AdrsNodeDets.Name.Replace(strVar, "")

                                                                Case "ResidenceNo"
                                                                    txtAddress1.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "ResidenceName"
                                                                    txtAddress2.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "RoadOrStreet"
                                                                    txtAddress3.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "LocalityOrArea"
                                                                    txtAddress4.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    txtCity.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "StateCode"
                                                                    ' State and country codes go through DecodeState and
                                                                    ' GetCountryName, and whatever those return becomes
                                                                    ' the combo text.
                                                                    cboState.Text = DecodeState(PersNodeDet.ChildNodes(j1).InnerText)
                                                                Case "CountryCode"
                                                                    cboCountry.Text = GetCountryName(PersNodeDet.ChildNodes(j1).InnerText)
                                                                Case "PinCode"
                                                                    txtPIN.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "ZipCode"
                                                                    txtZipCode.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "Phone"
                                                                    ' Phone is a container for STDcode and PhoneNo. A
                                                                    ' Phone element with no children leaves both boxes
                                                                    ' unchanged.
                                                                    If PersNodeDet.ChildNodes(j1).HasChildNodes Then
                                                                        Dim PhoneNodeDet As XmlNode = Nothing
                                                                        For k As Integer = 0 To PersNodeDet.ChildNodes(j1).ChildNodes.Count - 1
                                                                            PhoneNodeDet = PersNodeDet.ChildNodes(j1).ChildNodes(k)

                                                                            If Not PhoneNodeDet Is Nothing Then
                                                                                Select Case PhoneNodeDet.Name.Replace(strVar, "")

                                                                                    Case "STDcode"
                                                                                        txtSTDCode.Text = PersNodeDet.ChildNodes(j1).ChildNodes(k).InnerText
                                                                                    Case "PhoneNo"

                                                                                        txtPhoneNo.Text = PersNodeDet.ChildNodes(j1).ChildNodes(k).InnerText
                                                                                End Select
                                                                            End If

                                                                        Next

                                                                    End If
                                                                Case "MobileNo"
                                                                    ' Primary and secondary mobile numbers, and likewise
                                                                    ' email addresses, go to separately numbered boxes.
                                                                    txtMobileNo1.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "MobileNoSec"
                                                                    txtMobileNo2.Text = PersNodeDet.ChildNodes(j1).InnerText

                                                                Case "EmailAddress"
                                                                    txtEmail1.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "EmailAddressSec"
                                                                    txtEmail2.Text = PersNodeDet.ChildNodes(j1).InnerText

                                                            End Select
                                                        End If
                                                    Next


                                                End If

                                            Case "DOB"
                                                ' CDate parses the text using the current culture's
                                                ' settings, and Format rewrites the result as
                                                ' day/month/year to fit the mask. If the text cannot
                                                ' be parsed, mskDOB keeps its old value.
                                                mskDOB.Text = Format(CDate(PersNodeDet.InnerText), "dd/MM/yyyy")
                                            Case "EmployerCategory"
                                                ' GOV and OTH become display words and PSU or NA are
                                                ' copied verbatim. Any other code leaves
                                                ' cboEmployerCategory as it was.
                                                Select Case PersNodeDet.InnerText
                                                    Case "GOV"
                                                        cboEmployerCategory.Text = "Government"
                                                    Case "OTH"
                                                        cboEmployerCategory.Text = "Others"
                                                    Case "PSU", "NA"
                                                        cboEmployerCategory.Text = PersNodeDet.InnerText
                                                End Select
                                            Case "Gender"
                                                ' M, F, T and X map to display words. Any other
                                                ' value, including an empty element, clears cboSex.
                                                If PersNodeDet.InnerText = "M" Then
                                                    cboSex.Text = "Male"
                                                ElseIf PersNodeDet.InnerText = "F" Then
                                                    cboSex.Text = "Female"
                                                ElseIf PersNodeDet.InnerText = "T" Then
                                                    cboSex.Text = "Transgender"
                                                ElseIf PersNodeDet.InnerText = "X" Then
                                                    cboSex.Text = "Not Applicable"
                                                Else
                                                    cboSex.Text = ""
                                                End If
                                            Case "Status"
                                                ' Only an exact "I" gives Individual. Every other
                                                ' value, including an empty element, selects HUF.
                                                If PersNodeDet.InnerText = "I" Then
                                                    cboStatus.Text = "Individual"
                                                Else
                                                    cboStatus.Text = "HUF"
                                                End If
                                            Case "AadhaarCardNo"
                                                txtAadharNo.Text = PersNodeDet.InnerText
                                            Case "AadhaarEnrolmentId"
                                                txtAadharId.Text = PersNodeDet.InnerText

                                        End Select
                                    End If
                                Next
                            End If
                        Case "FilingStatus"
                            ' FilingStatus children are flat values, except AssesseeRep, which
                            ' carries its own children.
                            If PartANodeDet.HasChildNodes Then
                                Dim FSdetNode As XmlNode = Nothing
                                For k As Integer = 0 To PartANodeDet.ChildNodes.Count - 1
                                    FSdetNode = PartANodeDet.ChildNodes(k)
                                    If Not FSdetNode Is Nothing Then
                                        Select Case FSdetNode.Name.Replace(strVar, "")
                                            Case "DesigOfficerWardorCircle"
                                                txtAssDesignation.Text = FSdetNode.InnerText
                                            Case "ReturnFileSec"
                                                Dim RetcodeIndex As String
                                                ' The first two characters of every item's text are
                                                ' compared with the start of the XML value. The loop
                                                ' does not stop at a match, so when several items
                                                ' share those two characters, the last one in the
                                                ' list ends up selected. With no match,
                                                ' cboReturnCode keeps its current text.
                                                For icount As Integer = 0 To cboReturnCode.Items.Count - 1

                                                    If FSdetNode.InnerText.StartsWith(cboReturnCode.Items(icount).ToString.Substring(0, 2)) Then
                                                        RetcodeIndex = cboReturnCode.Items(icount).ToString
                                                        cboReturnCode.Text = RetcodeIndex
                                                    End If
                                                Next

                                            Case "NoticeNo"
                                                txtNoticeNo.Text = FSdetNode.InnerText
                                            Case "ReturnType"
                                                ' Only O and R are recognised; any other value
                                                ' leaves cboReturnType unchanged.
                                                If FSdetNode.InnerText = "O" Then
                                                    cboReturnType.Text = "Original"
                                                ElseIf FSdetNode.InnerText = "R" Then
                                                    cboReturnType.Text = "Revised"
                                                End If
                                            Case "NoticeDateUnderSec"
                                                ' The notice date and the original filing date get
                                                ' the same CDate and Format treatment as the date of
                                                ' birth, including the skip on unparsable text.
                                                mskNoticeDate.Text = Format(CDate(FSdetNode.InnerText), "dd/MM/yyyy")
                                            Case "ReceiptNo"
                                                txtReceiptNo.Text = FSdetNode.InnerText
                                            Case "OrigRetFiledDate"
                                                mskRetDate.Text = Format(CDate(FSdetNode.InnerText), "dd/MM/yyyy")
                                            Case "ResidentialStatus"
                                                ' Unknown codes, including an empty element, fall
                                                ' back to Resident, the same as RES.
                                                Select Case FSdetNode.InnerText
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
                                                ' For this and the Yes/No combos below, only an
                                                ' exact uppercase "Y" counts as Yes. Lowercase,
                                                ' empty or any other text becomes No.
                                                cboBenefitUs115HFlg.Text = If(FSdetNode.InnerText = "Y", "Yes", "No")

                                            Case "NotifiedUs94AFlg"
                                                If FSdetNode.InnerText = "Y" Then
                                                    cbo94AYes.Text = "Yes"
                                                Else
                                                    cbo94AYes.Text = "No"
                                                End If

                                            Case "AsseseeRepFlg"
                                                ' This flag drives radio buttons instead of a combo.
                                                ' Any value other than "Y" checks rdoNo.
                                                If FSdetNode.InnerText = "Y" Then
                                                    rdoYes.Checked = True
                                                Else
                                                    rdoNo.Checked = True
                                                End If
                                            Case "AssesseeRep"
                                                ' Representative details are read only from child
                                                ' elements. An AssesseeRep element with no children
                                                ' changes none of the three controls.
                                                If FSdetNode.HasChildNodes Then

                                                    For k1 As Integer = 0 To FSdetNode.ChildNodes.Count - 1
                                                        If Not FSdetNode.ChildNodes(k1) Is Nothing Then
                                                            Select Case FSdetNode.ChildNodes(k1).Name.Replace(strVar, "")
                                                                Case "RepName"
                                                                    txtReprName.Text = FSdetNode.ChildNodes(k1).InnerText
                                                                Case "RepAddress"
                                                                    txtReprAddress.Text = FSdetNode.ChildNodes(k1).InnerText
                                                                Case "RepPAN"
                                                                    ' RepPAN goes into a masked box, so the mask decides
                                                                    ' how the copied text is shown.
                                                                    mskReprPAN.Text = FSdetNode.ChildNodes(k1).InnerText
                                                            End Select
                                                        End If
                                                    Next k1
                                                End If
                                            Case "PortugeseCC5A"
                                                ' Same "Y" rule as the other flags: anything else
                                                ' selects No.
                                                If FSdetNode.InnerText = "Y" Then
                                                    cboCivilCode.Text = "Yes"
                                                Else
                                                    cboCivilCode.Text = "No"
                                                End If
                                            Case "NriPEinIndia"
                                                ' Same "Y" rule; this is the last field FilingStatus
                                                ' recognises.
                                                If FSdetNode.InnerText = "Y" Then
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
#End Region


End Class
