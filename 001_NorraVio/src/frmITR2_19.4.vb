' Writes the general-information part of an XML return by reading the form's text boxes, combo
' boxes, radio buttons and two grids and streaming elements through a caller-supplied
' XmlTextWriter. The method holds no state of its own, so its output depends entirely on control
' values at call time. Element order and nesting follow call order exactly, so every
' WriteStartElement must be matched by a WriteEndElement in sequence. Each element name is the
' caller's prefix joined to a fixed local name.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In GeneratePartA_GEN1 this box is read only when the country is not India; txtAadharId feeds
    ''' the enrolment id and cboBenefitUs115HFlg the Y/N benefit flag.
    ''' </summary>
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents txtAadharId As System.Windows.Forms.TextBox
    Friend WithEvents cboBenefitUs115HFlg As ComboBox

    ''' <summary>
    ''' STRVAR is prepended verbatim to every element name, so a prefix of "p:" yields "p:PAN".
    ''' Nothing is closed before return, so the writer must already be inside whatever parent
    ''' element the caller expects, and the caller finishes the document.
    ''' </summary>
    Private Sub GeneratePartA_GEN1(ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        Call textWriter.WriteStartElement(STRVAR & "PartA_GEN1")

        Call textWriter.WriteStartElement(STRVAR & "PersonalInfo")

        Call textWriter.WriteStartElement(STRVAR & "AssesseeName")
        ' Optional name parts are skipped when blank. A box holding only spaces passes this check,
        ' and the trimmed value written is then empty.
        If txtFirstName.Text <> "" Then
            Call textWriter.WriteElementString(STRVAR & "FirstName", txtFirstName.Text.Trim)
        End If
        If txtMiddleName.Text <> "" Then
            Call textWriter.WriteElementString(STRVAR & "MiddleName", txtMiddleName.Text.Trim)
        End If
        ' The surname element is always written, even when the box is blank, and it closes
        ' AssesseeName before PAN follows at the PersonalInfo level.
        Call textWriter.WriteElementString(STRVAR & "SurNameOrOrgName", txtLastName.Text.Trim)
        Call textWriter.WriteEndElement()

        Call textWriter.WriteElementString(STRVAR & "PAN", txtPAN.Text.Trim)

        Call textWriter.WriteStartElement(STRVAR & "Address")
        Call textWriter.WriteElementString(STRVAR & "ResidenceNo", txtAddress1.Text.Trim)
        If txtAddress2.Text <> "" Then
            Call textWriter.WriteElementString(STRVAR & "ResidenceName", txtAddress2.Text.Trim)
        End If
        If txtAddress3.Text <> "" Then
            Call textWriter.WriteElementString(STRVAR & "RoadOrStreet", txtAddress3.Text.Trim)
        End If
        Call textWriter.WriteElementString(STRVAR & "LocalityOrArea", txtAddress4.Text.Trim)
        Call textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", txtCity.Text.Trim)
        ' The state and country elements carry whatever EncodeState and GetCountryCode return for
        ' the combo text, not the raw text itself.
        Call textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(cboState.Text))
        Call textWriter.WriteElementString(STRVAR & "CountryCode", GetCountryCode(cboCountry.Text))
        If txtPIN.Text <> "" Then
            ' Val ignores embedded spaces and stops at the first non-numeric character, so "560
            ' 001" is written as 560001, and leading zeros are lost when the Double is turned back
            ' into text.
            Call textWriter.WriteElementString(STRVAR & "PinCode", Val(txtPIN.Text.Trim))
        End If

        ' UCase makes "India" and "india" both count as India, so ZipCode appears only for other
        ' countries and only when the trimmed zip text is not blank.
        If UCase(cboCountry.Text) <> "INDIA" And txtZipCode.Text.Trim <> "" Then
            Call textWriter.WriteElementString(STRVAR & "ZipCode", txtZipCode.Text.Trim)
        End If
        If txtPhoneNo.Text.Trim <> "" Then
            ' The Phone group is emitted only when a number is present. Its STD code goes through
            ' Val, so a blank code is written as 0.
            Call textWriter.WriteStartElement(STRVAR & "Phone")
            Call textWriter.WriteElementString(STRVAR & "STDcode", Val(txtSTDCode.Text))
            Call textWriter.WriteElementString(STRVAR & "PhoneNo", txtPhoneNo.Text)
            Call textWriter.WriteEndElement()
        End If

        ' A blank country code for the primary mobile defaults to 91.
        If txtMobileNoCountryCode1.Text <> "" Then
            Call textWriter.WriteElementString(STRVAR & "CountryCodeMobile", txtMobileNoCountryCode1.Text)
        Else
            Call textWriter.WriteElementString(STRVAR & "CountryCodeMobile", "91")
        End If

        ' MobileNo is always written; a blank box gives 0 through Val.
        Call textWriter.WriteElementString(STRVAR & "MobileNo", Val(txtMobileNo1.Text))
        ' The secondary mobile and its country code appear together only when a second number
        ' exists, with the same 91 default.
        If txtMobileNo2.Text <> "" Then
            If txtMobileNoCountryCode2.Text <> "" Then
                Call textWriter.WriteElementString(STRVAR & "CountryCodeMobileNoSec", txtMobileNoCountryCode2.Text)
            Else
                Call textWriter.WriteElementString(STRVAR & "CountryCodeMobileNoSec", "91")
            End If


            Call textWriter.WriteElementString(STRVAR & "MobileNoSec", Val(txtMobileNo2.Text))
        End If
        Call textWriter.WriteElementString(STRVAR & "EmailAddress", txtEmail1.Text.Trim)
        If txtEmail2.Text.Trim <> "" Then
            Call textWriter.WriteElementString(STRVAR & "EmailAddressSec", txtEmail2.Text.Trim)
        End If
        ' Closes Address, so phone, mobile and email elements are nested inside Address rather
        ' than directly under PersonalInfo.
        Call textWriter.WriteEndElement()

        ' An unparseable date still produces an empty DOB element rather than omitting it.
        If IsDate(mskDOB.Text) Then
            Call textWriter.WriteElementString(STRVAR & "DOB", Format(CDate(mskDOB.Text), "yyyy-MM-dd"))
        Else
            Call textWriter.WriteElementString(STRVAR & "DOB", "")
        End If

        ' Only the exact text "HUF" maps to H; any other status, including blank, is written as I.
        If cboStatus.Text = "HUF" Then
            Call textWriter.WriteElementString(STRVAR & "Status", "H")
        Else
            Call textWriter.WriteElementString(STRVAR & "Status", "I")
        End If
        If txtAadharNo.Text <> "" Then
            Call textWriter.WriteElementString(STRVAR & "AadhaarCardNo", txtAadharNo.Text.Trim)
        End If
        If txtAadharId.Text <> "" Then
            Call textWriter.WriteElementString(STRVAR & "AadhaarEnrolmentId", txtAadharId.Text.Trim)
        End If
        Call textWriter.WriteEndElement()

        ' Everything from here to the closing call near the end nests inside FilingStatus,
        ' including residency, representative, director and unlisted-share data.
        Call textWriter.WriteStartElement(STRVAR & "FilingStatus")
        ' Only the first two characters of the selected return-code text are written.
        Call textWriter.WriteElementString(STRVAR & "ReturnFileSec", Strings.Left(cboReturnCode.Text, 2))
        ' "  /  /" is the masked box's text when no date is typed. The same notice date is written
        ' here and again as NoticeDateUnderSec below.
        If mskNoticeDate.Text <> "" And mskNoticeDate.Text <> "  /  /" Then
            Call textWriter.WriteElementString(STRVAR & "NoticeDate", Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
        End If
        If txtReceiptNo.Text <> "" Then
            Call textWriter.WriteElementString(STRVAR & "ReceiptNo", txtReceiptNo.Text)
        End If
        If IsDate(mskRetDate.Text) Then
            Call textWriter.WriteElementString(STRVAR & "OrigRetFiledDate", Format(CDate(mskRetDate.Text), "yyyy-MM-dd"))
        End If
        If mskNoticeDate.Text <> "" And mskNoticeDate.Text <> "  /  /" Then
            Call textWriter.WriteElementString(STRVAR & "NoticeDateUnderSec", Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
        End If
        ' Any text other than the two listed cases, including blank, is written as RES.
        Select Case cboResStatus.Text
            Case "Non-Resident"
                Call textWriter.WriteElementString(STRVAR & "ResidentialStatus", "NRI")
            Case "R-NOR"
                Call textWriter.WriteElementString(STRVAR & "ResidentialStatus", "NOR")
            Case Else
                Call textWriter.WriteElementString(STRVAR & "ResidentialStatus", "RES")
        End Select


        ' For HUF the residency conditions, jurisdiction and stay-period details are skipped
        ' entirely.
        If cboStatus.Text <> "HUF" Then
            ' Matching uses the full option text, so text that differs from these strings by even
            ' one character produces no ConditionsResStatus element.
            Select Case cboSubResident.Text
                Case "You were in India for 182 days or more during the previous year [section 6(1)(a)]"
                    Call textWriter.WriteElementString(STRVAR & "ConditionsResStatus", "1")
                Case "You were in India for 60 days or more during the previous year, and have been in India for 365 days or more within the 4 preceding years [section (6)(1)(c)] [where Explanation 1 is not applicable]"
                    Call textWriter.WriteElementString(STRVAR & "ConditionsResStatus", "2")
                Case "You have been a non-resident in India in 9 out of 10 preceding years [section 6(6)(a)]"
                    Call textWriter.WriteElementString(STRVAR & "ConditionsResStatus", "3")
                Case "You have been in India for 729 days or less during the 7 preceding years [section 6(6)(a)]"
                    Call textWriter.WriteElementString(STRVAR & "ConditionsResStatus", "4")
                Case "You were a non-resident during the previous year"
                    Call textWriter.WriteElementString(STRVAR & "ConditionsResStatus", "5")
            End Select


            ' This tests the list position, not the text, so the second entry of cboResStatus
            ' enables the jurisdiction and stay details.
            If cboResStatus.SelectedIndex = 1 Then

                ' One filled field, jurisdiction or TIN, is enough to emit the block; the other is
                ' then written as an empty element.
                If cboNonResJuri.Text <> "" Or txtNonResTIN.Text <> "" Then
                    Call textWriter.WriteStartElement(STRVAR & "JurisdictionResPrevYr")
                    Call textWriter.WriteStartElement(STRVAR & "JurisdictionResPrevYrDtls")
                    ' Split takes the part after the first dash, so "A-B" writes "B" and "A-B-C"
                    ' also writes "B"; text without a dash writes an empty element.
                    If cboNonResJuri.Text.Contains("-") = True Then
                        Call textWriter.WriteElementString(STRVAR & "JurisdictionResidence", cboNonResJuri.Text.Split("-"c)(1))
                    Else
                        Call textWriter.WriteElementString(STRVAR & "JurisdictionResidence", "")
                    End If

                    Call textWriter.WriteElementString(STRVAR & "TIN", txtNonResTIN.Text)
                    Call textWriter.WriteEndElement()
                    Call textWriter.WriteEndElement()
                End If

                If txtNonResPeriod.Text <> "" Then
                    Call textWriter.WriteElementString(STRVAR & "TotalPrStayIndiaPrevYr", txtNonResPeriod.Text)
                End If

                If txtNonResTIN2.Text <> "" Then
                    Call textWriter.WriteElementString(STRVAR & "TotalPrStayIndia4PrecYr", txtNonResTIN2.Text)
                End If
            End If
        End If
        ' Any answer other than exactly "Yes", including blank, writes N.
        If cboBenefitUs115HFlg.Text = "Yes" Then
            Call textWriter.WriteElementString(STRVAR & "BenefitUs115HFlg", "Y")
        Else
            Call textWriter.WriteElementString(STRVAR & "BenefitUs115HFlg", "N")
        End If

        ' When neither radio button is checked, no representative flag is written at all.
        If rdoYes.Checked = True Then
            Call textWriter.WriteElementString(STRVAR & "AsseseeRepFlg", "Y")
            ' With the flag set but no representative name, the flag Y is written without an
            ' AssesseeRep block.
            If txtReprName.Text <> "" Then
                Call textWriter.WriteStartElement(STRVAR & "AssesseeRep")

                Call textWriter.WriteElementString(STRVAR & "RepName", txtReprName.Text.Trim)
                If cboRepCapacity.Text <> "" Then
                    ' Only the first character of the capacity text is kept and upper-cased, so
                    ' "representative" becomes "R".
                    Call textWriter.WriteElementString(STRVAR & "RepCapacity", UCase(cboRepCapacity.Text.Substring(0, 1).ToString))
                Else
                    Call textWriter.WriteElementString(STRVAR & "RepCapacity", "")
                End If

                Call textWriter.WriteElementString(STRVAR & "RepAddress", txtReprAddress.Text.Trim)
                Call textWriter.WriteElementString(STRVAR & "RepPAN", mskReprPAN.Text)

                Call textWriter.WriteEndElement()
            End If
        ElseIf rdoNo.Checked = True Then
            Call textWriter.WriteElementString(STRVAR & "AsseseeRepFlg", "N")
        End If
        If cboCivilCode.Text <> "" Then
            ' Only the first character of the civil-code selection is written.
            Call textWriter.WriteElementString(STRVAR & "PortugeseCC5A", Strings.Left(cboCivilCode.Text, 1))
        End If


        ' When there are any rows, the Y flag is followed by a container holding one detail
        ' element per row. Rows 0 through NonEmptyRowCount - 1 are read from the top of the grid.
        If sprDirector_Sheet1.NonEmptyRowCount > 0 Then
            Call textWriter.WriteElementString(STRVAR & "CompDirectorPrvYrFlg", "Y")
            Call textWriter.WriteStartElement(STRVAR & "CompDirectorPrvYr")
            For i As Short = 0 To sprDirector_Sheet1.NonEmptyRowCount - 1
                Call textWriter.WriteStartElement(STRVAR & "CompDirectorPrvYrDtls")
                Call textWriter.WriteElementString(STRVAR & "NameOfCompany", sprDirector_Sheet1.Cells(i, 0).Text)
                ' Company and share types are written from the cell Value objects, which are
                ' converted to text when passed to the writer.
                Call textWriter.WriteElementString(STRVAR & "CompanyType", sprDirector_Sheet1.Cells(i, 1).Value)
                If sprDirector_Sheet1.Cells(i, 2).Text <> "" Then
                    Call textWriter.WriteElementString(STRVAR & "PAN", sprDirector_Sheet1.Cells(i, 2).Text)
                End If
                Call textWriter.WriteElementString(STRVAR & "SharesTypes", sprDirector_Sheet1.Cells(i, 3).Value)
                If sprDirector_Sheet1.Cells(i, 4).Text <> "" Then
                    Call textWriter.WriteElementString(STRVAR & "DIN", sprDirector_Sheet1.Cells(i, 4).Text)
                End If
                Call textWriter.WriteEndElement()
            Next
            Call textWriter.WriteEndElement()
        Else
            Call textWriter.WriteElementString(STRVAR & "CompDirectorPrvYrFlg", "N")
        End If

        ' This follows the same flag-then-container pattern as the director grid, with one detail
        ' element per row.
        If sprUnlisted_Sheet1.NonEmptyRowCount > 0 Then
            Call textWriter.WriteElementString(STRVAR & "HeldUnlistedEqShrPrYrFlg", "Y")
            Call textWriter.WriteStartElement(STRVAR & "HeldUnlistedEqShrPrYr")
            For i As Short = 0 To sprUnlisted_Sheet1.NonEmptyRowCount - 1
                Call textWriter.WriteStartElement(STRVAR & "HeldUnlistedEqShrPrYrDtls")
                Call textWriter.WriteElementString(STRVAR & "NameOfCompany", Trim(sprUnlisted_Sheet1.Cells(i, 0).Text))
                Call textWriter.WriteElementString(STRVAR & "CompanyType", sprUnlisted_Sheet1.Cells(i, 1).Value)
                If sprUnlisted_Sheet1.Cells(i, 2).Text <> "" Then
                    Call textWriter.WriteElementString(STRVAR & "PAN", Trim(sprUnlisted_Sheet1.Cells(i, 2).Text))
                End If
                ' Opening and closing balances are always written, and a blank cell becomes 0
                ' through Val. Optional columns are written only when their cell text is not
                ' blank.
                Call textWriter.WriteElementString(STRVAR & "OpngBalNumberOfShares", Val(sprUnlisted_Sheet1.Cells(i, 3).Value))
                Call textWriter.WriteElementString(STRVAR & "OpngBalCostOfAcquisition", Val(sprUnlisted_Sheet1.Cells(i, 4).Value))
                If sprUnlisted_Sheet1.Cells(i, 5).Text <> "" Then
                    Call textWriter.WriteElementString(STRVAR & "ShrAcqDurYrNumberOfShares", Val(sprUnlisted_Sheet1.Cells(i, 5).Value))
                End If
                ' The purchase date is written only when the cell text parses as a date, and it is
                ' reformatted to yyyy-MM-dd.
                If IsDate(sprUnlisted_Sheet1.Cells(i, 6).Text) Then
                    Call textWriter.WriteElementString(STRVAR & "DateOfSubscrPurchase", Format(CDate(sprUnlisted_Sheet1.Cells(i, 6).Text), "yyyy-MM-dd"))
                End If
                If sprUnlisted_Sheet1.Cells(i, 7).Text <> "" Then
                    Call textWriter.WriteElementString(STRVAR & "FaceValuePerShare", Val(sprUnlisted_Sheet1.Cells(i, 7).Value))
                End If
                If sprUnlisted_Sheet1.Cells(i, 8).Text <> "" Then
                    Call textWriter.WriteElementString(STRVAR & "IssuePricePerShare", Val(sprUnlisted_Sheet1.Cells(i, 8).Value))
                End If
                If sprUnlisted_Sheet1.Cells(i, 9).Text <> "" Then
                    Call textWriter.WriteElementString(STRVAR & "PurchasePricePerShare", Val(sprUnlisted_Sheet1.Cells(i, 9).Value))
                End If
                If sprUnlisted_Sheet1.Cells(i, 10).Text <> "" Then
                    Call textWriter.WriteElementString(STRVAR & "ShrTrnfNumberOfShares", Val(sprUnlisted_Sheet1.Cells(i, 10).Value))
                End If
                If sprUnlisted_Sheet1.Cells(i, 11).Text <> "" Then
                    Call textWriter.WriteElementString(STRVAR & "ShrTrnfSaleConsideration", Val(sprUnlisted_Sheet1.Cells(i, 11).Value))
                End If

                Call textWriter.WriteElementString(STRVAR & "ClsngBalNumberOfShares", Val(sprUnlisted_Sheet1.Cells(i, 12).Value))
                Call textWriter.WriteElementString(STRVAR & "ClsngBalCostOfAcquisition", Val(sprUnlisted_Sheet1.Cells(i, 13).Value))

                Call textWriter.WriteEndElement()
            Next
            Call textWriter.WriteEndElement()
        Else
            Call textWriter.WriteElementString(STRVAR & "HeldUnlistedEqShrPrYrFlg", "N")
        End If
        Call textWriter.WriteEndElement() 'End of FilingStatus
        ' Closes PartA_GEN1. The caller's writer is left positioned after this element.
        Call textWriter.WriteEndElement() 'End of PART A GEN1
    End Sub
End Class
