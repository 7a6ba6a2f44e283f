' Writes the PartA_GEN1 block of the XML return from the form's current control values: first a
' PersonalInfo element (name, PAN, address with contact details, birth date, employer category,
' status, Aadhaar), then a FilingStatus element. The caller supplies a writer already positioned
' where the block belongs, and the writer finishes at the same depth because every start element
' is matched by an end. Optional fields are skipped when their box is blank, while required ones
' are always written, even empty. Combo box text is mapped to short codes here, or through
' EncodeState and GetCountryCode for state and country.
Imports NorraVio.TPITRMod1
Imports System.Xml
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' STRVAR is put in front of every element name written here, so the whole block shares one
    ''' naming prefix.
    ''' </summary>
    Private Sub GeneratePartA_GEN1(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        '''''''''''''''''''''''PART A GEN 1 CONSIDERED'''''''''''''''''''''
        textWriter.WriteStartElement(STRVAR & "PartA_GEN1")
        ''''''''''''''''''''''''''''Personal Info'''''''''''''
        textWriter.WriteStartElement(STRVAR & "PersonalInfo")

        ' FirstName and MiddleName appear only when entered, but SurNameOrOrgName is always
        ' written, so AssesseeName is never empty.
        textWriter.WriteStartElement(STRVAR & "AssesseeName")
        If txtFirstName.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "FirstName", txtFirstName.Text.Trim)
        End If
        If txtMiddleName.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "MiddleName", txtMiddleName.Text.Trim)
        End If
        textWriter.WriteElementString(STRVAR & "SurNameOrOrgName", txtLastName.Text.Trim)
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "PAN", txtPAN.Text.Trim)

        ' ResidenceNo, LocalityOrArea, city, state and country are always written; ResidenceName,
        ' RoadOrStreet and PinCode only when filled in.
        textWriter.WriteStartElement(STRVAR & "Address")
        textWriter.WriteElementString(STRVAR & "ResidenceNo", txtAddress1.Text.Trim)
        If txtAddress2.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "ResidenceName", txtAddress2.Text.Trim)
        End If
        If txtAddress3.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "RoadOrStreet", txtAddress3.Text.Trim)
        End If
        textWriter.WriteElementString(STRVAR & "LocalityOrArea", txtAddress4.Text.Trim)
        textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", txtCity.Text.Trim)
        textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(cboState.Text))
        textWriter.WriteElementString(STRVAR & "CountryCode", GetCountryCode(cboCountry.Text))
        If txtPIN.Text <> "" Then
            ' Val turns the PIN into a number and skips embedded spaces, so "560 001" is written
            ' as 560001.
            textWriter.WriteElementString(STRVAR & "PinCode", Val(txtPIN.Text.Trim))
        End If
        ' UCase makes the country check case-insensitive, so ZipCode is written only for a
        ' non-India country with a zip entered.
        If (UCase(cboCountry.Text) <> "INDIA") And (txtZipCode.Text.Trim <> "") Then
            textWriter.WriteElementString(STRVAR & "ZipCode", txtZipCode.Text.Trim)
        End If
        ''''''''''''''''Phone''''''''''''''
        If txtPhoneNo.Text.Trim <> "" Then
            ' Phone is written only when a number is present, and Val drops leading zeros from the
            ' STD code, so "022" is written as 22.
            textWriter.WriteStartElement(STRVAR & "Phone")
            textWriter.WriteElementString(STRVAR & "STDcode", Val(txtSTDCode.Text))
            textWriter.WriteElementString(STRVAR & "PhoneNo", txtPhoneNo.Text)
            textWriter.WriteEndElement()
        End If
        ' When the country code box is blank it defaults to "91". MobileNo is always written, and
        ' Val of a blank box gives 0.
        If txtMobileNoCountryCode1.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "CountryCodeMobile", txtMobileNoCountryCode1.Text)
        Else
            textWriter.WriteElementString(STRVAR & "CountryCodeMobile", "91")
        End If
        textWriter.WriteElementString(STRVAR & "MobileNo", Val(txtMobileNo1.Text))
        ' The secondary mobile pair is written only when a second number exists, and it uses the
        ' same "91" default.
        If txtMobileNo2.Text <> "" Then
            If txtMobileNoCountryCode2.Text <> "" Then
                textWriter.WriteElementString(STRVAR & "CountryCodeMobileNoSec", txtMobileNoCountryCode2.Text)
            Else
                textWriter.WriteElementString(STRVAR & "CountryCodeMobileNoSec", "91")
            End If
            textWriter.WriteElementString(STRVAR & "MobileNoSec", Val(txtMobileNo2.Text))
        End If
        textWriter.WriteElementString(STRVAR & "EmailAddress", txtEmail1.Text.Trim)
        If txtEmail2.Text.Trim <> "" Then
            textWriter.WriteElementString(STRVAR & "EmailAddressSec", txtEmail2.Text.Trim)
        End If
        ' Closes Address, so Phone, the mobile numbers and the email addresses are nested inside
        ' it.
        textWriter.WriteEndElement()
        ' DOB is always present: as yyyy-MM-dd when the masked text parses as a date, otherwise as
        ' an empty element.
        If IsDate(mskDOB.Text) Then
            textWriter.WriteElementString(STRVAR & "DOB", Format(CDate(mskDOB.Text), "yyyy-MM-dd"))
        Else
            textWriter.WriteElementString(STRVAR & "DOB", "")
        End If
        ''''''''''''''''''''''''''EMployer Category '''''''''''''''''''''''''''''''''''''
        Dim TempStr As String
        ' PSU passes its own text through, and any unlisted value, including blank, becomes "OTH".
        Select Case cboEmployerCategory.Text
            Case Is = "Government"
                TempStr = "GOV"
            Case Is = "PSU"
                TempStr = cboEmployerCategory.Text
            Case Is = "Others"
                TempStr = "OTH"
            Case Is = "NA"
                TempStr = "NA"
            Case Else
                TempStr = "OTH"
        End Select
        textWriter.WriteElementString(STRVAR & "EmployerCategory", TempStr)

        ' Only the exact text "HUF" gives "H"; every other status gives "I".
        If cboStatus.Text = "HUF" Then
            textWriter.WriteElementString(STRVAR & "Status", "H")
        Else
            textWriter.WriteElementString(STRVAR & "Status", "I")
        End If
        If txtAadharNo.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "AadhaarCardNo", txtAadharNo.Text.Trim)
        End If
        If txtAadharId.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "AadhaarEnrolmentId", txtAadharId.Text.Trim)
        End If
        ' Ends PersonalInfo; AssesseeName and Address were already closed above.
        textWriter.WriteEndElement() ''Personal Info completed

        ''''''''''''''''''''''''''''Filing Status'''''''''''''
        textWriter.WriteStartElement(STRVAR & "FilingStatus")
        If txtAssDesignation.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "DesigOfficerWardorCircle", txtAssDesignation.Text.Trim)
        End If
        ''Return Filing Sec.
        textWriter.WriteElementString(STRVAR & "ReturnFileSec", Strings.Left(cboReturnCode.Text, 2))

        If txtNoticeNo.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "NoticeNo", txtNoticeNo.Text)
        End If
        ' "  /  /" is the masked box's unfilled pattern. NoticeDate and NoticeDateUnderSec below
        ' use the same test and write the same date.
        If mskNoticeDate.Text <> "" And mskNoticeDate.Text <> "  /  /" Then
            textWriter.WriteElementString(STRVAR & "NoticeDate", Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
        End If
        ' Any return type not listed, including blank, is written as "O".
        Select Case cboReturnType.Text
            Case Is = "Revised"
                textWriter.WriteElementString(STRVAR & "ReturnType", "R")
            Case Is = "Rectification"
                textWriter.WriteElementString(STRVAR & "ReturnType", "T")
            Case Is = "Defective Return u/s139(9)"
                textWriter.WriteElementString(STRVAR & "ReturnType", "C")
            Case Else
                textWriter.WriteElementString(STRVAR & "ReturnType", "O")
        End Select
        If txtReceiptNo.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "ReceiptNo", txtReceiptNo.Text)
        End If
        ' OrigRetFiledDate is left out when the masked text does not parse as a date.
        If IsDate(mskRetDate.Text) Then
            textWriter.WriteElementString(STRVAR & "OrigRetFiledDate", Format(CDate(mskRetDate.Text), "yyyy-MM-dd"))
        End If
        If mskNoticeDate.Text <> "" And mskNoticeDate.Text <> "  /  /" Then
            textWriter.WriteElementString(STRVAR & "NoticeDateUnderSec", Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
        End If
        ' Any status other than the two listed defaults to "RES".
        Select Case cboResStatus.Text
            Case Is = "Non-Resident"
                textWriter.WriteElementString(STRVAR & "ResidentialStatus", "NRI")
            Case Is = "R-NOR"
                textWriter.WriteElementString(STRVAR & "ResidentialStatus", "NOR")
            Case Else
                textWriter.WriteElementString(STRVAR & "ResidentialStatus", "RES")
        End Select
        If cboBenefitUs115HFlg.Text = "Yes" Then
            textWriter.WriteElementString(STRVAR & "BenefitUs115HFlg", "Y")
        Else
            textWriter.WriteElementString(STRVAR & "BenefitUs115HFlg", "N")
        End If
        ' The 94A flag is "Y" only for the exact text "Yes", the same as the 115H flag above.
        textWriter.WriteElementString(STRVAR & "NotifiedUs94AFlg", IIf(cbo94AYes.Text = "Yes", "Y", "N"))
        ''''''''''''''' TAX STATUS ''''''''''''''''
        If Val(txtTaxPayable.Text) > 0 Then
            textWriter.WriteElementString(STRVAR & "TaxStatus", "TP")
        ElseIf Val(txtRefund.Text) > 0 Then
            textWriter.WriteElementString(STRVAR & "TaxStatus", "TR")
        Else
            textWriter.WriteElementString(STRVAR & "TaxStatus", "NT")
        End If

        ' AsseseeRepFlg is written only when one of the two radio buttons is checked. The
        ' AssesseeRep group also needs a representative name, and RepPAN needs the PAN mask to be
        ' non-empty.
        If rdoYes.Checked Then
            textWriter.WriteElementString(STRVAR & "AsseseeRepFlg", "Y")
            If txtReprName.Text <> "" Then
                textWriter.WriteStartElement(STRVAR & "AssesseeRep")
                textWriter.WriteElementString(STRVAR & "RepName", txtReprName.Text.Trim)
                textWriter.WriteElementString(STRVAR & "RepAddress", txtReprAddress.Text.Trim)
                If mskReprPAN.Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "RepPAN", mskReprPAN.Text)
                End If
                textWriter.WriteEndElement()  ''AssesseeRep
            End If
        ElseIf rdoNo.Checked Then
            textWriter.WriteElementString(STRVAR & "AsseseeRepFlg", "N")
        End If
        If cboCivilCode.Text <> "" Then
            ' Only the first character of the civil code selection is written.
            textWriter.WriteElementString(STRVAR & "PortugeseCC5A", Strings.Left(cboCivilCode.Text, 1))
        End If
        textWriter.WriteEndElement()  ''Filing Status

        ' Closes PartA_GEN1 after FilingStatus, so the writer is back at the level where the
        ' caller opened this block.
        textWriter.WriteEndElement()    '''''''PART A GEN 1 completed
    End Sub
End Class
