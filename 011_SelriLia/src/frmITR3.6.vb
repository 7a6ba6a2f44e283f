' Serializes the personal-information and filing-status section of an income-tax return from this
' form's controls into XML through a caller-supplied XmlTextWriter. GeneratePartA_GEN1 opens
' PartA_GEN1, writes PersonalInfo and then FilingStatus inside it, and closes every element it
' opens, so the writer returns to the depth it had on entry. Displayed combo and text values are
' mapped to short codes. The assessment-year string strAY decides which zip, Aadhaar, passport and
' 115H elements appear.
Imports System.Xml
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtRefund As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPayable As TextBox
    Friend WithEvents txtFirstName As TextBox
    Friend WithEvents txtMobileNo2 As TextBox
    Friend WithEvents mskDOB As MaskedTextBox
    Friend WithEvents cboSex As ComboBox
    Friend WithEvents txtMiddleName As TextBox
    Friend WithEvents txtLastName As TextBox
    Friend WithEvents cboStatus As ComboBox
    Friend WithEvents cboResStatus As ComboBox
    Friend WithEvents txtPAN As TextBox
    Friend WithEvents mskRetDate As MaskedTextBox
    Friend WithEvents txtAddress1 As TextBox
    Friend WithEvents txtReceiptNo As TextBox
    Friend WithEvents txtAddress2 As TextBox
    Friend WithEvents cboReturnType As ComboBox
    Friend WithEvents txtAddress3 As TextBox
    Friend WithEvents txtAssDesignation As TextBox
    Friend WithEvents txtAddress4 As TextBox
    Friend WithEvents cboState As ComboBox
    Friend WithEvents txtCity As TextBox
    Friend WithEvents txtPIN As TextBox
    Friend WithEvents cboEmployerCategory As ComboBox
    Friend WithEvents txtEmail1 As TextBox
    Friend WithEvents txtSTDCode As System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As TextBox
    Friend WithEvents txtPhoneNo As TextBox

    ''' <summary>
    ''' STRVAR is prepended to every element name, so one prefix value qualifies the whole section.
    ''' The caller must already have the writer positioned inside the parent element where
    ''' PartA_GEN1 belongs.
    ''' </summary>
    Private Sub GeneratePartA_GEN1(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        textWriter.WriteStartElement(STRVAR & "PartA_GEN1")
        textWriter.WriteStartElement(STRVAR & "PersonalInfo")
        textWriter.WriteStartElement(STRVAR & "AssesseeName")
        ' Blank optional name parts are left out entirely, while SurNameOrOrgName is always
        ' written, even when empty.
        If txtFirstName.Text <> "" Then textWriter.WriteElementString(STRVAR & "FirstName", txtFirstName.Text)
        If txtMiddleName.Text <> "" Then textWriter.WriteElementString(STRVAR & "MiddleName", txtMiddleName.Text)
        textWriter.WriteElementString(STRVAR & "SurNameOrOrgName", txtLastName.Text)
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "PAN", txtPAN.Text)
        textWriter.WriteStartElement(STRVAR & "Address")
        textWriter.WriteElementString(STRVAR & "ResidenceNo", txtAddress1.Text)
        If txtAddress2.Text <> "" Then textWriter.WriteElementString(STRVAR & "ResidenceName", txtAddress2.Text)
        If txtAddress3.Text <> "" Then textWriter.WriteElementString(STRVAR & "RoadOrStreet", txtAddress3.Text)
        textWriter.WriteElementString(STRVAR & "LocalityOrArea", txtAddress4.Text)
        textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", txtCity.Text)
        ' The state and country combo texts are written as the codes EncodeState and
        ' GetCountryCode return, not as displayed.
        textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(cboState.Text))
        textWriter.WriteElementString(STRVAR & "CountryCode", GetCountryCode(cboCountry.Text))
        ' Val ignores blanks and stops at the first non-digit, so "560 001" becomes 560001 and a
        ' blank or non-numeric PIN is written as 0.
        textWriter.WriteElementString(STRVAR & "PinCode", Val(txtPIN.Text))
        ' strAY is compared as text, which orders correctly only for same-format year strings:
        ' "2018-19" passes, "2016-17" fails. For India no ZipCode is written. Abroad, a blank zip
        ' is replaced by the placeholder XXXXXX.
        If UCase(cboCountry.Text) <> "INDIA" And strAY >= "2017-18" And txtZipCode.Text = "" Then
            textWriter.WriteElementString(STRVAR & "ZipCode", "XXXXXX")
        ElseIf UCase(cboCountry.Text) <> "INDIA" And strAY >= "2017-18" And txtZipCode.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "ZipCode", txtZipCode.Text)
        End If
        ' The Phone group appears only when a landline number is entered. The STD code goes
        ' through Val, so "080" is written as 80 and a blank code becomes 0.
        If txtPhoneNo.Text <> "" Then
            textWriter.WriteStartElement(STRVAR & "Phone")
            textWriter.WriteElementString(STRVAR & "STDcode", Val(txtSTDCode.Text))
            textWriter.WriteElementString(STRVAR & "PhoneNo", txtPhoneNo.Text)
            textWriter.WriteEndElement()
        End If
        ' MobileNo is always written, and a blank primary mobile becomes 0.
        textWriter.WriteElementString(STRVAR & "MobileNo", Val(txtMobileNo1.Text))
        If txtMobileNo2.Text <> "" Then textWriter.WriteElementString(STRVAR & "MobileNoSec", Val(txtMobileNo2.Text))
        textWriter.WriteElementString(STRVAR & "EmailAddress", txtEmail1.Text)
        If txtEmail2.Text <> "" Then textWriter.WriteElementString(STRVAR & "EmailAddressSec", txtEmail2.Text)
        textWriter.WriteEndElement()
        ' DOB is omitted when IsDate rejects the masked text, for example an unfilled mask.
        If IsDate(mskDOB.Text) Then textWriter.WriteElementString(STRVAR & "DOB", Format(CDate(mskDOB.Text), "yyyy-MM-dd"))
        Dim strEmployerCat As String
        ' Government maps to GOV and Others to OTH. PSU is written as the combo text itself.
        ' Anything else, including a blank choice, maps to NA.
        Select Case cboEmployerCategory.Text
            Case Is = "Government"
                strEmployerCat = "GOV"
            Case Is = "PSU"
                strEmployerCat = cboEmployerCategory.Text
            Case Is = "Others"
                strEmployerCat = "OTH"
            Case Else
                strEmployerCat = "NA"
        End Select
        textWriter.WriteElementString(STRVAR & "EmployerCategory", strEmployerCat)
        ' HUF status overrides the sex combo, forcing Gender X and Status H. Every other status
        ' gives Status I, and unrecognised sex text produces an empty Gender element.
        If cboStatus.Text = "HUF" Then
            textWriter.WriteElementString(STRVAR & "Gender", "X")
            textWriter.WriteElementString(STRVAR & "Status", "H")
        Else
            If cboSex.Text = "Female" Then
                textWriter.WriteElementString(STRVAR & "Gender", "F")
            ElseIf cboSex.Text = "Male" Then
                textWriter.WriteElementString(STRVAR & "Gender", "M")
            ElseIf cboSex.Text = "Transgender" Then
                textWriter.WriteElementString(STRVAR & "Gender", "T")
            ElseIf cboSex.Text = "Not Applicable" Then
                textWriter.WriteElementString(STRVAR & "Gender", "X")
            Else
                textWriter.WriteElementString(STRVAR & "Gender", "")
            End If
            textWriter.WriteElementString(STRVAR & "Status", "I")
        End If
        ' From 2017-18 on, the Aadhaar number and enrolment id are each written only when filled,
        ' with no flag. Earlier years write AadhaarCardFlg instead: Y with a number, X for HUF, N
        ' otherwise, plus an optional passport number.
        If strAY >= "2017-18" Then
            If txtAadharNo.Text <> "" Then textWriter.WriteElementString(STRVAR & "AadhaarCardNo", txtAadharNo.Text)
            If txtAadharId.Text <> "" Then textWriter.WriteElementString(STRVAR & "AadhaarEnrolmentId", txtAadharId.Text)
        Else
            If txtAadharNo.Text <> "" Then
                textWriter.WriteElementString(STRVAR & "AadhaarCardFlg", "Y")
                textWriter.WriteElementString(STRVAR & "AadhaarCardNo", txtAadharNo.Text)
            Else
                If cboStatus.Text = "HUF" Then
                    textWriter.WriteElementString(STRVAR & "AadhaarCardFlg", "X")
                Else
                    textWriter.WriteElementString(STRVAR & "AadhaarCardFlg", "N")
                End If
            End If
            If txtPassport.Text <> "" Then textWriter.WriteElementString(STRVAR & "PassportNo", txtPassport.Text)
        End If

        ' Closes PersonalInfo. FilingStatus is then opened as its sibling under PartA_GEN1.
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "FilingStatus")
        If txtAssDesignation.Text <> "" Then textWriter.WriteElementString(STRVAR & "DesigOfficerWardorCircle", txtAssDesignation.Text)
        ' Only the first two characters of the return-code text are written, so a selection
        ' beginning "11" yields "11".
        textWriter.WriteElementString(STRVAR & "ReturnFileSec", Microsoft.VisualBasic.Left(cboReturnCode.Text, 2))
        If txtNoticeNo.Text <> "" Then textWriter.WriteElementString(STRVAR & "NoticeNo", txtNoticeNo.Text)
        ' "  /  /" is the text of the empty date mask, so either it or a blank string means no
        ' notice date was given.
        If mskNoticeDate.Text <> "" And mskNoticeDate.Text <> "  /  /" Then
            textWriter.WriteElementString(STRVAR & "NoticeDate", _
                                          Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
        End If
        ' Any return type other than exactly "Revised", including blank, is written as original
        ' (O).
        If cboReturnType.Text = "Revised" Then
            textWriter.WriteElementString(STRVAR & "ReturnType", "R")
        Else
            textWriter.WriteElementString(STRVAR & "ReturnType", "O")
        End If
        If txtReceiptNo.Text <> "" Then textWriter.WriteElementString(STRVAR & "ReceiptNo", txtReceiptNo.Text)
        If IsDate(mskRetDate.Text) Then textWriter.WriteElementString(STRVAR & "OrigRetFiledDate", _
                                      Format(CDate(mskRetDate.Text), "yyyy-MM-dd"))
        ' The same notice date is written a second time under NoticeDateUnderSec.
        If mskNoticeDate.Text <> "" And mskNoticeDate.Text <> "  /  /" Then
            textWriter.WriteElementString(STRVAR & "NoticeDateUnderSec", _
                Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
        End If
        ' Non-Resident maps to NRI and R-NOR to NOR. Any other text, including blank, defaults to
        ' RES.
        Select Case cboResStatus.Text
            Case Is = "Non-Resident"
                textWriter.WriteElementString(STRVAR & "ResidentialStatus", "NRI")
            Case Is = "R-NOR"
                textWriter.WriteElementString(STRVAR & "ResidentialStatus", "NOR")
            Case Else
                textWriter.WriteElementString(STRVAR & "ResidentialStatus", "RES")
        End Select
        If strAY >= "2017-18" Then
            textWriter.WriteElementString(STRVAR & "BenefitUs115HFlg", If(cboBenefitUs115HFlg.Text = "Yes", "Y", "N"))
        End If
        textWriter.WriteElementString(STRVAR & "NotifiedUs94AFlg", IIf(cbo94AYes.Text = "Yes", "Y", "N"))
        ' Tax payable is tested before refund, so TP wins if both are positive. NT is written when
        ' both are zero, blank or non-numeric.
        If Val(txtTaxPayable.Text) > 0 Then
            textWriter.WriteElementString(STRVAR & "TaxStatus", "TP")
        ElseIf Val(txtRefund.Text) > 0 Then
            textWriter.WriteElementString(STRVAR & "TaxStatus", "TR")
        Else
            textWriter.WriteElementString(STRVAR & "TaxStatus", "NT")
        End If
        ' If neither radio button is checked, AsseseeRepFlg is omitted. The AssesseeRep block is
        ' written only when a representative name exists, and its address is then always included.
        If rdoYes.Checked = True Then
            textWriter.WriteElementString(STRVAR & "AsseseeRepFlg", "Y")
            If txtReprName.Text <> "" Then
                textWriter.WriteStartElement(STRVAR & "AssesseeRep")
                textWriter.WriteElementString(STRVAR & "RepName", txtReprName.Text)
                textWriter.WriteElementString(STRVAR & "RepAddress", txtReprAddress.Text)
                If mskReprPAN.Text <> "" Then textWriter.WriteElementString(STRVAR & "RepPAN", mskReprPAN.Text)
                textWriter.WriteEndElement()
            End If
        ElseIf rdoNo.Checked = True Then
            textWriter.WriteElementString(STRVAR & "AsseseeRepFlg", "N")
        End If
        ' Only the first character of the civil-code selection is written, and nothing at all when
        ' the combo is blank.
        If cboCivilCode.Text <> "" Then textWriter.WriteElementString(STRVAR & "PortugeseCC5A", Microsoft.VisualBasic.Left(cboCivilCode.Text, 1))
        ' The first call closes FilingStatus and the second closes PartA_GEN1, balancing the start
        ' at the top of the method.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
    End Sub

End Class
