' Loads one section of a parsed XML return into this form by copying element values into its text
' boxes, combos, masked fields and radio buttons. The caller supplies the loaded document, a
' namespace manager, the element prefix and the section's element name. One XPath lookup finds the
' section, and nested loops then walk its PersonalInfo and FilingStatus children. Each element is
' matched on its name with the prefix removed, and short codes are turned into the texts the
' controls show. The form's controls are the only state touched, and runtime errors are passed
' over so that reading continues.
Imports System.Windows
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports System.Drawing.Printing
Imports System.Xml.XPath

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nodes are found by name rather than by position, so children may come in any order, and an
    ''' element that is missing simply leaves its control as it was. Each control is set from the
    ''' last matching element that is read.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As XmlDocument, _
                    ByVal strVar As String, ByVal RootNodeName As String, _
                    ByRef nsmgr As XmlNamespaceManager)
        Dim i As Integer, j As Integer
        Dim Node As XmlNode, SubNode As XmlNode
        Dim SubSubNode As XmlNode
        ' Holds the display text for residential status and is then reused for the tax status
        ' text.
        Dim strResStatus As String

        ' With this in force, a failing statement such as CDate on text that is not a date is
        ' skipped and the walk goes on with the next statement, so one bad value does not stop the
        ' rest of the import.
        On Error Resume Next
        ' The prefix is joined to the root name, so a prefix "p:" with root "PartA_GEN1" searches
        ' "//p:PartA_GEN1" anywhere in the document, and nsmgr must map that prefix for the lookup
        ' to succeed.
        Node = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' A section that is absent leaves every control unchanged.
        If Node Is Nothing Then Exit Sub
        If Node.HasChildNodes = True Then
            ' ChildNodes also holds text and comment nodes, whose names such as "#text" match no
            ' Case below and so are ignored.
            For i = 0 To Node.ChildNodes.Count - 1
                SubNode = Node.ChildNodes(i)
                If (Not SubNode Is Nothing) Then
                    ' Replace removes every occurrence of the prefix from the name, not only the
                    ' leading one, so the Case labels compare against bare element names.
                    Select Case SubNode.Name.Replace(strVar, "")
                        Case "PersonalInfo"
                            If SubNode.HasChildNodes = True Then
                                For j = 0 To SubNode.ChildNodes.Count - 1
                                    SubSubNode = SubNode.ChildNodes(j)
                                    If (Not SubSubNode Is Nothing) Then
                                        Select Case SubSubNode.Name.Replace(strVar, "")
                                            Case "AssesseeName"
                                                If SubSubNode.HasChildNodes = True Then
                                                    ' Each Case block declares its own k, and the blocks
                                                    ' do not share one counter.
                                                    Dim k As Integer
                                                    For k = 0 To SubSubNode.ChildNodes.Count - 1
                                                        Select Case SubSubNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "FirstName"
                                                                ' Only the three name parts are read, and any other
                                                                ' child of the name element is ignored.
                                                                txtFirstName.Text = SubSubNode.ChildNodes(k).InnerText
                                                            Case "MiddleName"
                                                                txtMiddleName.Text = SubSubNode.ChildNodes(k).InnerText
                                                            Case "SurNameOrOrgName"
                                                                txtLastName.Text = SubSubNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "PAN"
                                                txtPAN.Text = SubSubNode.InnerText
                                            Case "Address"
                                                If SubSubNode.HasChildNodes = True Then
                                                    Dim k As Integer
                                                    For k = 0 To SubSubNode.ChildNodes.Count - 1
                                                        If (Not SubSubNode.ChildNodes(k) Is Nothing) Then
                                                            Select Case SubSubNode.ChildNodes(k).Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    txtAddress1.Text = SubSubNode.ChildNodes(k).InnerText
                                                                Case "ResidenceName"
                                                                    txtAddress2.Text = SubSubNode.ChildNodes(k).InnerText
                                                                Case "RoadOrStreet"
                                                                    txtAddress3.Text = SubSubNode.ChildNodes(k).InnerText
                                                                Case "LocalityOrArea"
                                                                    txtAddress4.Text = SubSubNode.ChildNodes(k).InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    txtCity.Text = SubSubNode.ChildNodes(k).InnerText
                                                                Case "StateCode"
                                                                    ' State and country values arrive as codes and pass
                                                                    ' through lookup helpers before they are shown.
                                                                    ' Whatever text the helper returns becomes the combo
                                                                    ' text.
                                                                    cboState.Text = DecodeState(SubSubNode.ChildNodes(k).InnerText)
                                                                Case "CountryCode"
                                                                    cboCountry.Text = TPITRMod1.GetCountryName(SubSubNode.ChildNodes(k).InnerText)
                                                                Case "PinCode"
                                                                    txtPIN.Text = SubSubNode.ChildNodes(k).InnerText
                                                                Case "Phone"
                                                                    ' Phone is the one address child with children of
                                                                    ' its own, so a third nested loop reads the area
                                                                    ' code and number from it separately.
                                                                    If SubSubNode.ChildNodes(k).HasChildNodes = True Then
                                                                        Dim l As Integer
                                                                        For l = 0 To SubSubNode.ChildNodes(k).ChildNodes.Count - 1
                                                                            If Not SubSubNode.ChildNodes(k).ChildNodes(l) Is Nothing Then
                                                                                Select Case SubSubNode.ChildNodes(k).ChildNodes(l).Name.Replace(strVar, "")
                                                                                    Case "STDcode"
                                                                                        txtSTDCode.Text = SubSubNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                                    Case "PhoneNo"
                                                                                        txtPhoneNo.Text = SubSubNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If
                                                                Case "MobileNo"
                                                                    txtMobileNo1.Text = SubSubNode.ChildNodes(k).InnerText
                                                                Case "MobileNoSec"
                                                                    txtMobileNo2.Text = SubSubNode.ChildNodes(k).InnerText
                                                                Case "EmailAddress"
                                                                    txtEmail1.Text = SubSubNode.ChildNodes(k).InnerText
                                                                Case "EmailAddressSec"
                                                                    txtEmail2.Text = SubSubNode.ChildNodes(k).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "DOB"
                                                ' The date text is parsed by CDate under the current
                                                ' culture and shown as day/month/year with two-digit
                                                ' day and month, so a year-month-day value is
                                                ' reordered to fit the mask.
                                                mskDOB.Text = Format(CDate(SubSubNode.InnerText), "dd/MM/yyyy")
                                            Case "EmployerCategory"
                                                ' Only four codes are handled: GOV and OTH are
                                                ' spelled out, while PSU and NA are shown as the raw
                                                ' code. Any other value leaves the combo unchanged.
                                                Select Case SubSubNode.InnerText
                                                    Case "GOV"
                                                        cboEmployerCategory.Text = "Government"
                                                    Case "OTH"
                                                        cboEmployerCategory.Text = "Others"
                                                    Case "PSU", "NA"
                                                        cboEmployerCategory.Text = SubSubNode.InnerText
                                                End Select
                                            Case "Gender"
                                                ' Any gender code other than M or F clears the combo
                                                ' instead of keeping its earlier value.
                                                If SubSubNode.InnerText = "M" Then
                                                    cboSex.Text = "Male"
                                                ElseIf SubSubNode.InnerText = "F" Then
                                                    cboSex.Text = "Female"
                                                Else
                                                    cboSex.Text = ""
                                                End If
                                            Case "Status"
                                                ' Only "I" counts as Individual, and every other
                                                ' value, including an empty one, shows HUF.
                                                If SubSubNode.InnerText = "I" Then
                                                    cboStatus.Text = "Individual"
                                                Else
                                                    cboStatus.Text = "HUF"
                                                End If
                                            Case "AadhaarCardFlg"
                                                cboAadhar.Text = SubSubNode.InnerText
                                            Case "AadhaarCardNo"
                                                txtAadharNo.Text = SubSubNode.InnerText
                                            Case "PassportNo"
                                                txtPassport.Text = SubSubNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "FilingStatus"
                            If SubNode.HasChildNodes = True Then
                                For j = 0 To SubNode.ChildNodes.Count - 1
                                    SubSubNode = SubNode.ChildNodes(j)
                                    If (Not SubSubNode Is Nothing) Then
                                        Select Case SubSubNode.Name.Replace(strVar, "")
                                            Case "DesigOfficerWardorCircle"
                                                txtAssDesignation.Text = SubSubNode.InnerText
                                            Case "ReturnFileSec"
                                                Dim k As Integer
                                                ' Each item is matched on its first two characters
                                                ' against the start of the value. The loop does not
                                                ' stop at a match, so when several items qualify the
                                                ' last one is shown. For example, a value "139" with
                                                ' items starting "11" and "13" selects the item
                                                ' starting "13".
                                                For k = 0 To cboReturnCode.Items.Count - 1
                                                    If SubSubNode.InnerText.StartsWith( _
                                                        cboReturnCode.Items(k).ToString.Substring(0, 2)) = True Then
                                                        cboReturnCode.Text = cboReturnCode.Items(k).ToString
                                                    End If
                                                Next
                                            Case "NoticeNo"
                                                txtNoticeNo.Text = SubSubNode.InnerText
                                            Case "ReturnType"
                                                ' Only O and R are mapped, and any other value
                                                ' leaves the return type combo as it was.
                                                If SubSubNode.InnerText = "O" Then
                                                    cboReturnType.Text = "Original"
                                                ElseIf SubSubNode.InnerText = "R" Then
                                                    cboReturnType.Text = "Revised"
                                                End If
                                            Case "NoticeDateUnderSec"
                                                ' The notice date and, below, the original filing
                                                ' date go through the same CDate and day/month/year
                                                ' step as the birth date.
                                                mskNoticeDate.Text = Format(CDate(SubSubNode.InnerText), "dd/MM/yyyy")
                                            Case "ReceiptNo"
                                                txtReceiptNo.Text = SubSubNode.InnerText
                                            Case "OrigRetFiledDate"
                                                mskRetDate.Text = Format(CDate(SubSubNode.InnerText), "dd/MM/yyyy")
                                            Case "ResidentialStatus"
                                                ' An unrecognised residential code falls back to
                                                ' Resident, so the combo is always set once this
                                                ' element is read.
                                                Select Case SubSubNode.InnerText
                                                    Case "RES"
                                                        strResStatus = "Resident"
                                                    Case "NRI"
                                                        strResStatus = "Non-Resident"
                                                    Case "NOR"
                                                        strResStatus = "R-NOR"
                                                    Case Else
                                                        strResStatus = "Resident"
                                                End Select
                                                cboResStatus.Text = strResStatus
                                            Case "TaxStatus"
                                                ' This result is held in the shared string and not
                                                ' written to a control in this method.
                                                Select Case SubSubNode.InnerText
                                                    Case "TR"
                                                        strResStatus = "Tax Refundable"
                                                    Case "TP"
                                                        strResStatus = "Tax Payable"
                                                    Case "NT"
                                                        strResStatus = "Nil Return"
                                                End Select
                                            Case "NotifiedUs94AFlg"
                                                ' The 94A, Portuguese civil code and permanent
                                                ' establishment flags all follow one rule: exactly
                                                ' "Y" shows Yes, and anything else, including an
                                                ' empty value, shows No.
                                                If SubSubNode.InnerText = "Y" Then
                                                    cbo94AYes.Text = "Yes"
                                                Else
                                                    cbo94AYes.Text = "No"
                                                End If
                                            Case "AsseseeRepFlg"
                                                ' Only one of the two radio buttons is checked, and
                                                ' their grouping on the form is left to clear the
                                                ' other one.
                                                If SubSubNode.InnerText = "Y" Then
                                                    rdoYes.Checked = True
                                                Else
                                                    rdoNo.Checked = True
                                                End If
                                            Case "AssesseeRep"
                                                ' The representative's name, address and PAN are
                                                ' read only from the nested element, apart from the
                                                ' flag above, so the fields fill even when the flag
                                                ' is No.
                                                If SubSubNode.HasChildNodes = True Then
                                                    Dim k As Integer
                                                    For k = 0 To SubSubNode.ChildNodes.Count - 1
                                                        If Not SubSubNode.ChildNodes(k) Is Nothing Then
                                                            Select Case SubSubNode.ChildNodes(k).Name.Replace(strVar, "")
                                                                Case "RepName"
                                                                    txtReprName.Text = SubSubNode.ChildNodes(k).InnerText
                                                                Case "RepAddress"
                                                                    txtReprAddress.Text = SubSubNode.ChildNodes(k).InnerText
                                                                Case "RepPAN"
                                                                    mskReprPAN.Text = SubSubNode.ChildNodes(k).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' Like the other flags, only "Y" shows Yes.
                                            Case "PortugeseCC5A"
                                                If SubSubNode.InnerText = "Y" Then
                                                    cboCivilCode.Text = "Yes"
                                                Else
                                                    cboCivilCode.Text = "No"
                                                End If
                                            ' A missing element leaves this combo unchanged, while
                                            ' any value other than "Y" shows No.
                                            Case "NriPEinIndia"
                                                If SubSubNode.InnerText = "Y" Then
                                                    cboPEIndiaYes.Text = "Yes"
                                                Else
                                                    cboPEIndiaYes.Text = "No"
                                                End If
                                        End Select
                                    End If
                                Next 'j
                            End If
                    End Select
                End If
            Next 'i
        End If
    End Sub

End Class
