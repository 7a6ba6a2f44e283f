Option Strict Off
Option Explicit On
Imports System.Xml

Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' streRF is the full path of the file to create. The writer creates or overwrites the file
    ''' there, and nothing in this method catches an exception if the path cannot be opened.
    ''' </summary>
    Private Sub GenerateXML2018(ByVal streRF As String)
        ' A single loop index shared by every grid loop below. Each For statement resets it, so no
        ' value carries from one loop to the next.
        Dim i As Integer
        ' Stays empty for the whole method, so every element name built as Eleprefix & name is
        ' written bare. Changing this one value would prefix all of those names, but not the
        ' hard-coded "ns3:" and "ns2:" names.
        Dim Eleprefix As String = ""
        Dim XWriter As XmlTextWriter

        ' Both branches open the same kind of writer on the same path. Only the unsaved-return
        ' branch also records the path in the shared filePath field.
        If blnSaveReturn = False Then
            filePath = streRF
            ' UTF8Encoding(False) writes UTF-8 without a byte order mark, so the file starts
            ' directly with the XML declaration.
            XWriter = New XmlTextWriter(streRF, New System.Text.UTF8Encoding(False))
        Else
            XWriter = New XmlTextWriter(streRF, New System.Text.UTF8Encoding(False))
        End If

        ' Indentation adds only whitespace between elements. It does not change any element
        ' values.
        XWriter.Formatting = Formatting.Indented

        ' Writes the XML declaration. The matching WriteEndDocument is the last write call in the
        ' method.
        XWriter.WriteStartDocument()

        ' The root element and the ITR1 element below both carry a literal prefix in their names,
        ' and the prefixes are bound by the namespace attributes written straight after.
        XWriter.WriteStartElement("ns3:ITR")
        XWriter.WriteAttributeString("xmlns:ns3", "http://incometaxindiaefiling.gov.in/main")
        ' Declares the default namespace, so every unprefixed element written below through
        ' Eleprefix falls into it.
        XWriter.WriteAttributeString("xmlns", "http://incometaxindiaefiling.gov.in/master")
        XWriter.WriteAttributeString("xmlns:ns2", "http://incometaxindiaefiling.gov.in/ITR1")
        ' Stays open until almost the end of the method. Every section that follows, up to the
        ' verification and preparer blocks, nests inside it.
        XWriter.WriteStartElement("ns2:ITR1")

        'Creation Info
        XWriter.WriteStartElement(Eleprefix & "CreationInfo")
        ' The version comes from the running application's ProductVersion, so it changes with each
        ' build of the program, not with the return.
        XWriter.WriteElementString(Eleprefix & "SWVersionNo", Application.ProductVersion.ToString)
        ' Both creator fields get the same fixed identifier string, whatever the user enters.
        XWriter.WriteElementString(Eleprefix & "SWCreatedBy", "SW00000000")
        XWriter.WriteElementString(Eleprefix & "XMLCreatedBy", "SW00000000")
        ' Uses the local machine clock at the moment of writing, formatted as year, month and day
        ' with hyphens.
        XWriter.WriteElementString(Eleprefix & "XMLCreationDate", Format(Now, "yyyy-MM-dd"))

        ' The element is written in both branches. Only its content differs: the trimmed city
        ' text, or an empty element when the box is empty. A box holding only spaces passes the
        ' test and still trims to an empty element.
        If Not txtIntermediaryCity.Text = "" Then
            XWriter.WriteElementString(Eleprefix & "IntermediaryCity", Trim(txtIntermediaryCity.Text))
        Else
            XWriter.WriteElementString(Eleprefix & "IntermediaryCity", "")
        End If

        ' A fixed placeholder value for the digest field. No digest is computed here.
        XWriter.WriteElementString(Eleprefix & "Digest", "-")
        ' Closes CreationInfo before the form header starts.
        XWriter.WriteEndElement()

        'Form ITR1
        XWriter.WriteStartElement(Eleprefix & "Form_ITR1")
        ' The header values are fixed strings. Only AssessmentYear depends on user input.
        XWriter.WriteElementString(Eleprefix & "FormName", "ITR-1")
        XWriter.WriteElementString(Eleprefix & "Description", "For Indls having Income from Salary, Pension, family pension and Interest")
        ' Mid takes at most the first four characters of the assessment year box. For example, a
        ' seven-character entry yields its first four, shorter text passes through whole, and an
        ' empty box gives an empty element.
        XWriter.WriteElementString(Eleprefix & "AssessmentYear", Mid(txtAY.Text, 1, 4))
        ' The schema and form version labels are constants, independent of the software version
        ' written in CreationInfo.
        XWriter.WriteElementString(Eleprefix & "SchemaVer", "Ver1.1")
        XWriter.WriteElementString(Eleprefix & "FormVer", "Ver1.0")
        XWriter.WriteEndElement()

        'Personal Information
        XWriter.WriteStartElement(Eleprefix & "PersonalInfo")
        'Assessee Name
        XWriter.WriteStartElement(Eleprefix & "AssesseeName")
        ' First and middle names are left out entirely when their boxes are empty. The surname
        ' element below is always written, even if blank.
        If Not txtFirstName.Text = "" Then XWriter.WriteElementString(Eleprefix & "FirstName", txtFirstName.Text)
        If Not txtMiddleName.Text = "" Then XWriter.WriteElementString(Eleprefix & "MiddleName", txtMiddleName.Text)
        XWriter.WriteElementString(Eleprefix & "SurNameOrOrgName", txtLastName.Text)
        XWriter.WriteEndElement()
        ' PAN is written exactly as typed, with no trimming, case change or format check.
        XWriter.WriteElementString(Eleprefix & "PAN", txtPAN.Text)
        'Address
        XWriter.WriteStartElement(Eleprefix & "Address")
        ' ResidenceNo, LocalityOrArea, city, state, PIN, mobile and email are always written.
        ' ResidenceName and RoadOrStreet appear only when their boxes hold text.
        XWriter.WriteElementString(Eleprefix & "ResidenceNo", txtAddress1.Text)
        If Not txtAddress2.Text = "" Then XWriter.WriteElementString(Eleprefix & "ResidenceName", txtAddress2.Text)
        If Not txtAddress3.Text = "" Then XWriter.WriteElementString(Eleprefix & "RoadOrStreet", txtAddress3.Text)
        XWriter.WriteElementString(Eleprefix & "LocalityOrArea", txtAddress4.Text)
        XWriter.WriteElementString(Eleprefix & "CityOrTownOrDistrict", txtCity.Text)
        ' The state combo's display text is converted by EncodeState. The donee addresses in the
        ' 80G schedule use the same helper.
        XWriter.WriteElementString(Eleprefix & "StateCode", EncodeState(cboState.Text))
        XWriter.WriteElementString(Eleprefix & "PinCode", txtPIN.Text)
        ' The country code for the mobile number is a constant. The mobile number and email are
        ' copied without validation.
        XWriter.WriteElementString(Eleprefix & "CountryCodeMobile", "91")
        XWriter.WriteElementString(Eleprefix & "MobileNo", txtMobileNo1.Text)
        XWriter.WriteElementString(Eleprefix & "EmailAddress", txtEmail.Text)

        ' Closes Address here, so DOB, EmployerCategory and the Aadhaar fields are children of
        ' PersonalInfo, not of Address.
        XWriter.WriteEndElement()
        ' DOB is written only when the masked text parses as a date. IsDate and CDate both use the
        ' current culture's date rules, so the same typed text can be read differently on machines
        ' with other regional settings.
        If IsDate(mskDOB.Text) Then XWriter.WriteElementString(Eleprefix & "DOB", Format(CDate(mskDOB.Text), "yyyy-MM-dd"))

        ' "Government" becomes GOV, and "PSU" and "NA" pass through unchanged. Every other value,
        ' including an empty combo, becomes OTH.
        Select Case cboEmployerCategory.Text
            Case "Government"
                XWriter.WriteElementString(Eleprefix & "EmployerCategory", "GOV")
            Case "PSU", "NA"
                XWriter.WriteElementString(Eleprefix & "EmployerCategory", cboEmployerCategory.Text)
            Case Else
                XWriter.WriteElementString(Eleprefix & "EmployerCategory", "OTH")
        End Select

        ' Each Aadhaar field is optional and is left out when its box is empty. Both can appear
        ' together.
        If Not txtAadharNo.Text = "" Then XWriter.WriteElementString(Eleprefix & "AadhaarCardNo", txtAadharNo.Text)
        If Not txtAadharId.Text = "" Then XWriter.WriteElementString(Eleprefix & "AadhaarEnrolmentId", txtAadharId.Text)

        ' Closes PersonalInfo.
        XWriter.WriteEndElement()

        '----fiingStatus
        XWriter.WriteStartElement(Eleprefix & "FilingStatus")

        Dim strArray() As String

        ' Keeps only the text before the first hyphen of the return-code combo. For example,
        ' "ABC-description" gives "ABC", and text with no hyphen is used whole. Split on empty
        ' text returns a single empty element, so strArray(0) below never goes out of range.
        strArray = Split(cboReturnCode.Text, "-")

        ' ReturnFileSec is always written, even when the combo is blank.
        XWriter.WriteElementString(Eleprefix & "ReturnFileSec", strArray(0))

        ' The acknowledgement box feeds both AckNoOriginalReturn here and ReceiptNo further down.
        ' Likewise, txtRetDate feeds both DefRetOrigRetFiledDate and OrigRetFiledDate, and each
        ' date is written only when it parses.
        If Not txtAcknowNo.Text = "" Then XWriter.WriteElementString(Eleprefix & "AckNoOriginalReturn", txtAcknowNo.Text)
        If Not txtNoticeNumber.Text = "" Then XWriter.WriteElementString(Eleprefix & "NoticeNo", txtNoticeNumber.Text)
        If IsDate(txtRetDate.Text) Then XWriter.WriteElementString(Eleprefix & "DefRetOrigRetFiledDate", Format(CDate(txtRetDate.Text), "yyyy-MM-dd"))

        ' Maps the return-type text to a single letter: Revised to R, Rectification to T, the
        ' defective-return entry to C. Anything else, including an empty combo, falls to O.
        Select Case cboReturnType.Text
            Case "Revised"
                XWriter.WriteElementString(Eleprefix & "ReturnType", "R")
            Case "Rectification"
                XWriter.WriteElementString(Eleprefix & "ReturnType", "T")
            Case "Defective Return u/s139(9)"
                XWriter.WriteElementString(Eleprefix & "ReturnType", "C")
            Case Else
                XWriter.WriteElementString(Eleprefix & "ReturnType", "O")
        End Select

        ' Written after ReturnType to keep the element sequence. Its source is the same box used
        ' for AckNoOriginalReturn above.
        If Not txtAcknowNo.Text = "" Then XWriter.WriteElementString(Eleprefix & "ReceiptNo", txtAcknowNo.Text)
        If IsDate(txtRetDate.Text) Then XWriter.WriteElementString(Eleprefix & "OrigRetFiledDate", Format(CDate(txtRetDate.Text), "yyyy-MM-dd"))

        ' Only the exact text "YES" produces Y. Any other value, including "Yes" typed in a
        ' different case or an empty combo, produces N.
        If cboPCivilCode.Text = "YES" Then XWriter.WriteElementString(Eleprefix & "PortugeseCC5A", "Y") Else XWriter.WriteElementString(Eleprefix & "PortugeseCC5A", "N")
        ' Spouse PAN and notice date are optional and are left out when empty or, for the date,
        ' when it does not parse.
        If Not mskSpousePAN.Text = "" Then XWriter.WriteElementString(Eleprefix & "PANOfSpouse", mskSpousePAN.Text)
        If IsDate(mskNoticeDate.Text) Then XWriter.WriteElementString(Eleprefix & "NoticeDateUnderSec", Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))

        ' Closes FilingStatus.
        XWriter.WriteEndElement()

        'ITR1 Income and deductions
        XWriter.WriteStartElement(Eleprefix + "ITR1_IncomeDeductions")
        ' Each amount is CStr(Val(text)). Val reads leading digits and stops at the first
        ' character it cannot use, so "150000" gives "150000", a blank box gives "0", and
        ' "1,50,000" stops at the comma and gives "1".
        XWriter.WriteElementString(Eleprefix & "Salary", CStr(Val(txtSal.Text)))
        XWriter.WriteElementString(Eleprefix & "AlwnsNotExempt", CStr(Val(txtSalAllow.Text)))
        XWriter.WriteElementString(Eleprefix & "PerquisitesValue", CStr(Val(txtSalPer.Text)))
        XWriter.WriteElementString(Eleprefix & "ProfitsInSalary", CStr(Val(txtSalLieu.Text)))
        XWriter.WriteElementString(Eleprefix & "DeductionUs16", CStr(Val(txtSalDed.Text)))
        XWriter.WriteElementString(Eleprefix & "IncomeFromSal", CStr(Val(txtSalIncome.Text)))

        ' The house-property detail elements are written only when at least one of the six figures
        ' is non-zero. A negative figure, such as interest that creates a loss, also counts,
        ' because the test is <> 0 rather than > 0.
        If Val(txtHouseIncome.Text) <> 0 Or Val(txtHPRent.Text) <> 0 Or Val(txtHPMuncipal.Text) <> 0 Or Val(txtHPAnnu.Text) <> 0 Or Val(txtHP30.Text) <> 0 Or Val(txtHpInterest.Text) <> 0 Then
            ' The trimmed combo text "No" yields S. Every other value, including an empty combo,
            ' yields L.
            If cboHPType.Text.Trim = "No" Then
                XWriter.WriteElementString(Eleprefix & "TypeOfHP", "S")
            Else
                XWriter.WriteElementString(Eleprefix & "TypeOfHP", "L")
            End If

            XWriter.WriteElementString(Eleprefix & "GrossRentReceived", CStr(Val(txtHPRent.Text)))
            XWriter.WriteElementString(Eleprefix & "TaxPaidlocalAuth", CStr(Val(txtHPMuncipal.Text)))
            XWriter.WriteElementString(Eleprefix & "AnnualValue", CStr(Val(txtHPAnnu.Text)))
            XWriter.WriteElementString(Eleprefix & "StandardDeduction", CStr(Val(txtHP30.Text)))
            XWriter.WriteElementString(Eleprefix & "InterestPayable", CStr(Val(txtHpInterest.Text)))
        End If

        ' TotalIncomeOfHP is written whether or not the detail block above was included, so it
        ' appears as 0 when there is no house property.
        XWriter.WriteElementString(Eleprefix & "TotalIncomeOfHP", CStr(Val(txtHouseIncome.Text)))

        XWriter.WriteElementString(Eleprefix & "IncomeOthSrc", CStr(Val(txtOtherIncome.Text)))
        ' The gross total comes from its own box. It is not re-summed from the salary, house and
        ' other-source elements just written, so keeping them consistent is the job of the code
        ' that fills these boxes.
        XWriter.WriteElementString(Eleprefix & "GrossTotIncome", CStr(Val(txtGrossTotalIncome.Text)))

        ' The first deductions block takes its amounts from column 1 of the deduction grid, where
        ' column 0 holds the section code. The loops below write the sections in a fixed order
        ' that does not depend on which rows the user filled or in what order.
        XWriter.WriteStartElement(Eleprefix & "UsrDeductUndChapVIA")

        ' Tracks whether any grid row matched the section currently being scanned. The section's
        ' zero fallback is written only when it stays False, and the flag is reset before the next
        ' section.
        Dim dedufilled As Boolean
        dedufilled = False

        ' Scans the whole grid for one section code and skips rows with a blank code cell. If two
        ' rows carry the same code, each writes its own element, so the section then appears
        ' twice.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                ' The element name is "Section" plus the cell's code, so a row coded "80C"
                ' produces Section80C. The amount is column 1 passed through Val, which turns a
                ' blank cell into 0.
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        ' Writes an explicit zero when no row carried this code. This keeps every section element
        ' present in the output whether or not the user entered it.
        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80C", CStr(0))
        dedufilled = False

        ' Repeats the same scan-then-fallback pattern for the next code. Each later section in
        ' this block follows the same shape.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCC" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80CCC", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            ' The match is against the exact code text, so the grid's code column must hold the
            ' same spelling as the fallback names, for example "80CCDEmployeeOrSE".
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployeeOrSE" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80CCDEmployeeOrSE", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCD1B" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80CCD1B", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployer" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        ' No reset follows this fallback because the 80D block below does not use the flag. The
        ' flag is reset explicitly before the 80DD scan.
        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80CCDEmployer", CStr(0))

        ' The 80D group is written only when at least one of its three amounts is above zero.
        ' Unlike the grid sections, it has no zero fallback, so the whole
        ' Section80DHealthInsPremium element is absent when all three are zero or negative.
        If Val(txt80DHealth.Text) > 0 Or Val(txt80DMedical.Text) > 0 Or Val(txt80DPreventive.Text) > 0 Then
            XWriter.WriteStartElement(Eleprefix + "Section80DHealthInsPremium")

            ' Each pair is written only when its own amount is positive. The category code comes
            ' from the matching combo's text through a helper and is written before the amount.
            ' For example, a positive medical amount with zero premium writes only the medical
            ' pair.
            If Val(txt80DHealth.Text) > 0 Then
                XWriter.WriteElementString(Eleprefix & "HealthInsurancePremium", get80DUserTypeInt(cbo80DHealth.Text))
                XWriter.WriteElementString(Eleprefix + "Sec80DHealthInsurancePremiumUsr", CStr(Val(txt80DHealth.Text)))
            End If

            If Val(txt80DMedical.Text) > 0 Then
                XWriter.WriteElementString(Eleprefix & "MedicalExpenditure", get80DMedicalExpenditureUserTypeInt(cbo80DMedical.Text))
                XWriter.WriteElementString(Eleprefix + "Sec80DMedicalExpenditureUsr", CStr(Val(txt80DMedical.Text)))
            End If

            If Val(txt80DPreventive.Text) > 0 Then
                XWriter.WriteElementString(Eleprefix & "PreventiveHealthCheckUp", get80DPreventiveHealthCheckUpUserTypeInt(cbo80DPreventive.Text))
                XWriter.WriteElementString(Eleprefix + "Sec80DPreventiveHealthCheckUpUsr", CStr(Val(txt80DPreventive.Text)))
            End If


            XWriter.WriteEndElement()
        End If

        ' Resets the flag before resuming the grid-driven sections after the 80D group.
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80DD" Then
                ' For 80DD, the trimmed column 3 text is converted by get80DDUserTypeInt and
                ' written before the amount. If no 80DD row exists, only the zero amount is
                ' written and no type element appears.
                XWriter.WriteElementString(Eleprefix & "Section80DDUsrType", get80DDUserTypeInt(Trim(sprDeduction_Sheet1.Cells(i, 3).Text)))
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80DD", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80DDB" Then
                ' 80DDB follows the 80DD pattern, converting column 3 through its own helper and
                ' writing the type ahead of the amount.
                XWriter.WriteElementString(Eleprefix & "Section80DDBUsrType", get80DDBUserTypeInt(Trim(sprDeduction_Sheet1.Cells(i, 3).Text)))
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80DDB", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80E" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80E", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80EE" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80EE", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80G" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80G", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80GG" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80GG", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80GGA" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80GGA", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80GGC" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80GGC", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80U" Then
                ' 80U also writes a type element from column 3 before its amount. 80DD, 80DDB and
                ' 80U are the only sections in this block that do so.
                XWriter.WriteElementString(Eleprefix & "Section80UUsrType", get80UUserTypeInt(Trim(sprDeduction_Sheet1.Cells(i, 3).Text)))
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80U", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80RRB" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next
        ' Same fallback pattern for 80RRB. The following scans for 80QQB, 80CCG and 80TTA repeat
        ' it unchanged.
        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80RRB", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80QQB" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80QQB", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCG" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80CCG", CStr(0))

        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80TTA" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 1).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80TTA", CStr(0))
        dedufilled = False

        ' The block total comes from txtDeduction. The second block below takes its total from a
        ' different box, txtTotalDeduction.
        XWriter.WriteElementString(Eleprefix & "TotalChapVIADeductions", CStr(Val(txtDeduction.Text)))
        ' Closes UsrDeductUndChapVIA.
        XWriter.WriteEndElement()

        ' The second deductions block repeats the section sequence but reads each amount from grid
        ' column 2 instead of column 1. It writes no type elements, and it replaces the nested 80D
        ' group with a single Section80D figure.
        XWriter.WriteStartElement(Eleprefix & "DeductUndChapVIA")

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                ' The amount comes from column 2. Otherwise, the element name, duplicate handling
                ' and zero fallback match the first block.
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80C", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCC" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80CCC", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployeeOrSE" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80CCDEmployeeOrSE", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCD1B" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80CCD1B", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployer" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80CCDEmployer", CStr(0))
        dedufilled = False
        ' Both branches write Section80D. A positive total is copied, and zero, negative or
        ' non-numeric text becomes "0", so the element is always present here.
        If Val(txtTotal80DDeduction.Text) > 0 Then
            XWriter.WriteElementString(Eleprefix & "Section80D", CStr(Val(txtTotal80DDeduction.Text)))
        Else
            XWriter.WriteElementString(Eleprefix & "Section80D", CStr(0))
        End If
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80DD" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80DD", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80DDB" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80DDB", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80E" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80E", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80EE" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80EE", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80G" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80G", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80GG" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80GG", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80GGA" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80GGA", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80GGC" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80GGC", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80U" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80U", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80RRB" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80RRB", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80QQB" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80QQB", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCG" Then
                XWriter.WriteElementString(Eleprefix & "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80CCG", CStr(0))
        dedufilled = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then Continue For
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80TTA" Then
                XWriter.WriteElementString(Eleprefix + "Section" + sprDeduction_Sheet1.Cells(i, 0).Text, CStr(Val(sprDeduction_Sheet1.Cells(i, 2).Value)))
                dedufilled = True
            End If
        Next

        If dedufilled = False Then XWriter.WriteElementString(Eleprefix & "Section80TTA", CStr(0))
        dedufilled = False

        ' The total for this block comes from txtTotalDeduction, not from the box used for the
        ' first block.
        XWriter.WriteElementString(Eleprefix & "TotalChapVIADeductions", CStr(Val(txtTotalDeduction.Text)))
        XWriter.WriteEndElement()

        ' TotalIncome is copied from its box after both deduction blocks close, as the last child
        ' of ITR1_IncomeDeductions.
        XWriter.WriteElementString(Eleprefix & "TotalIncome", CStr(Val(txtTotalIncome.Text)))

        ' Closes ITR1_IncomeDeductions.
        XWriter.WriteEndElement()

        'ITR1 TAX Computation

        XWriter.WriteStartElement(Eleprefix & "ITR1_TaxComputation")
        ' The tax computation figures are copied from boxes filled elsewhere. Nothing here checks
        ' that, for example, GrossTaxLiability equals the tax after rebate plus cess.
        XWriter.WriteElementString(Eleprefix & "TotalTaxPayable", CStr(Val(txtTaxPayableIncome.Text)))
        XWriter.WriteElementString(Eleprefix & "Rebate87A", CStr(Val(txt87A.Text)))
        XWriter.WriteElementString(Eleprefix & "TaxPayableOnRebate", CStr(Val(txtTaxPayableAfterRebate.Text)))
        XWriter.WriteElementString(Eleprefix & "EducationCess", CStr(Val(txtEducationCess.Text)))
        XWriter.WriteElementString(Eleprefix & "GrossTaxLiability", CStr(Val(txtTaxPlusSCEduCess.Text)))
        XWriter.WriteElementString(Eleprefix & "Section89", CStr(Val(txtRelief89.Text)))
        XWriter.WriteElementString(Eleprefix & "NetTaxLiability", CStr(Val(txtBalanceTaxPayable.Text)))
        XWriter.WriteElementString(Eleprefix & "TotalIntrstPay", CStr(Val(txtTotIntrstPayable.Text)))

        ' The interest breakdown nests between TotalIntrstPay and TotTaxPlusIntrstPay. Its four
        ' figures are not summed here against TotalIntrstPay.
        XWriter.WriteStartElement(Eleprefix & "IntrstPay")
        XWriter.WriteElementString(Eleprefix & "IntrstPayUs234A", CStr(Val(txtInterest234A.Text)))
        XWriter.WriteElementString(Eleprefix & "IntrstPayUs234B", CStr(Val(txtInterest234B.Text)))
        XWriter.WriteElementString(Eleprefix & "IntrstPayUs234C", CStr(Val(txtInterest234C.Text)))
        XWriter.WriteElementString(Eleprefix & "LateFilingFee234F", CStr(Val(txtInterest234F.Text)))

        XWriter.WriteEndElement()

        XWriter.WriteElementString(Eleprefix & "TotTaxPlusIntrstPay", CStr(Val(txtTotTxplsIntrst.Text)))

        ' Closes ITR1_TaxComputation.
        XWriter.WriteEndElement()

        ' TaxPaid holds the TaxesPaid group and, after it, BalTaxPayable.
        XWriter.WriteStartElement(Eleprefix & "TaxPaid")

        XWriter.WriteStartElement(Eleprefix & "TaxesPaid")
        XWriter.WriteElementString(Eleprefix & "AdvanceTax", CStr(Val(txtAdvTaxPaid.Text)))
        XWriter.WriteElementString(Eleprefix & "TDS", CStr(Val(txtTDSPaid.Text)))
        XWriter.WriteElementString(Eleprefix & "TCS", CStr(Val(txtTCSPaid.Text)))
        XWriter.WriteElementString(Eleprefix & "SelfAssessmentTax", CStr(Val(txtSATaxPaid.Text)))
        XWriter.WriteElementString(Eleprefix & "TotalTaxesPaid", CStr(Val(txtTotalTaxPaid.Text)))
        ' The two exempt-income figures and the optional OthersInc group are written inside
        ' TaxesPaid, after TotalTaxesPaid.
        XWriter.WriteElementString(Eleprefix & "ExcIncSec1038", CStr(Val(txtExempt38.Text)))
        XWriter.WriteElementString(Eleprefix & "ExcIncSec1034", CStr(Val(txtExempt34.Text)))
        ' The OthersInc group appears only when the exempt-income grid has rows.
        If sprExemptIncome_Sheet1.NonEmptyRowCount > 0 Then

            XWriter.WriteStartElement(Eleprefix & "OthersInc")

            For i = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1

                XWriter.WriteStartElement(Eleprefix & "OthersIncDtls")
                ' A column 0 value starting with "Sec" is copied as the nature code. Any other
                ' value, such as "Other", writes OTH plus the free-text description from column 1.
                ' The test is case-sensitive, so "sec" in lower case takes the OTH path.
                If sprExemptIncome_Sheet1.Cells(i, 0).Text.StartsWith("Sec") = True Then
                    XWriter.WriteElementString(Eleprefix & "NatureDesc", sprExemptIncome_Sheet1.Cells(i, 0).Value)
                Else
                    XWriter.WriteElementString(Eleprefix & "NatureDesc", "OTH")
                    XWriter.WriteElementString(Eleprefix & "OthNatOfInc", sprExemptIncome_Sheet1.Cells(i, 1).Text)
                End If
                ' The amount comes from column 2 through Val, so a blank cell gives 0.
                XWriter.WriteElementString(Eleprefix & "OthAmount", CStr(Val(sprExemptIncome_Sheet1.Cells(i, 2).Value)))
                XWriter.WriteEndElement()

            Next

            ' The group total comes from txtExemptOth and is not recomputed from the rows just
            ' written.
            XWriter.WriteElementString(Eleprefix & "OthersIncTotal", CStr(Val(txtExemptOth.Text)))
            XWriter.WriteEndElement()
        End If
        ' Closes TaxesPaid. BalTaxPayable is then written as its sibling under TaxPaid.
        XWriter.WriteEndElement()


        XWriter.WriteElementString(Eleprefix & "BalTaxPayable", CStr(Val(txtTaxPayable.Text)))
        ' Closes TaxPaid.
        XWriter.WriteEndElement()

        ' RefundDue is always written, as 0 when the box is blank.
        XWriter.WriteStartElement(Eleprefix & "Refund")
        XWriter.WriteElementString(Eleprefix & "RefundDue", CStr(Val(txtRefund.Text)))

        XWriter.WriteStartElement(Eleprefix & "BankAccountDtls")
        XWriter.WriteStartElement(Eleprefix & "PriBankDetails")
        ' The primary bank IFSC is upper-cased and the account number trimmed. The bank name is
        ' copied as typed.
        XWriter.WriteElementString(Eleprefix & "IFSCCode", UCase(txtIFSCCODE.Text))
        XWriter.WriteElementString(Eleprefix & "BankName", txtBankName.Text)
        XWriter.WriteElementString(Eleprefix & "BankAccountNo", Trim(txtbankAccountNumber.Text))
        XWriter.WriteEndElement()

        ' Each row of the additional-bank grid becomes one AddtnlBankDetails element, in grid
        ' order. Unlike the deduction loops, rows are not skipped when their first cell is blank.
        For j As Int16 = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            XWriter.WriteStartElement(Eleprefix & "AddtnlBankDetails")
            XWriter.WriteElementString(Eleprefix & "IFSCCode", UCase(sprSchBA_Sheet1.Cells(j, 0).Text))
            XWriter.WriteElementString(Eleprefix & "BankName", sprSchBA_Sheet1.Cells(j, 1).Text)
            XWriter.WriteElementString(Eleprefix & "BankAccountNo", sprSchBA_Sheet1.Cells(j, 2).Text)
            XWriter.WriteEndElement()
        Next

        ' Closes BankAccountDtls, then Refund on the next call.
        XWriter.WriteEndElement()

        XWriter.WriteEndElement()

        '80G donations

        If (Val(txtTotalDonat80G.Text) > 0) Or (Val(txtTotEligibleDonat80G.Text) > 0) Then

            ' Schedule80G is written only when the total or eligible 80G amount is positive.
            ' Inside it, each of the four donation grids adds its own category only when it has
            ' rows, so the schedule can contain only its two totals.
            XWriter.WriteStartElement(Eleprefix & "Schedule80G")

            ' Each donation grid has the same column layout: 0 name, 1 address, 2 city, 3 state, 4
            ' PIN, 5 PAN, 6 donation, 7 eligible amount.
            If spr80GA_Sheet1.NonEmptyRowCount > 0 Then

                XWriter.WriteStartElement(Eleprefix & "Don100Percent")

                For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1

                    XWriter.WriteStartElement(Eleprefix & "DoneeWithPan")
                    XWriter.WriteElementString(Eleprefix & "DoneeWithPanName", spr80GA_Sheet1.Cells(i, 0).Text)
                    ' The PAN from column 5 is written before the address columns 1 to 4, so the
                    ' element order differs from the grid column order.
                    XWriter.WriteElementString(Eleprefix & "DoneePAN", spr80GA_Sheet1.Cells(i, 5).Text)

                    XWriter.WriteStartElement(Eleprefix & "AddressDetail")
                    XWriter.WriteElementString(Eleprefix & "AddrDetail", spr80GA_Sheet1.Cells(i, 1).Text)
                    XWriter.WriteElementString(Eleprefix & "CityOrTownOrDistrict", spr80GA_Sheet1.Cells(i, 2).Text)
                    XWriter.WriteElementString(Eleprefix & "StateCode", EncodeState(spr80GA_Sheet1.Cells(i, 3).Text))
                    ' PinCode is the raw cell value converted with CStr, not passed through Val.
                    ' It is therefore written as stored, and leading zeros in a text cell are
                    ' kept.
                    XWriter.WriteElementString(Eleprefix & "PinCode", CStr(spr80GA_Sheet1.Cells(i, 4).Value))

                    XWriter.WriteEndElement()

                    ' Both amounts pass through Val, so blank cells give 0.
                    XWriter.WriteElementString(Eleprefix & "DonationAmt", CStr(Val(spr80GA_Sheet1.Cells(i, 6).Value)))
                    XWriter.WriteElementString(Eleprefix & "EligibleDonationAmt", CStr(Val(spr80GA_Sheet1.Cells(i, 7).Value)))

                    XWriter.WriteEndElement()
                Next

                ' The category totals come from text boxes and are not summed from the rows above.
                XWriter.WriteElementString(Eleprefix & "TotDon100Percent", CStr(Val(txtAmtDonationA.Text)))
                XWriter.WriteElementString(Eleprefix & "TotEligibleDon100Percent", CStr(Val(txtELgAmtDonationA.Text)))
                XWriter.WriteEndElement()
            End If


            ' The second grid fills Don50PercentNoApprReqd using the same row layout and total
            ' pattern as the first.
            If spr80GB_Sheet1.NonEmptyRowCount > 0 Then

                XWriter.WriteStartElement(Eleprefix & "Don50PercentNoApprReqd")

                For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1

                    XWriter.WriteStartElement(Eleprefix & "DoneeWithPan")
                    XWriter.WriteElementString(Eleprefix & "DoneeWithPanName", spr80GB_Sheet1.Cells(i, 0).Text)
                    XWriter.WriteElementString(Eleprefix & "DoneePAN", spr80GB_Sheet1.Cells(i, 5).Text)

                    XWriter.WriteStartElement(Eleprefix & "AddressDetail")
                    XWriter.WriteElementString(Eleprefix & "AddrDetail", spr80GB_Sheet1.Cells(i, 1).Text)
                    XWriter.WriteElementString(Eleprefix & "CityOrTownOrDistrict", spr80GB_Sheet1.Cells(i, 2).Text)
                    XWriter.WriteElementString(Eleprefix & "StateCode", EncodeState(spr80GB_Sheet1.Cells(i, 3).Text))
                    XWriter.WriteElementString(Eleprefix & "PinCode", CStr(spr80GB_Sheet1.Cells(i, 4).Value))

                    XWriter.WriteEndElement()

                    XWriter.WriteElementString(Eleprefix & "DonationAmt", CStr(Val(spr80GB_Sheet1.Cells(i, 6).Value)))
                    XWriter.WriteElementString(Eleprefix & "EligibleDonationAmt", CStr(Val(spr80GB_Sheet1.Cells(i, 7).Value)))

                    XWriter.WriteEndElement()
                Next

                XWriter.WriteElementString(Eleprefix & "TotDon50PercentNoApprReqd", CStr(Val(txtAmtDonationB.Text)))
                XWriter.WriteElementString(Eleprefix & "TotEligibleDon50Percent", CStr(Val(txtELgAmtDonationB.Text)))
                XWriter.WriteEndElement()
            End If


            ' The third grid fills Don100PercentApprReqd with the same layout.
            If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
                XWriter.WriteStartElement(Eleprefix & "Don100PercentApprReqd")

                For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1

                    XWriter.WriteStartElement(Eleprefix & "DoneeWithPan")
                    XWriter.WriteElementString(Eleprefix & "DoneeWithPanName", spr80GC_Sheet1.Cells(i, 0).Text)
                    XWriter.WriteElementString(Eleprefix & "DoneePAN", spr80GC_Sheet1.Cells(i, 5).Text)

                    XWriter.WriteStartElement(Eleprefix & "AddressDetail")
                    XWriter.WriteElementString(Eleprefix & "AddrDetail", spr80GC_Sheet1.Cells(i, 1).Text)
                    XWriter.WriteElementString(Eleprefix & "CityOrTownOrDistrict", spr80GC_Sheet1.Cells(i, 2).Text)
                    XWriter.WriteElementString(Eleprefix & "StateCode", EncodeState(spr80GC_Sheet1.Cells(i, 3).Text))
                    XWriter.WriteElementString(Eleprefix & "PinCode", CStr(spr80GC_Sheet1.Cells(i, 4).Value))

                    XWriter.WriteEndElement()

                    XWriter.WriteElementString(Eleprefix & "DonationAmt", CStr(Val(spr80GC_Sheet1.Cells(i, 6).Value)))
                    XWriter.WriteElementString(Eleprefix & "EligibleDonationAmt", CStr(Val(spr80GC_Sheet1.Cells(i, 7).Value)))

                    XWriter.WriteEndElement()
                Next

                XWriter.WriteElementString(Eleprefix & "TotDon100PercentApprReqd", CStr(Val(txtAmtDonationC.Text)))
                XWriter.WriteElementString(Eleprefix & "TotEligibleDon100PercentApprReqd", CStr(Val(txtELgAmtDonationC.Text)))
                XWriter.WriteEndElement()
            End If

            ' The fourth grid fills Don50PercentApprReqd with the same layout.
            If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
                XWriter.WriteStartElement(Eleprefix & "Don50PercentApprReqd")

                For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1

                    XWriter.WriteStartElement(Eleprefix & "DoneeWithPan")
                    XWriter.WriteElementString(Eleprefix & "DoneeWithPanName", spr80GD_Sheet1.Cells(i, 0).Text)
                    XWriter.WriteElementString(Eleprefix & "DoneePAN", spr80GD_Sheet1.Cells(i, 5).Text)

                    XWriter.WriteStartElement(Eleprefix & "AddressDetail")
                    XWriter.WriteElementString(Eleprefix & "AddrDetail", spr80GD_Sheet1.Cells(i, 1).Text)
                    XWriter.WriteElementString(Eleprefix & "CityOrTownOrDistrict", spr80GD_Sheet1.Cells(i, 2).Text)
                    XWriter.WriteElementString(Eleprefix & "StateCode", EncodeState(spr80GD_Sheet1.Cells(i, 3).Text))
                    XWriter.WriteElementString(Eleprefix & "PinCode", CStr(spr80GD_Sheet1.Cells(i, 4).Value))

                    XWriter.WriteEndElement()

                    XWriter.WriteElementString(Eleprefix & "DonationAmt", CStr(Val(spr80GD_Sheet1.Cells(i, 6).Value)))
                    XWriter.WriteElementString(Eleprefix & "EligibleDonationAmt", CStr(Val(spr80GD_Sheet1.Cells(i, 7).Value)))

                    XWriter.WriteEndElement()
                Next

                XWriter.WriteElementString(Eleprefix & "TotDon50PercentApprReqd", CStr(Val(txtAmtDonationD.Text)))
                XWriter.WriteElementString(Eleprefix & "TotEligibleDon50PercentApprReqd", CStr(Val(txtELgAmtDonationD.Text)))
                XWriter.WriteEndElement()
            End If

            ' The overall 80G totals come from the same two boxes that decided whether the
            ' schedule was written at all.
            XWriter.WriteElementString(Eleprefix & "TotalDonationsUs80G", CStr(Val(txtTotalDonat80G.Text)))
            XWriter.WriteElementString(Eleprefix & "TotalEligibleDonationsUs80G", CStr(Val(txtTotEligibleDonat80G.Text)))
            XWriter.WriteEndElement()
        End If

        ' Each salary-TDS row writes column 0 as TAN, column 1 as employer name, column 2 as
        ' salary charged and column 3 as tax deducted. The schedule total comes from
        ' txtTotTaxDeductedFrmSal.
        If sprTDS16AB_Sheet1.NonEmptyRowCount > 0 Then
            XWriter.WriteStartElement(Eleprefix & "TDSonSalaries")

            For i = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                XWriter.WriteStartElement(Eleprefix & "TDSonSalary")
                XWriter.WriteStartElement(Eleprefix & "EmployerOrDeductorOrCollectDetl")
                XWriter.WriteElementString(Eleprefix & "TAN", sprTDS16AB_Sheet1.Cells(i, 0).Text)
                XWriter.WriteElementString(Eleprefix & "EmployerOrDeductorOrCollecterName", sprTDS16AB_Sheet1.Cells(i, 1).Text)
                XWriter.WriteEndElement()
                XWriter.WriteElementString(Eleprefix & "IncChrgSal", CStr(Val(sprTDS16AB_Sheet1.Cells(i, 2).Value)))
                XWriter.WriteElementString(Eleprefix & "TotalTDSSal", CStr(Val(sprTDS16AB_Sheet1.Cells(i, 3).Value)))
                XWriter.WriteEndElement()
            Next
            XWriter.WriteElementString(Eleprefix & "TotalTDSonSalaries", CStr(Val(txtTotTaxDeductedFrmSal.Text)))
            XWriter.WriteEndElement()
        End If

        ' Other TDS rows add columns 2 to 5. DeductedYr is the raw column 3 value through CStr,
        ' not Val, so any non-numeric text in that cell is written as it stands.
        If sprTDS16A_Sheet1.NonEmptyRowCount > 0 Then

            XWriter.WriteStartElement(Eleprefix & "TDSonOthThanSals")

            For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
                XWriter.WriteStartElement(Eleprefix & "TDSonOthThanSal")
                XWriter.WriteStartElement(Eleprefix & "EmployerOrDeductorOrCollectDetl")
                XWriter.WriteElementString(Eleprefix & "TAN", sprTDS16A_Sheet1.Cells(i, 0).Text)
                XWriter.WriteElementString(Eleprefix & "EmployerOrDeductorOrCollecterName", sprTDS16A_Sheet1.Cells(i, 1).Text)
                XWriter.WriteEndElement()
                XWriter.WriteElementString(Eleprefix & "AmtForTaxDeduct", CStr(Val(sprTDS16A_Sheet1.Cells(i, 2).Value)))
                XWriter.WriteElementString(Eleprefix & "DeductedYr", CStr(sprTDS16A_Sheet1.Cells(i, 3).Value))
                XWriter.WriteElementString(Eleprefix & "TotTDSOnAmtPaid", CStr(Val(sprTDS16A_Sheet1.Cells(i, 4).Value)))
                XWriter.WriteElementString(Eleprefix & "ClaimOutOfTotTDSOnAmtPaid", CStr(Val(sprTDS16A_Sheet1.Cells(i, 5).Value)))
                XWriter.WriteEndElement()
            Next
            XWriter.WriteElementString(Eleprefix & "TotalTDSonOthThanSals", CStr(Val(txtTotAmtClaimed.Text)))
            XWriter.WriteEndElement()
        End If

        ' The 26QC rows identify the tenant by PAN and name instead of a TAN. Unlike the previous
        ' schedule, DeductedYr goes through Val here.
        If sprTDS26QC_Sheet1.NonEmptyRowCount > 0 Then
            XWriter.WriteStartElement(Eleprefix & "TDSDtls26QC")

            For i = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                XWriter.WriteStartElement(Eleprefix & "TDSDetails26QC")
                XWriter.WriteElementString(Eleprefix + "PANofTenant", sprTDS26QC_Sheet1.Cells(i, 0).Text)
                XWriter.WriteElementString(Eleprefix + "NameOfTenant", sprTDS26QC_Sheet1.Cells(i, 1).Text)
                XWriter.WriteElementString(Eleprefix + "AmtForTaxDeduct", CStr(Val(sprTDS26QC_Sheet1.Cells(i, 2).Value)))
                XWriter.WriteElementString(Eleprefix + "DeductedYr", CStr(Val(sprTDS26QC_Sheet1.Cells(i, 3).Value)))
                XWriter.WriteElementString(Eleprefix + "TaxDeducted", CStr(Val(sprTDS26QC_Sheet1.Cells(i, 4).Value)))
                XWriter.WriteElementString(Eleprefix & "ClaimOutOfTotTDSOnAmtPaid", CStr(Val(sprTDS26QC_Sheet1.Cells(i, 5).Value)))

                XWriter.WriteEndElement()
            Next

            XWriter.WriteElementString(Eleprefix + "TotalTDSDetails26QC", CStr(Val(txtTDS26QC.Text)))
            XWriter.WriteEndElement()
        End If

        ' TCS rows follow the deductor layout, with collected amount, year, total and claimed
        ' amount in columns 2 to 5. The year goes through Val.
        If sprTCS_Sheet1.NonEmptyRowCount > 0 Then
            XWriter.WriteStartElement(Eleprefix & "ScheduleTCS")

            For i = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                XWriter.WriteStartElement(Eleprefix & "TCS")
                XWriter.WriteStartElement(Eleprefix & "EmployerOrDeductorOrCollectDetl")
                XWriter.WriteElementString(Eleprefix & "TAN", sprTCS_Sheet1.Cells(i, 0).Text)
                XWriter.WriteElementString(Eleprefix & "EmployerOrDeductorOrCollecterName", sprTCS_Sheet1.Cells(i, 1).Text)
                XWriter.WriteEndElement()
                XWriter.WriteElementString(Eleprefix & "AmtTaxCollected", CStr(Val(sprTCS_Sheet1.Cells(i, 2).Value)))
                XWriter.WriteElementString(Eleprefix & "CollectedYr", CStr(Val(sprTCS_Sheet1.Cells(i, 3).Value)))
                XWriter.WriteElementString(Eleprefix & "TotalTCS", CStr(Val(sprTCS_Sheet1.Cells(i, 4).Value)))
                XWriter.WriteElementString(Eleprefix & "AmtTCSClaimedThisYear", CStr(Val(sprTCS_Sheet1.Cells(i, 5).Value)))
                XWriter.WriteEndElement()
            Next
            XWriter.WriteElementString(Eleprefix & "TotalSchTCS", CStr(Val(txtTotalTCS.Text)))
            XWriter.WriteEndElement()
        End If

        ' Each non-empty tax-payment row becomes one TaxPayment element, and the schedule total
        ' comes from txtTotAdvTxAmt.
        If sprTxPayment_Sheet1.NonEmptyRowCount > 0 Then
            XWriter.WriteStartElement(Eleprefix & "TaxPayments")

            For i = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
                XWriter.WriteStartElement(Eleprefix & "TaxPayment")
                ' PaymentType from column 0 is written only while saving. The file produced when
                ' blnSaveReturn is False omits it.
                If blnSaveReturn = True Then XWriter.WriteElementString(Eleprefix & "PaymentType", sprTxPayment_Sheet1.Cells(i, 0).Text)
                XWriter.WriteElementString(Eleprefix & "BSRCode", sprTxPayment_Sheet1.Cells(i, 1).Text)
                ' DateDep is left out when column 2 does not parse as a date, while the BSR code,
                ' challan number and amount are always written.
                If IsDate(sprTxPayment_Sheet1.Cells(i, 2).Text) Then XWriter.WriteElementString(Eleprefix & "DateDep", Format(CDate(sprTxPayment_Sheet1.Cells(i, 2).Text), "yyyy-MM-dd"))
                XWriter.WriteElementString(Eleprefix & "SrlNoOfChaln", sprTxPayment_Sheet1.Cells(i, 3).Text)
                XWriter.WriteElementString(Eleprefix & "Amt", CStr(Val(sprTxPayment_Sheet1.Cells(i, 4).Value)))
                XWriter.WriteEndElement()
            Next

            XWriter.WriteElementString(Eleprefix + "TotalTaxPayments", CStr(Val(txtTotAdvTxAmt.Text)))
            XWriter.WriteEndElement()
        End If

        ' This element uses the literal "ns2:" prefix instead of Eleprefix, and it sits directly
        ' inside ITR1 after the schedules.
        XWriter.WriteElementString("ns2:TaxExmpIntInc", CStr(Val(txtExmtAgri.Text)))

        XWriter.WriteStartElement(Eleprefix & "Verification")

        XWriter.WriteStartElement(Eleprefix & "Declaration")
        ' The name, father's name and PAN in the declaration are copied as typed. They are not
        ' compared with the personal-info fields written earlier.
        XWriter.WriteElementString(Eleprefix & "AssesseeVerName", txtFullName.Text)
        XWriter.WriteElementString(Eleprefix & "FatherName", txtFatherName.Text)
        XWriter.WriteElementString(Eleprefix & "AssesseeVerPAN", txtVerificationPAN.Text)
        XWriter.WriteEndElement()
        ' Capacity keeps the text before the first hyphen, so a combo entry like "S-description"
        ' gives "S". Text with no hyphen produces an empty Capacity element.
        If cboCapacity.Text.Contains("-") = True Then XWriter.WriteElementString(Eleprefix + "Capacity", cboCapacity.Text.Split("-")(0)) Else XWriter.WriteElementString(Eleprefix + "Capacity", "")
        XWriter.WriteElementString(Eleprefix & "Place", txtFormPlace.Text)
        ' Date is written only when the masked text parses. Otherwise it is left out of
        ' Verification entirely.
        If IsDate(mskFormDate.Text) Then XWriter.WriteElementString(Eleprefix & "Date", Format(CDate(mskFormDate.Text), "yyyy-MM-dd"))
        ' Closes Verification, so the preparer block below is a sibling of Verification, not a
        ' child.
        XWriter.WriteEndElement()

        ' Comparing a string with Nothing in VB treats Nothing as an empty string, so an empty ID
        ' box skips the preparer block.
        If Not txtTRPIDNo.Text = Nothing Then
            XWriter.WriteStartElement(Eleprefix & "TaxReturnPreparer")

            XWriter.WriteElementString(Eleprefix & "IdentificationNoOfTRP", txtTRPIDNo.Text)
            XWriter.WriteElementString(Eleprefix & "NameOfTRP", txtNameOfTRP.Text)
            ' The reimbursement amount goes through Val, so a blank box gives 0.
            XWriter.WriteElementString(Eleprefix & "ReImbFrmGov", CStr(Val(txtTRPAmount.Text)))
            XWriter.WriteEndElement()
        End If
        ' Closes ITR1, and the next call closes the root element.
        XWriter.WriteEndElement()

        XWriter.WriteEndElement()

        XWriter.WriteEndDocument()
        ' Closing flushes the writer and releases the file, so the file is complete on disk before
        ' ConvertXmlToString receives the same path.
        XWriter.Close()
        ' Runs only when blnSaveReturn is False, the same case in which the path was stored in
        ' filePath at the start.
        If blnSaveReturn = False Then ConvertXmlToString(streRF, 1)
    End Sub

End Class
