' Builds the ITR-1 return XML file by reading the form's text boxes, combo boxes and spreadsheet
' grids and streaming their values, in a fixed element order, through one XmlTextWriter.
' GenerateXML opens the writer on the given path and writes the root with its namespace
' declarations. It then writes creation info, personal info, filing status, the 139(8A) part,
' income and deductions, tax computation, payments, the schedules, Part B-ATI and verification,
' closing each element in the reverse order it opened them. It shares state with the rest of the
' class through blnSaveReturn, filePath and strAY, and numbers come from the controls through Val
' rather than being recomputed here.
Imports System.Xml
Imports System.Text

Partial Public Class frmITR1U_20
    Inherits Form

#Region "XML Generation"
    ''' <summary>
    ''' Writes the whole return to the file at streRF in one forward pass, so the order of the
    ''' statements below is the order of the elements in the file. It returns True only on the save
    ''' path. When blnSaveReturn is False, the result is never assigned and stays at the Boolean
    ''' default of False after ConvertXmlToString runs. There is no error handling here, so an
    ''' exception from the writer, from CDate or from ConvertXmlToString goes straight to the
    ''' caller.
    ''' </summary>
    Private Function GenerateXML(ByVal streRF As String) As Boolean
        ' i is the single loop counter for every grid loop in the method; each loop resets it in
        ' its For header, so no value carries over between sections. The bank-account loop uses
        ' its own Short counter k instead.
        Dim i As Integer
        ' Every element below the root is named strH & "Name", so all child elements share this
        ' one prefix, which the root declares as a namespace. Changing this string renames every
        ' inner element at once, and the new prefix would then also need an xmlns declaration on
        ' the root.
        Dim strH As String = "ITRForm:" 'ITRForm; ITRETURN
        ' Assigned in both branches of the following If, so it is never used unset.
        Dim XMLwriter As XmlTextWriter
        ' The only differences between the two modes are here and at the very end. Non-save mode
        ' records the output path in the class field filePath and later hands the file to
        ' ConvertXmlToString. Save mode leaves filePath as it was, returns True and also writes
        ' PaymentType in the tax-payment rows.
        If blnSaveReturn = False Then
            filePath = streRF
            ' UTF8Encoding(False) suppresses the byte-order mark, so the file starts directly with
            ' the XML declaration. The writer creates or overwrites the file at streRF.
            XMLwriter = New XmlTextWriter(streRF, New System.Text.UTF8Encoding(False))
        Else
            ' Save path: this writer is built exactly like the one above, but filePath is not
            ' touched.
            XMLwriter = New XmlTextWriter(streRF, New System.Text.UTF8Encoding(False))
        End If

        ' Indented formatting only adds line breaks and indentation between elements. The text
        ' inside elements is written unchanged, so values keep their exact characters.
        XMLwriter.Formatting = Formatting.Indented
        ' Emits the XML declaration. It must come before the first element; the writer rejects it
        ' once content has started.
        XMLwriter.WriteStartDocument()

        ' The prefix is part of the literal element name. The four xmlns attributes that follow
        ' bind the ITRETURN, ITRForm, ITR1FORM and xsi prefixes used throughout the file. They
        ' have to be written now, while the root start tag is still open, because attributes can
        ' no longer be added once a child element has been started.
        XMLwriter.WriteStartElement("ITRETURN:ITR")
        XMLwriter.WriteAttributeString("xmlns:ITRETURN", "http://incometaxindiaefiling.gov.in/main")
        XMLwriter.WriteAttributeString("xmlns:ITRForm", "http://incometaxindiaefiling.gov.in/master")
        XMLwriter.WriteAttributeString("xmlns:ITR1FORM", "http://incometaxindiaefiling.gov.in/ITR1")
        XMLwriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        'ITR Form
        XMLwriter.WriteStartElement("ITR1FORM:ITR1")

        ' CreationInfo holds only fixed text, the program version and the current date; no user
        ' data goes into it except for the city test below.
        XMLwriter.WriteStartElement(strH & "CreationInfo")
        ' Application.ProductVersion is the version string of the running application's assembly,
        ' so rebuilding with a new version changes this element without any code change here.
        XMLwriter.WriteElementString(strH & "SWVersionNo", Application.ProductVersion.ToString)
        ' Both the SWCreatedBy and XMLCreatedBy elements get the same fixed literal string,
        ' written exactly as it appears.
        XMLwriter.WriteElementString(strH & "SWCreatedBy", "SWXXXXXXXX")
        XMLwriter.WriteElementString(strH & "XMLCreatedBy", "SWXXXXXXXX")
        ' Uses the local machine clock at the moment of writing, formatted as a four-digit year, a
        ' two-digit month and a two-digit day joined by hyphens; the time of day is dropped.
        XMLwriter.WriteElementString(strH & "XMLCreationDate", Format(Now, "yyyy-MM-dd"))
        ' Only whether txtIntermediaryCity holds any text matters here. Any non-empty text writes
        ' the fixed literal city, and the box's own text is never copied. An empty box still
        ' writes the element, but with empty content.
        If txtIntermediaryCity.Text <> "" Then
            XMLwriter.WriteElementString(strH & "IntermediaryCity", "Delhi")
        Else
            XMLwriter.WriteElementString(strH & "IntermediaryCity", "")
        End If
        ' The digest element always holds a single literal hyphen; nothing in this method computes
        ' a digest.
        XMLwriter.WriteElementString(strH & "Digest", "-")
        XMLwriter.WriteEndElement() 'Creation Element

        ' Form_ITR1 carries fixed identification text. Only AssessmentYear depends on the class
        ' field strAY.
        XMLwriter.WriteStartElement(strH & "Form_ITR1")
        XMLwriter.WriteElementString(strH & "FormName", "ITR-1")
        XMLwriter.WriteElementString(strH & "Description", "For Indls having Income from Salary, Pension, family pension and Interest")
        ' Mid(strAY, 1, 4) keeps at most the first four characters of strAY. A shorter value is
        ' written whole, and an empty strAY writes an empty element.
        XMLwriter.WriteElementString(strH & "AssessmentYear", Mid(strAY, 1, 4))
        XMLwriter.WriteElementString(strH & "SchemaVer", "Ver1.0")
        XMLwriter.WriteElementString(strH & "FormVer", "Ver1.0")
        XMLwriter.WriteEndElement()
        '****************************************************Personal Info

        XMLwriter.WriteStartElement(strH & "PersonalInfo")
        ' The name parts are optional except the surname, which is always written, even when it is
        ' empty.
        XMLwriter.WriteStartElement(strH & "AssesseeName")
        ' The emptiness test uses the untrimmed text, but the value written is trimmed. A box
        ' holding only spaces therefore passes the test and produces an empty FirstName element;
        ' the same applies to MiddleName on the next line.
        If txtFirstName.Text <> "" Then XMLwriter.WriteElementString(strH & "FirstName", Trim(txtFirstName.Text))
        If txtMiddleName.Text <> "" Then XMLwriter.WriteElementString(strH & "MiddleName", Trim(txtMiddleName.Text))
        ' Trim removes leading and trailing spaces only; inner spacing and letter case are written
        ' as typed.
        XMLwriter.WriteElementString(strH & "SurNameOrOrgName", Trim(txtLastName.Text))
        XMLwriter.WriteEndElement()

        ' The PAN is written exactly as typed, with no trimming and no change of case.
        XMLwriter.WriteElementString(strH & "PAN", txtPAN.Text)
        ' Inside Address, ResidenceNo, LocalityOrArea, CityOrTownOrDistrict, StateCode, PinCode,
        ' MobileNo and EmailAddress are always written, even when empty. Only ResidenceName and
        ' RoadOrStreet are skipped when their boxes are blank.
        XMLwriter.WriteStartElement(strH & "Address")
        XMLwriter.WriteElementString(strH & "ResidenceNo", txtAddress1.Text)
        If txtAddress2.Text <> "" Then XMLwriter.WriteElementString(strH & "ResidenceName", txtAddress2.Text)
        If txtAddress3.Text <> "" Then XMLwriter.WriteElementString(strH & "RoadOrStreet", txtAddress3.Text)
        XMLwriter.WriteElementString(strH & "LocalityOrArea", txtAddress4.Text)
        XMLwriter.WriteElementString(strH & "CityOrTownOrDistrict", txtCity.Text)
        ' The state is not written as shown in the combo; its text goes through EncodeState, and
        ' the string that returns is what ends up in the file.
        XMLwriter.WriteElementString(strH & "StateCode", EncodeState(cboState.Text))
        ' Both country codes, for the address and for the mobile number, are the fixed literal
        ' "91"; the form has no control that changes them.
        XMLwriter.WriteElementString(strH & "CountryCode", "91")
        XMLwriter.WriteElementString(strH & "PinCode", txtPIN.Text)
        XMLwriter.WriteElementString(strH & "CountryCodeMobile", "91")
        XMLwriter.WriteElementString(strH & "MobileNo", txtMobileNo1.Text)
        XMLwriter.WriteElementString(strH & "EmailAddress", txtEmail.Text)
        XMLwriter.WriteEndElement() 'Address

        ' DOB is written only when the masked text parses as a date. A partly filled mask fails
        ' IsDate and the element is left out rather than written empty. A valid date is
        ' reformatted to year-month-day whatever the display format.
        If IsDate(mskDOB.Text) Then
            XMLwriter.WriteElementString(strH & "DOB", Format(CDate(mskDOB.Text), "yyyy-MM-dd"))

        End If

        ' Maps the combo text to a short code. The match is exact and case-sensitive, so any other
        ' text, including an empty selection, falls into Case Else and writes "NA". For example,
        ' "Pensioners" becomes "PE", while "pensioners" becomes "NA".
        Dim employerCat As String
        Select Case cboEmployerCategory.Text
            Case "Central Government" : employerCat = "CGOV"
            Case "State Government" : employerCat = "SGOV"
            Case "Public Sector Unit" : employerCat = "PSU"
            Case "Pensioners" : employerCat = "PE"
            Case "Others" : employerCat = "OTH"
            Case Else : employerCat = "NA"
        End Select

        XMLwriter.WriteElementString(strH & "EmployerCategory", employerCat)

        ' The Aadhaar number and the enrolment id are each optional and independent; either, both
        ' or neither may appear.
        If txtAadharNo.Text <> "" Then XMLwriter.WriteElementString(strH & "AadhaarCardNo", txtAadharNo.Text)
        If txtAadharId.Text <> "" Then XMLwriter.WriteElementString(strH & "AadhaarEnrolmentId", txtAadharId.Text)
        ' Closes PersonalInfo, which was opened just before AssesseeName.
        XMLwriter.WriteEndElement()

        'Filing Status
        XMLwriter.WriteStartElement(strH & "FilingStatus")
        ' Split on "-" keeps the text before the first hyphen. For example, combo text "12-Some
        ' label" writes "12". Text with no hyphen is written whole, and an empty combo gives a
        ' one-element array holding "", so index 0 never fails.
        Dim arrRC() As String = Split(cboReturnCode.Text, "-")
        XMLwriter.WriteElementString(strH & "ReturnFileSec", arrRC(0)) '91-100, 92-119, 95-222, 96-139(9)
        ' IIf returns "Y" only for the exact text "Yes"; "No", an empty combo or any other text
        ' all give "N".
        XMLwriter.WriteElementString(strH & "SeventhProvisio139", IIf(cboSevenProvo.Text = "Yes", "Y", "N"))
        ' The three proviso flag elements exist only when SeventhProvisio139 is "Y". Each amount
        ' element appears only when its own flag is "Y", so a "No" writes just the flag with "N".
        If cboSevenProvo.Text = "Yes" Then
            If cboDiposited1Crore.Text = "Yes" Then
                XMLwriter.WriteElementString(strH & "DepAmtAggAmtExcd1CrPrYrFlg", "Y") 'Deposits 1cr during previous.
                ' Val reads the leading number and stops at the first character it cannot use.
                ' "250000.50" becomes 250000.5 and is written as "250000.5", an empty box gives 0,
                ' and a grouped entry such as "2,50,000" stops at the comma and gives 2. Amount
                ' boxes therefore need plain digits.
                XMLwriter.WriteElementString(strH & "AmtSeventhProvisio139i", Val(txtDiposited1Crore.Text)) 'Amount
            Else
                XMLwriter.WriteElementString(strH & "DepAmtAggAmtExcd1CrPrYrFlg", "N")
            End If
            If cboTravelExpenses.Text = "Yes" Then
                XMLwriter.WriteElementString(strH & "IncrExpAggAmt2LkTrvFrgnCntryFlg", "Y") 'Expenditure of 2 lac towards Foreign Travel
                XMLwriter.WriteElementString(strH & "AmtSeventhProvisio139ii", Val(txtTravelExpenses.Text)) 'Amount
            Else
                XMLwriter.WriteElementString(strH & "IncrExpAggAmt2LkTrvFrgnCntryFlg", "N")
            End If
            If cboElectric.Text = "Yes" Then
                XMLwriter.WriteElementString(strH & "IncrExpAggAmt1LkElctrctyPrYrFlg", "Y") 'Expenditure of 1 Lac, Electricity
                XMLwriter.WriteElementString(strH & "AmtSeventhProvisio139iii", Val(txtElectric.Text)) 'Amount
            Else
                XMLwriter.WriteElementString(strH & "IncrExpAggAmt1LkElctrctyPrYrFlg", "N")
            End If
        End If
        ' The receipt and notice numbers are optional and written as typed when present.
        If txtAcknowNo.Text <> "" Then XMLwriter.WriteElementString(strH & "ReceiptNo", txtAcknowNo.Text)
        If txtNoticeNumber.Text <> "" Then XMLwriter.WriteElementString(strH & "NoticeNo", txtNoticeNumber.Text)
        ' Each date is written only if its text parses as a date, and then always in
        ' year-month-day form. An unparseable or blank entry leaves the element out.
        If IsDate(txtRetDate.Text) Then XMLwriter.WriteElementString(strH & "OrigRetFiledDate", Format(CDate(txtRetDate.Text), "yyyy-MM-dd"))
        If IsDate(mskNoticeDate.Text) Then XMLwriter.WriteElementString(strH & "NoticeDateUnderSec", Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
        ' Closes FilingStatus.
        XMLwriter.WriteEndElement()

        ' The PartA_139_8A section is written on every call, whatever the return type, with its
        ' PAN and name taken from the separate ITRU controls rather than from PersonalInfo.
        XMLwriter.WriteStartElement(strH & "PartA_139_8A")
        ' The masked box's Text is written as it stands, so any literal characters the mask
        ' includes end up in the value.
        XMLwriter.WriteElementString(strH & "PAN", mskITRUPAN.Text)
        XMLwriter.WriteElementString(strH & "Name", txtITRUAssesseeName.Text)
        If txtITRUAdhaarNo.Text <> "" Then XMLwriter.WriteElementString(strH & "AadhaarCardNo", txtITRUAdhaarNo.Text)
        If txtITRUAdhaarId.Text <> "" Then XMLwriter.WriteElementString(strH & "AadhaarEnrolmentId", txtITRUAdhaarId.Text)
        ' The assessment year in this section is a fixed literal; strAY is not used here.
        XMLwriter.WriteElementString(strH & "AssessmentYear", "2020")
        ' Only the exact text "Yes" gives "Y"; everything else, including an empty combo, gives
        ' "N".
        If cboITRUAssyr.Text = "Yes" Then
            XMLwriter.WriteElementString(strH & "PreviouslyFiledForThisAY", "Y")
        Else
            XMLwriter.WriteElementString(strH & "PreviouslyFiledForThisAY", "N")
        End If
        ' When the combo has text, the code before the first hyphen is written, and the
        ' Applicable_139_8A details follow directly after it. When the combo is empty, both the
        ' code and the details block are left out.
        If Not cboITRUField139.Text = "" Then
            XMLwriter.WriteElementString(strH & "PreviouslyFiledForThisAY_139_8A", cboITRUField139.Text.Split("-")(0))
            XMLwriter.WriteStartElement(strH & "Applicable_139_8A")
            XMLwriter.WriteElementString(strH & "ITRForm", cboITRUITRType.Text)
            XMLwriter.WriteElementString(strH & "AcknowledgementNo", txtITRUAck.Text)
            ' The original filing date inside the details block is optional and written only when
            ' the masked text is a valid date.
            If IsDate(mskITRUDate.Text) Then XMLwriter.WriteElementString(strH & "OrigRetFiledDate", Format(CDate(mskITRUDate.Text), "yyyy-MM-dd"))
            XMLwriter.WriteEndElement()
        End If
        ' The same exact-"Yes" test as above: anything else writes "N".
        If cboITRUfill139.Text = "Yes" Then
            XMLwriter.WriteElementString(strH & "LaidOutIn_139_8A", "Y")
        Else
            XMLwriter.WriteElementString(strH & "LaidOutIn_139_8A", "N")
        End If
        ' The combo text is written whole here, without the hyphen split used for the neighbouring
        ' codes.
        XMLwriter.WriteElementString(strH & "ITRFormUpdatingInc", cboITRUpdatingInc.Text)
        ' Rows 0 to NonEmptyRowCount - 1 are taken as the reason rows, and each becomes one
        ' ReasonsForUpdatingIncDtls element holding the raw cell Value. The wrapper UpdatingInc
        ' appears only when there is at least one row.
        If sprITRUReasons_Sheet1.NonEmptyRowCount > 0 Then
            XMLwriter.WriteStartElement(strH & "UpdatingInc")
            For i = 0 To sprITRUReasons_Sheet1.NonEmptyRowCount - 1
                XMLwriter.WriteStartElement(strH & "ReasonsForUpdatingIncDtls")
                XMLwriter.WriteElementString(strH & "ReasonsForUpdatingIncome", sprITRUReasons_Sheet1.Cells(i, 0).Value)
                XMLwriter.WriteEndElement()
            Next
            XMLwriter.WriteEndElement()
        End If
        ' Always written; the text before the first hyphen, the whole text when there is no
        ' hyphen, or empty when the combo is empty.
        XMLwriter.WriteElementString(strH & "UpdatedReturnDuringPeriod", cboITRUTaxReturn.Text.Split("-")(0))
        ' The wrapper is opened if either the combo has text or the grid has rows. Inside, only
        ' "Yes" writes "Y" together with the year rows. Any other combo value writes "N", and the
        ' grid rows are then dropped even if present.
        If cboITRUTaxcredit.Text <> "" Or sprITRUReturn_Sheet1.NonEmptyRowCount > 0 Then
            XMLwriter.WriteStartElement(strH & "RetrntoRedCarriedFL")
            If cboITRUTaxcredit.Text = "Yes" Then
                XMLwriter.WriteElementString(strH & "UnabsorbedDepreciation", "Y")
                If sprITRUReturn_Sheet1.NonEmptyRowCount > 0 Then
                    XMLwriter.WriteStartElement(strH & "UDYear")
                    For i = 0 To sprITRUReturn_Sheet1.NonEmptyRowCount - 1
                        XMLwriter.WriteStartElement(strH & "UnabsorbedDepreciationYearDtls")
                        ' Each year row writes three cells in column order 0, 1 and 2 as their
                        ' display Text, with no numeric conversion.
                        XMLwriter.WriteElementString(strH & "UnabsorbedDepreciationYear", sprITRUReturn_Sheet1.Cells(i, 0).Text)
                        XMLwriter.WriteElementString(strH & "RevisedReturnFile", sprITRUReturn_Sheet1.Cells(i, 1).Text)
                        XMLwriter.WriteElementString(strH & "UpdatedReturnFile", sprITRUReturn_Sheet1.Cells(i, 2).Text)
                        XMLwriter.WriteEndElement()
                    Next
                    XMLwriter.WriteEndElement()
                End If
            Else
                XMLwriter.WriteElementString(strH & "UnabsorbedDepreciation", "N")
            End If
            XMLwriter.WriteEndElement()
        End If
        ' Closes PartA_139_8A.
        XMLwriter.WriteEndElement()

        ' ITR1_IncomeDeductions holds every income figure, both Chapter VI-A blocks and the
        ' exempt-income list; it stays open until the exempt-income part is written.
        XMLwriter.WriteStartElement(strH & "ITR1_IncomeDeductions")
        ' GrossSalary is summed here from the three salary boxes rather than read from a total
        ' box. For example, "500000", "20000" and an empty box give 500000 + 20000 + 0 = 520000.
        ' The three parts are then written individually below.
        XMLwriter.WriteElementString(strH & "GrossSalary", Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text))
        XMLwriter.WriteElementString(strH & "Salary", Val(txtSal.Text))

        XMLwriter.WriteElementString(strH & "PerquisitesValue", Val(txtSalPer.Text))
        XMLwriter.WriteElementString(strH & "ProfitsInSalary", Val(txtSalLieu.Text))

        ' The exempt-allowance block appears only when the grid has rows. Its total comes from
        ' txtSalAllow as entered and is not summed from the rows here.
        If sprSalAllowance_Sheet1.NonEmptyRowCount > 0 Then
            XMLwriter.WriteStartElement(strH & "AllwncExemptUs10")
            For i = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
                XMLwriter.WriteStartElement(strH & "AllwncExemptUs10Dtls")
                ' A description starting with "Sec" (case-sensitive) is treated as a coded nature
                ' and its cell Value is written as is. Any other description is written as "OTH",
                ' with the free text from column 1 following in SalOthNatOfInc.
                If sprSalAllowance_Sheet1.Cells(i, 0).Text.StartsWith("Sec") Then
                    XMLwriter.WriteElementString(strH & "SalNatureDesc", sprSalAllowance_Sheet1.Cells(i, 0).Value)
                Else
                    XMLwriter.WriteElementString(strH & "SalNatureDesc", "OTH")
                    XMLwriter.WriteElementString(strH & "SalOthNatOfInc", sprSalAllowance_Sheet1.Cells(i, 1).Text)
                End If
                ' The amount always comes from column 2 through Val, so an empty cell writes 0.
                XMLwriter.WriteElementString(strH & "SalOthAmount", Val(sprSalAllowance_Sheet1.Cells(i, 2).Value))
                XMLwriter.WriteEndElement()
            Next
            XMLwriter.WriteElementString(strH & "TotalAllwncExemptUs10", Val(txtSalAllow.Text))
            XMLwriter.WriteEndElement()
        End If
        ' Net salary and income from salary are read from their own boxes and are not derived here
        ' from the parts written above.
        XMLwriter.WriteElementString(strH & "NetSalary", Val(txtSalNet.Text))
        ' The total is the sum of the three section 16 boxes, each of which is also written
        ' separately below. For example, "50000", "" and "2500" give 52500.
        XMLwriter.WriteElementString(strH & "DeductionUs16", Val(txtSal16iaDed.Text) + Val(txtSal16iiDed.Text) + Val(txtSal16iiiDed.Text))
        XMLwriter.WriteElementString(strH & "DeductionUs16ia", Val(txtSal16iaDed.Text))
        XMLwriter.WriteElementString(strH & "EntertainmentAlw16ii", Val(txtSal16iiDed.Text))
        XMLwriter.WriteElementString(strH & "ProfessionalTaxUs16iii", Val(txtSal16iiiDed.Text))
        XMLwriter.WriteElementString(strH & "IncomeFromSal", Val(txtSalIncome.Text))

        'House Property
        If Val(txtHouseIncome.Text) <> 0 Or Val(txtHPRent.Text) <> 0 Or Val(txtHPMuncipal.Text) <> 0 Or Val(txtHPAnnu.Text) <> 0 Or Val(txtHP30.Text) <> 0 Or Val(txtHpInterest.Text) <> 0 Then
            ' This block is reached only when at least one of the six house-property amounts is
            ' non-zero. TypeOfHP is the first character of the combo text, so "X-Description"
            ' writes "X", and an empty combo writes an empty element instead of failing on
            ' Substring.
            If cboHPType.Text = "" Then
                XMLwriter.WriteElementString(strH & "TypeOfHP", "")
            Else
                XMLwriter.WriteElementString(strH & "TypeOfHP", cboHPType.Text.Substring(0, 1))
            End If

            XMLwriter.WriteElementString(strH & "GrossRentReceived", Val(txtHPRent.Text))
            XMLwriter.WriteElementString(strH & "TaxPaidlocalAuth", Val(txtHPMuncipal.Text))
            XMLwriter.WriteElementString(strH & "AnnualValue", Val(txtHPAnnu.Text))
            XMLwriter.WriteElementString(strH & "StandardDeduction", Val(txtHP30.Text))
            XMLwriter.WriteElementString(strH & "InterestPayable", Val(txtHpInterest.Text))
            ' Arrears are written inside the block but are not part of its entry test, so a
            ' non-zero arrears amount on its own does not produce this detail.
            XMLwriter.WriteElementString(strH & "ArrearsUnrealizedRentRcvd", Val(txtHPUnrealiseRent.Text))
        End If
        ' Total house-property income and other-source income are written even when the detail
        ' block above is skipped, so a zero total still appears as "0".
        XMLwriter.WriteElementString(strH & "TotalIncomeOfHP", Val(txtHouseIncome.Text))
        XMLwriter.WriteElementString(strH & "IncomeOthSrc", Val(txtOtherIncome.Text))

        ' Each other-source row writes its cell Value directly unless it is exactly "OTH". In that
        ' case the literal "OTH" is followed by the free-text nature from column 1. The amount is
        ' always column 2 through Val.
        If sprOS_Sheet1.NonEmptyRowCount > 0 Then
            XMLwriter.WriteStartElement(strH & "OthersInc")
            For i = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
                XMLwriter.WriteStartElement(strH & "OthersIncDtlsOthSrc")
                If sprOS_Sheet1.Cells(i, 0).Value <> "OTH" Then
                    XMLwriter.WriteElementString(strH & "OthSrcNatureDesc", sprOS_Sheet1.Cells(i, 0).Value)
                Else
                    XMLwriter.WriteElementString(strH & "OthSrcNatureDesc", "OTH")
                    XMLwriter.WriteElementString(strH & "OthSrcOthNatOfInc", sprOS_Sheet1.Cells(i, 1).Text)
                End If
                XMLwriter.WriteElementString(strH & "OthSrcOthAmount", Val(sprOS_Sheet1.Cells(i, 2).Value))
                XMLwriter.WriteEndElement()
            Next
            XMLwriter.WriteEndElement()
        End If

        ' The gross total income is taken from its box as entered, not recomputed from the income
        ' figures above.
        XMLwriter.WriteElementString(strH & "DeductionUs57iia", Val(txtDed57iia.Text))
        XMLwriter.WriteElementString(strH & "GrossTotIncome", Val(txtGrossTotalIncome.Text))
        ' Only the exact text "Yes" gives "Y". The same combo later decides whether Schedule DI
        ' gets any content.
        XMLwriter.WriteElementString(strH & "DepPayInvClmUndDednVIA", IIf(cboDepPayInvClmUndDednVIA.Text = "Yes", "Y", "N"))
        ' UsrDeductUndChapVIA lists every section from 80C to 80TTB, in the fixed order of the
        ' blocks below, not in grid row order. Each block scans the whole deduction grid, writes
        ' column 1 for rows whose column 0 matches its code, and writes a 0 element if nothing
        ' matched.
        XMLwriter.WriteStartElement(strH & "UsrDeductUndChapVIA")

        ' blnFound is reset before every section scan and only tells whether that one section
        ' matched; it carries no meaning from one section to the next.
        Dim blnFound As Boolean = False
        ' The scan does not stop at a match. Two grid rows with code "80C" therefore write two
        ' Section80C elements, one per row, while no "80C" row writes a single Section80C with 0.
        ' The match is exact: a code entered as "80c" or with spaces is not found and counts as 0.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        ' The fallback keeps the element present with value 0, so every section appears whether or
        ' not the user entered it.
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80C", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCC" Then
                    ' Same pattern for 80CCC: the element name is built from the matched cell
                    ' text, which equals the literal being tested, so the name always matches the
                    ' fallback name.
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCC", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployeeOrSE" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCDEmployeeOrSE", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCD1B" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCD1B", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployer" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCDEmployer", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80D" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80D", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80DD" Then
                    ' 80DD rows also write a user-type element before the amount. It is built from
                    ' the trimmed text in column 3, run through get80DDUserTypeInt. When no 80DD
                    ' row exists, only the amount fallback of 0 is written, with no user-type
                    ' element.
                    XMLwriter.WriteElementString(strH & "Section80DDUsrType", get80DDUserTypeInt(Trim(sprDeduction_Sheet1.Cells(i, 3).Text)))
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80DD", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80DDB" Then
                    ' Same user-type handling for 80DDB, using column 3 and get80DDBUserTypeInt.
                    ' It is written only for matched rows, and always just before that row's
                    ' amount.
                    XMLwriter.WriteElementString(strH & "Section80DDBUsrType", get80DDBUserTypeInt(Trim(sprDeduction_Sheet1.Cells(i, 3).Text)))
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80DDB", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80E" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80E", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80EE" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80EE", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80EEA" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80EEA", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80EEB" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80EEB", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80G" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80G", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80GG" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80GG", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80GGA" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80GGA", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80GGC" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80GGC", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80U" Then
                    ' 80U follows the same pattern, using get80UUserTypeInt. Because this pair
                    ' sits between 80GGC and 80TTA, that is where the user-type element appears in
                    ' the output.
                    XMLwriter.WriteElementString(strH & "Section80UUsrType", get80UUserTypeInt(Trim(sprDeduction_Sheet1.Cells(i, 3).Text)))
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80U", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80TTA" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80TTA", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80TTB" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80TTB", 0)
        ' The user-entered total comes from txtDeduction as entered and is not the sum of the
        ' section values just written.
        XMLwriter.WriteElementString(strH & "TotalChapVIADeductions", Val(txtDeduction.Text))

        ' Closes UsrDeductUndChapVIA; the second copy of the sections starts below.
        XMLwriter.WriteEndElement()

        ' The second pass starts with a fresh flag; the final state of the 80TTB scan in the first
        ' pass does not carry over.
        blnFound = False

        ' DeductUndChapVIA repeats the same sections, in the same order, from the same grid, but
        ' reads column 2 instead of column 1 and writes no user-type elements. For example, a row
        ' "80C" holding 200000 in column 1 and 150000 in column 2 writes 200000 above and 150000
        ' here.
        XMLwriter.WriteStartElement(strH & "DeductUndChapVIA")

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                    ' As in the first pass, every matching row writes its own element, so
                    ' duplicate codes repeat here too.
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80C", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCC" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCC", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployeeOrSE" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCDEmployeeOrSE", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCD1B" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCD1B", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployer" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCDEmployer", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80D" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80D", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80DD" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80DD", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80DDB" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80DDB", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80E" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80E", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80EE" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80EE", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80EEA" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80EEA", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80EEB" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80EEB", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80G" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80G", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80GG" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80GG", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80GGA" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80GGA", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80GGC" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80GGC", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80U" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80U", 0)

        blnFound = False
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text <> "" Then
                If sprDeduction_Sheet1.Cells(i, 0).Text = "80TTA" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                End If
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80TTA", 0)
        blnFound = False

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' This loop skips the empty-text check used by the others, but the result is the same,
            ' because an empty cell can never equal "80TTB".
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80TTB" Then
                XMLwriter.WriteElementString(strH & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                blnFound = True
            End If
        Next
        If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80TTB", 0)
        blnFound = False

        ' The total here comes from txtTotalDeduction, a different box from the total in the user
        ' block, so the two totals can differ.
        XMLwriter.WriteElementString(strH & "TotalChapVIADeductions", Val(txtTotalDeduction.Text))
        XMLwriter.WriteEndElement()

        ' Total income is written as entered. The exempt-income list that follows stays inside
        ' ITR1_IncomeDeductions.
        XMLwriter.WriteElementString(strH & "TotalIncome", Val(txtTotalIncome.Text))
        If sprExemptIncome_Sheet1.NonEmptyRowCount > 0 Then
            XMLwriter.WriteStartElement(strH & "ExemptIncAgriOthUs10")
            For i = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                XMLwriter.WriteStartElement(strH & "ExemptIncAgriOthUs10Dtls")
                ' A description starting with "Sec", or exactly "Agriculture Income", is written
                ' as its cell Value. Any other description becomes "OTH", with the free text from
                ' column 1, and the amount is always column 2 through Val.
                If sprExemptIncome_Sheet1.Cells(i, 0).Text.StartsWith("Sec") Or sprExemptIncome_Sheet1.Cells(i, 0).Text = "Agriculture Income" Then
                    XMLwriter.WriteElementString(strH & "NatureDesc", sprExemptIncome_Sheet1.Cells(i, 0).Value)
                Else
                    XMLwriter.WriteElementString(strH & "NatureDesc", "OTH")
                    XMLwriter.WriteElementString(strH & "OthNatOfInc", sprExemptIncome_Sheet1.Cells(i, 1).Text)
                End If
                XMLwriter.WriteElementString(strH & "OthAmount", Val(sprExemptIncome_Sheet1.Cells(i, 2).Value))
                XMLwriter.WriteEndElement()
            Next
            ' The exempt-income total comes from txtExemptOth as entered, not from adding up the
            ' rows.
            XMLwriter.WriteElementString(strH & "ExemptIncAgriOthUs10Total", Val(txtExemptOth.Text))
            XMLwriter.WriteEndElement()
        End If
        ' Closes ITR1_IncomeDeductions.
        XMLwriter.WriteEndElement()

        ' Every tax-computation figure is copied from its box through Val. Nothing is recalculated
        ' here, so for example an empty rebate box writes 0 even if other figures imply a rebate.
        XMLwriter.WriteStartElement(strH & "ITR1_TaxComputation")
        XMLwriter.WriteElementString(strH & "TotalTaxPayable", Val(txtTaxPayableIncome.Text))
        XMLwriter.WriteElementString(strH & "Rebate87A", Val(txt87A.Text))
        XMLwriter.WriteElementString(strH & "TaxPayableOnRebate", Val(txtTaxPayableAfterRebate.Text))
        XMLwriter.WriteElementString(strH & "EducationCess", Val(txtEducationCess.Text))
        XMLwriter.WriteElementString(strH & "GrossTaxLiability", Val(txtTaxPlusSCEduCess.Text))
        XMLwriter.WriteElementString(strH & "Section89", Val(txtRelief89.Text))
        XMLwriter.WriteElementString(strH & "NetTaxLiability", Val(txtBalanceTaxPayable.Text))

        ' The interest total is written before its breakdown. Each of the four breakdown values
        ' comes from its own box and is not checked against the total.
        XMLwriter.WriteElementString(strH & "TotalIntrstPay", Val(txtTotIntrstPayable.Text))
        XMLwriter.WriteStartElement(strH & "IntrstPay")
        XMLwriter.WriteElementString(strH & "IntrstPayUs234A", Val(txtInterest234A.Text))
        XMLwriter.WriteElementString(strH & "IntrstPayUs234B", Val(txtInterest234B.Text))
        XMLwriter.WriteElementString(strH & "IntrstPayUs234C", Val(txtInterest234C.Text))
        XMLwriter.WriteElementString(strH & "LateFilingFee234F", Val(txtInterest234F.Text))
        XMLwriter.WriteEndElement()

        ' Closes ITR1_TaxComputation after the combined tax-plus-interest figure.
        XMLwriter.WriteElementString(strH & "TotTaxPlusIntrstPay", Val(txtTotTxplsIntrst.Text))
        XMLwriter.WriteEndElement()

        ' TaxPaid wraps a TaxesPaid group with the four payment kinds and their total, followed by
        ' the balance payable outside that group.
        XMLwriter.WriteStartElement(strH & "TaxPaid")
        XMLwriter.WriteStartElement(strH & "TaxesPaid")
        XMLwriter.WriteElementString(strH & "AdvanceTax", Val(txtAdvTaxPaid.Text))
        XMLwriter.WriteElementString(strH & "TDS", Val(txtTDSPaid.Text))
        XMLwriter.WriteElementString(strH & "TCS", Val(txtTCSPaid.Text))
        XMLwriter.WriteElementString(strH & "SelfAssessmentTax", Val(txtSATaxPaid.Text))
        XMLwriter.WriteElementString(strH & "TotalTaxesPaid", Val(txtTotalTaxPaid.Text))
        XMLwriter.WriteEndElement()
        ' The balance goes after TaxesPaid is closed but before TaxPaid is closed, so it sits
        ' directly under TaxPaid.
        XMLwriter.WriteElementString(strH & "BalTaxPayable", Val(txtTaxPayable.Text))
        XMLwriter.WriteEndElement()

        ' Refund stays open across the bank-account list and is closed only after BankAccountDtls,
        ' so the accounts nest inside Refund.
        XMLwriter.WriteStartElement(strH & "Refund")
        XMLwriter.WriteElementString(strH & "RefundDue", Val(txtRefund.Text))

        'Bank Accounts
        XMLwriter.WriteStartElement(strH & "BankAccountDtls")
        ' Every row up to NonEmptyRowCount - 1 becomes one AddtnlBankDetails element. With no
        ' rows, an empty BankAccountDtls is still written.
        For k As Short = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            XMLwriter.WriteStartElement(strH & "AddtnlBankDetails")
            ' The IFSC code is upper-cased with UCase before writing; the bank name and account
            ' number are written exactly as typed.
            XMLwriter.WriteElementString(strH & "IFSCCode", UCase(sprSchBA_Sheet1.Cells(k, 0).Text))
            XMLwriter.WriteElementString(strH & "BankName", (sprSchBA_Sheet1.Cells(k, 1).Text))
            XMLwriter.WriteElementString(strH & "BankAccountNo", (sprSchBA_Sheet1.Cells(k, 2).Text))
            ' The refund flag is written as lowercase "true" or "false"; only the exact cell text
            ' "Yes" gives "true".
            XMLwriter.WriteElementString(strH & "UseForRefund", IIf(sprSchBA_Sheet1.Cells(k, 3).Text = "Yes", "true", "false"))
            XMLwriter.WriteEndElement()
        Next
        XMLwriter.WriteEndElement()
        ' Closes Refund.
        XMLwriter.WriteEndElement()

        ' The ScheduleDI element is always written, but its two inner blocks appear only when the
        ' Chapter VI-A combo is "Yes". Otherwise an empty ScheduleDI element is written.
        XMLwriter.WriteStartElement(strH & "ScheduleDI")
        If cboDepPayInvClmUndDednVIA.Text = "Yes" Then
            ' The system-calculated block reads column 1 of the DI grid. Unlike the deduction
            ' blocks above, each scan stops at its first matching row, so a duplicate code
            ' contributes only the first row's value.
            XMLwriter.WriteStartElement(strH & "InvstDpstPymntDtlSysCalc")
            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80C" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    ' Exit For ends the scan at the first match; later rows with the same code are
                    ' ignored, so the element is written at most once per section.
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80C", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80CCC" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCC", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80CCDEmployeeOrSE" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCDEmployeeOrSE", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80CCD1B" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCD1B", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80CCDEmployer" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCDEmployer", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80D" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80D", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80DD" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80DD", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80DDB" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80DDB", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80E" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80E", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80EE" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80EE", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80EEA" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80EEA", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80EEB" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80EEB", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80G" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80G", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80GG" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80GG", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80GGA" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80GGA", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80GGC" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 1).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            ' The DI section list ends at 80GGC, so 80U, 80TTA and 80TTB have no elements in
            ' Schedule DI.
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80GGC", 0)
            ' The eligible total is written as entered after the sections, inside the
            ' system-calculated block.
            XMLwriter.WriteElementString(strH & "EligibleAmountDedTotal", Val(txtEligibleAmountDedTotal.Text))
            XMLwriter.WriteEndElement()

            ' The user block repeats the same section list from the same grid but reads column 2.
            ' For example, a DI row "80D" with 25000 in column 1 and 30000 in column 2 writes
            ' 25000 in the system block and 30000 here.
            XMLwriter.WriteStartElement(strH & "InvstDpstPymntDtlUsr")

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80C" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80C", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80CCC" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCC", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80CCDEmployeeOrSE" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCDEmployeeOrSE", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80CCD1B" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCD1B", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80CCDEmployer" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80CCDEmployer", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80D" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80D", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80DD" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80DD", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80DDB" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80DDB", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80E" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80E", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80EE" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80EE", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80EEA" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80EEA", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80EEB" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80EEB", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80G" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80G", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80GG" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80GG", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80GGA" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80GGA", 0)

            blnFound = False
            For i = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If sprSchDI_Sheet1.Cells(i, 0).Text = "80GGC" Then
                    XMLwriter.WriteElementString(strH & "Section" & sprSchDI_Sheet1.Cells(i, 0).Text, Val(sprSchDI_Sheet1.Cells(i, 2).Value))
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then XMLwriter.WriteElementString(strH & "Section80GGC", 0)
            ' The user total for Schedule DI comes from its own box, as entered.
            XMLwriter.WriteElementString(strH & "DednAttrInvstExpndTotal", Val(txtDednAttrInvstExpndTotal.Text))
            XMLwriter.WriteEndElement()
        End If

        ' Closes ScheduleDI, whether or not it received content.
        XMLwriter.WriteEndElement()

        'Schedule 80G
        If Val(txtTotalDonat80G.Text) > 0 Or Val(txtTotEligibleDonat80G.Text) > 0 Then
            ' Schedule80G is written only when the total donations or the total eligible donations
            ' is above 0. A grid with rows but both totals at zero or empty is therefore left out
            ' entirely.
            XMLwriter.WriteStartElement(strH & "Schedule80G")
            ' Each of the four donation categories has its own grid and is written only when that
            ' grid has rows. All four share the same column layout: name 0, address 1, city 2,
            ' state 3, PIN 4, PAN 5, cash 6, other mode 7, total 8, eligible 9.
            If spr80GA_Sheet1.NonEmptyRowCount > 0 Then  ' IF Any Row exists
                XMLwriter.WriteStartElement(strH & "Don100Percent")
                With spr80GA_Sheet1
                    For i = 0 To .NonEmptyRowCount - 1
                        XMLwriter.WriteStartElement(strH & "DoneeWithPan")
                        XMLwriter.WriteElementString(strH & "DoneeWithPanName", .Cells(i, 0).Text)
                        ' The donee PAN is written before the address even though it sits in
                        ' column 5, because the element order, not the column order, decides the
                        ' output.
                        XMLwriter.WriteElementString(strH & "DoneePAN", .Cells(i, 5).Text)
                        XMLwriter.WriteStartElement(strH & "AddressDetail")
                        XMLwriter.WriteElementString(strH & "AddrDetail", .Cells(i, 1).Text)
                        XMLwriter.WriteElementString(strH & "CityOrTownOrDistrict", .Cells(i, 2).Text)
                        ' A donee's state goes through EncodeState, the same routine used for the
                        ' taxpayer's own state.
                        XMLwriter.WriteElementString(strH & "StateCode", EncodeState(.Cells(i, 3).Text))
                        ' The PIN is written from the raw cell Value, not from Val, so its
                        ' characters are kept as stored in the cell.
                        XMLwriter.WriteElementString(strH & "PinCode", .Cells(i, 4).Value)
                        XMLwriter.WriteEndElement()
                        ' Every amount uses Val on the cell Value, so an empty cell writes 0. The
                        ' row total in column 8 is not checked against cash plus other mode.
                        XMLwriter.WriteElementString(strH & "DonationAmtCash", Val(.Cells(i, 6).Value))
                        XMLwriter.WriteElementString(strH & "DonationAmtOtherMode", Val(.Cells(i, 7).Value))
                        XMLwriter.WriteElementString(strH & "DonationAmt", Val(.Cells(i, 8).Value))
                        XMLwriter.WriteElementString(strH & "EligibleDonationAmt", Val(.Cells(i, 9).Value))
                        XMLwriter.WriteEndElement() 'DoneeWithPan
                    Next
                End With ' Sheet 80GA
                ' The category totals come from the A boxes as entered, not summed from the rows
                ' written above.
                XMLwriter.WriteElementString(strH & "TotDon100PercentCash", Val(txtCashDonationA.Text))
                XMLwriter.WriteElementString(strH & "TotDon100PercentOtherMode", Val(txtOthDonationA.Text))
                XMLwriter.WriteElementString(strH & "TotDon100Percent", Val(txtAmtDonationA.Text))
                XMLwriter.WriteElementString(strH & "TotEligibleDon100Percent", Val(txtELgAmtDonationA.Text))
                XMLwriter.WriteEndElement()
            End If
            ' Category B follows the same row layout, with its totals from the B boxes.
            If spr80GB_Sheet1.NonEmptyRowCount > 0 Then  ' IF Any Row exists
                XMLwriter.WriteStartElement(strH & "Don50PercentNoApprReqd")
                With spr80GB_Sheet1
                    For i = 0 To .NonEmptyRowCount - 1
                        XMLwriter.WriteStartElement(strH & "DoneeWithPan")
                        XMLwriter.WriteElementString(strH & "DoneeWithPanName", .Cells(i, 0).Text)
                        XMLwriter.WriteElementString(strH & "DoneePAN", .Cells(i, 5).Text)
                        XMLwriter.WriteStartElement(strH & "AddressDetail")
                        XMLwriter.WriteElementString(strH & "AddrDetail", .Cells(i, 1).Text)
                        XMLwriter.WriteElementString(strH & "CityOrTownOrDistrict", .Cells(i, 2).Text)
                        XMLwriter.WriteElementString(strH & "StateCode", EncodeState(.Cells(i, 3).Text))
                        XMLwriter.WriteElementString(strH & "PinCode", .Cells(i, 4).Value)
                        XMLwriter.WriteEndElement()
                        XMLwriter.WriteElementString(strH & "DonationAmtCash", Val(.Cells(i, 6).Value))
                        XMLwriter.WriteElementString(strH & "DonationAmtOtherMode", Val(.Cells(i, 7).Value))
                        XMLwriter.WriteElementString(strH & "DonationAmt", Val(.Cells(i, 8).Value))
                        XMLwriter.WriteElementString(strH & "EligibleDonationAmt", Val(.Cells(i, 9).Value))
                        XMLwriter.WriteEndElement() 'DoneeWithPan
                    Next
                End With
                XMLwriter.WriteElementString(strH & "TotDon50PercentNoApprReqdCash", Val(txtCashDonationB.Text))
                XMLwriter.WriteElementString(strH & "TotDon50PercentNoApprReqdOtherMode", Val(txtOthDonationB.Text))
                XMLwriter.WriteElementString(strH & "TotDon50PercentNoApprReqd", Val(txtAmtDonationB.Text))
                XMLwriter.WriteElementString(strH & "TotEligibleDon50Percent", Val(txtELgAmtDonationB.Text))
                XMLwriter.WriteEndElement() 'Don50PercentNoApprReqd
            End If
            ' Category C follows the same row layout, with its totals from the C boxes.
            If spr80GC_Sheet1.NonEmptyRowCount > 0 Then  ' IF Any Row exists
                XMLwriter.WriteStartElement(strH & "Don100PercentApprReqd")
                With spr80GC_Sheet1
                    For i = 0 To .NonEmptyRowCount - 1
                        XMLwriter.WriteStartElement(strH & "DoneeWithPan")
                        XMLwriter.WriteElementString(strH & "DoneeWithPanName", .Cells(i, 0).Text)
                        XMLwriter.WriteElementString(strH & "DoneePAN", .Cells(i, 5).Text)
                        XMLwriter.WriteStartElement(strH & "AddressDetail")
                        XMLwriter.WriteElementString(strH & "AddrDetail", .Cells(i, 1).Text)
                        XMLwriter.WriteElementString(strH & "CityOrTownOrDistrict", .Cells(i, 2).Text)
                        XMLwriter.WriteElementString(strH & "StateCode", EncodeState(.Cells(i, 3).Text))
                        XMLwriter.WriteElementString(strH & "PinCode", .Cells(i, 4).Value)
                        XMLwriter.WriteEndElement()
                        XMLwriter.WriteElementString(strH & "DonationAmtCash", Val(.Cells(i, 6).Value))
                        XMLwriter.WriteElementString(strH & "DonationAmtOtherMode", Val(.Cells(i, 7).Value))
                        XMLwriter.WriteElementString(strH & "DonationAmt", Val(.Cells(i, 8).Value))
                        XMLwriter.WriteElementString(strH & "EligibleDonationAmt", Val(.Cells(i, 9).Value))
                        XMLwriter.WriteEndElement() 'DoneeWithPan
                    Next
                End With
                XMLwriter.WriteElementString(strH & "TotDon100PercentApprReqdCash", Val(txtCashDonationC.Text))
                XMLwriter.WriteElementString(strH & "TotDon100PercentApprReqdOtherMode", Val(txtOthDonationC.Text))
                XMLwriter.WriteElementString(strH & "TotDon100PercentApprReqd", Val(txtAmtDonationC.Text))
                XMLwriter.WriteElementString(strH & "TotEligibleDon100PercentApprReqd", Val(txtELgAmtDonationC.Text))
                XMLwriter.WriteEndElement() 'Don100PercentApprReqd
            End If

            ' Category D follows the same row layout, with its totals from the D boxes.
            If spr80GD_Sheet1.NonEmptyRowCount > 0 Then  ' IF Any Row exists
                XMLwriter.WriteStartElement(strH & "Don50PercentApprReqd")
                With spr80GD_Sheet1
                    For i = 0 To .NonEmptyRowCount - 1
                        XMLwriter.WriteStartElement(strH & "DoneeWithPan")
                        XMLwriter.WriteElementString(strH & "DoneeWithPanName", .Cells(i, 0).Text)
                        XMLwriter.WriteElementString(strH & "DoneePAN", .Cells(i, 5).Text)
                        XMLwriter.WriteStartElement(strH & "AddressDetail")
                        XMLwriter.WriteElementString(strH & "AddrDetail", .Cells(i, 1).Text)
                        XMLwriter.WriteElementString(strH & "CityOrTownOrDistrict", .Cells(i, 2).Text)
                        XMLwriter.WriteElementString(strH & "StateCode", EncodeState(.Cells(i, 3).Text))
                        XMLwriter.WriteElementString(strH & "PinCode", .Cells(i, 4).Value)
                        XMLwriter.WriteEndElement()
                        XMLwriter.WriteElementString(strH & "DonationAmtCash", Val(.Cells(i, 6).Value))
                        XMLwriter.WriteElementString(strH & "DonationAmtOtherMode", Val(.Cells(i, 7).Value))
                        XMLwriter.WriteElementString(strH & "DonationAmt", Val(.Cells(i, 8).Value))
                        XMLwriter.WriteElementString(strH & "EligibleDonationAmt", Val(.Cells(i, 9).Value))
                        XMLwriter.WriteEndElement() 'DoneeWithPan
                    Next
                End With
                XMLwriter.WriteElementString(strH & "TotDon50PercentApprReqdCash", Val(txtCashDonationd.Text))
                XMLwriter.WriteElementString(strH & "TotDon50PercentApprReqdOtherMode", Val(txtOthDonationD.Text))
                XMLwriter.WriteElementString(strH & "TotDon50PercentApprReqd", Val(txtAmtDonationD.Text))
                XMLwriter.WriteElementString(strH & "TotEligibleDon50PercentApprReqd", Val(txtELgAmtDonationD.Text))
                XMLwriter.WriteEndElement() 'Don50PercentApprReqd
            End If

            ' The grand totals are written after whichever categories were present, even if none
            ' of the four grids had rows.
            XMLwriter.WriteElementString(strH & "TotalDonationsUs80GCash", Val(txtTotalCashDonat80G.Text))
            XMLwriter.WriteElementString(strH & "TotalDonationsUs80GOtherMode", Val(txtTotalOthDonat80G.Text))
            XMLwriter.WriteElementString(strH & "TotalDonationsUs80G", Val(txtTotalDonat80G.Text))
            XMLwriter.WriteElementString(strH & "TotalEligibleDonationsUs80G", Val(txtTotEligibleDonat80G.Text))
            XMLwriter.WriteEndElement() 'Schedule 80G
        End If

        ' Schedule80GGA has its own column layout: clause 0, name 1, address 2 to 5, PAN 6, and
        ' amounts 7 to 10. It is written whenever its grid has rows, with no total check.
        If spr80GGA_Sheet1.NonEmptyRowCount > 0 Then  ' IF Any Row exists
            XMLwriter.WriteStartElement(strH & "Schedule80GGA")
            With spr80GGA_Sheet1
                For i = 0 To .NonEmptyRowCount - 1
                    XMLwriter.WriteStartElement(strH & "DonationDtlsSciRsrchRuralDev")
                    ' The clause is written from the raw cell Value, without any conversion.
                    XMLwriter.WriteElementString(strH & "RelevantClauseUndrDedClaimed", .Cells(i, 0).Value)
                    XMLwriter.WriteElementString(strH & "NameOfDonee", .Cells(i, 1).Text)
                    XMLwriter.WriteStartElement(strH & "AddressDetail")
                    XMLwriter.WriteElementString(strH & "AddrDetail", .Cells(i, 2).Text)
                    XMLwriter.WriteElementString(strH & "CityOrTownOrDistrict", .Cells(i, 3).Text)
                    XMLwriter.WriteElementString(strH & "StateCode", EncodeState(.Cells(i, 4).Text))
                    ' Here the PIN comes from the cell's display Text, whereas the 80G rows use
                    ' Value.
                    XMLwriter.WriteElementString(strH & "PinCode", .Cells(i, 5).Text)
                    XMLwriter.WriteEndElement()
                    XMLwriter.WriteElementString(strH & "DoneePAN", .Cells(i, 6).Text)
                    XMLwriter.WriteElementString(strH & "DonationAmtCash", Val(.Cells(i, 7).Value))
                    XMLwriter.WriteElementString(strH & "DonationAmtOtherMode", Val(.Cells(i, 8).Value))
                    XMLwriter.WriteElementString(strH & "DonationAmt", Val(.Cells(i, 9).Value))
                    XMLwriter.WriteElementString(strH & "EligibleDonationAmt", Val(.Cells(i, 10).Value))
                    XMLwriter.WriteEndElement()
                Next
            End With
            ' The 80GGA totals come from their text boxes as entered, not summed from the rows.
            XMLwriter.WriteElementString(strH & "TotalDonationAmtCash80GGA", Val(txt80GGACash.Text))
            XMLwriter.WriteElementString(strH & "TotalDonationAmtOtherMode80GGA", Val(txt80GGAOthMode.Text))
            XMLwriter.WriteElementString(strH & "TotalDonationsUs80GGA", Val(txt80GGADonation.Text))
            XMLwriter.WriteElementString(strH & "TotalEligibleDonationAmt80GGA", Val(txt80GGAEligibleDon.Text))
            XMLwriter.WriteEndElement()
        End If

        ' Schedule80D and its one inner group are always written, with zeros for empty boxes.
        XMLwriter.WriteStartElement(strH & "Schedule80D")
        XMLwriter.WriteStartElement(strH & "Sec80DSelfFamSrCtznHealth")
        ' "Yes" gives "Y" and "No" gives "N". Any other text, including an empty combo, writes
        ' "S".
        If cboSeniorCitizenFlag.Text = "Yes" Then
            XMLwriter.WriteElementString(strH & "SeniorCitizenFlag", "Y")
        ElseIf cboSeniorCitizenFlag.Text = "No" Then
            XMLwriter.WriteElementString(strH & "SeniorCitizenFlag", "N")
        Else
            XMLwriter.WriteElementString(strH & "SeniorCitizenFlag", "S")
        End If

        ' The self-and-family amounts are copied through Val one by one, with no cross-checks
        ' between them.
        XMLwriter.WriteElementString(strH & "SelfAndFamily", Val(txtSelfAndFamily.Text))
        XMLwriter.WriteElementString(strH & "HealthInsPremSlfFam", Val(txtHealthInsPremSlfFam.Text))
        XMLwriter.WriteElementString(strH & "PrevHlthChckUpSlfFam", Val(txtPrevHlthChckUpSlfFam.Text))
        XMLwriter.WriteElementString(strH & "SelfAndFamilySeniorCitizen", Val(txtSelfAndFamilySeniorCitizen.Text))
        XMLwriter.WriteElementString(strH & "HlthInsPremSlfFamSrCtzn", Val(txtHlthInsPremSlfFamSrCtzn.Text))
        XMLwriter.WriteElementString(strH & "PrevHlthChckUpSlfFamSrCtzn", Val(txtPrevHlthChckUpSlfFamSrCtzn.Text))
        XMLwriter.WriteElementString(strH & "MedicalExpSlfFamSrCtzn", Val(txtMedicalExpSlfFamSrCtzn.Text))

        ' Same three-way mapping for parents, except that the fall-through value is "P".
        If cboParentsSeniorCitizenFlag.Text = "Yes" Then
            XMLwriter.WriteElementString(strH & "ParentsSeniorCitizenFlag", "Y")
        ElseIf cboParentsSeniorCitizenFlag.Text = "No" Then
            XMLwriter.WriteElementString(strH & "ParentsSeniorCitizenFlag", "N")
        Else
            XMLwriter.WriteElementString(strH & "ParentsSeniorCitizenFlag", "P")
        End If
        XMLwriter.WriteElementString(strH & "Parents", Val(txtParents.Text))
        XMLwriter.WriteElementString(strH & "HlthInsPremParents", Val(txtHlthInsPremParents.Text))
        XMLwriter.WriteElementString(strH & "PrevHlthChckUpParents", Val(txtPrevHlthChckUpParents.Text))
        XMLwriter.WriteElementString(strH & "ParentsSeniorCitizen", Val(txtParentsSeniorCitizen.Text))
        XMLwriter.WriteElementString(strH & "HlthInsPremParentsSrCtzn", Val(txtHlthInsPremParentsSrCtzn.Text))
        XMLwriter.WriteElementString(strH & "PrevHlthChckUpParentsSrCtzn", Val(txtPrevHlthChckUpParentsSrCtzn.Text))
        XMLwriter.WriteElementString(strH & "MedicalExpParentsSrCtzn", Val(txtMedicalExpParentsSrCtzn.Text))
        ' The eligible deduction amount is written as entered, not derived from the amounts above.
        XMLwriter.WriteElementString(strH & "EligibleAmountOfDedn", Val(txtEligibleAmountOfDedn.Text))


        ' Closes the inner Sec80DSelfFamSrCtznHealth group, and the next line closes Schedule80D.
        XMLwriter.WriteEndElement()
        XMLwriter.WriteEndElement()

        ' Each salary TDS row writes TAN and name from columns 0 and 1 inside a deductor-details
        ' group, then the income and TDS from columns 2 and 3 through Val.
        If sprTDS16AB_Sheet1.NonEmptyRowCount > 0 Then
            XMLwriter.WriteStartElement(strH & "TDSonSalaries")
            For i = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                XMLwriter.WriteStartElement(strH & "TDSonSalary")
                XMLwriter.WriteStartElement(strH & "EmployerOrDeductorOrCollectDetl")
                XMLwriter.WriteElementString(strH & "TAN", sprTDS16AB_Sheet1.Cells(i, 0).Text)
                XMLwriter.WriteElementString(strH & "EmployerOrDeductorOrCollecterName", sprTDS16AB_Sheet1.Cells(i, 1).Text)
                XMLwriter.WriteEndElement()
                XMLwriter.WriteElementString(strH & "IncChrgSal", Val(sprTDS16AB_Sheet1.Cells(i, 2).Value))
                XMLwriter.WriteElementString(strH & "TotalTDSSal", Val(sprTDS16AB_Sheet1.Cells(i, 3).Value))
                XMLwriter.WriteEndElement()
            Next

            ' The salary TDS total is written as entered after the rows.
            XMLwriter.WriteElementString(strH & "TotalTDSonSalaries", Val(txtTotTaxDeductedFrmSal.Text))
            XMLwriter.WriteEndElement()
        End If
        ' Non-salary TDS rows use six columns: TAN 0, name 1, amount 2, year 3, TDS 4 and claimed
        ' 5.
        If sprTDS16A_Sheet1.NonEmptyRowCount > 0 Then
            XMLwriter.WriteStartElement(strH & "TDSonOthThanSals")
            For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
                XMLwriter.WriteStartElement(strH & "TDSonOthThanSal")
                XMLwriter.WriteStartElement(strH & "EmployerOrDeductorOrCollectDetl")
                XMLwriter.WriteElementString(strH & "TAN", sprTDS16A_Sheet1.Cells(i, 0).Text)
                XMLwriter.WriteElementString(strH & "EmployerOrDeductorOrCollecterName", sprTDS16A_Sheet1.Cells(i, 1).Text)
                XMLwriter.WriteEndElement()
                XMLwriter.WriteElementString(strH & "AmtForTaxDeduct", Val(sprTDS16A_Sheet1.Cells(i, 2).Value))
                ' The deducted year is written from the raw cell Value without Val, unlike the
                ' rent and TCS schedules below, which pass their year cells through Val.
                XMLwriter.WriteElementString(strH & "DeductedYr", sprTDS16A_Sheet1.Cells(i, 3).Value)
                XMLwriter.WriteElementString(strH & "TotTDSOnAmtPaid", Val(sprTDS16A_Sheet1.Cells(i, 4).Value))
                XMLwriter.WriteElementString(strH & "ClaimOutOfTotTDSOnAmtPaid", Val(sprTDS16A_Sheet1.Cells(i, 5).Value))
                XMLwriter.WriteEndElement()
            Next
            ' The total written here is the amount claimed, as entered in txtTotAmtClaimed.
            XMLwriter.WriteElementString(strH & "TotalTDSonOthThanSals", Val(txtTotAmtClaimed.Text))
            XMLwriter.WriteEndElement()
        End If

        ' In each rent TDS row, the tenant Aadhaar is optional and written only when the cell has
        ' text. All other fields are always written.
        If sprTDS26QC_Sheet1.NonEmptyRowCount > 0 Then
            XMLwriter.WriteStartElement(strH & "ScheduleTDS3Dtls")
            For i = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                XMLwriter.WriteStartElement(strH & "TDS3Details")
                XMLwriter.WriteElementString(strH & "PANofTenant", sprTDS26QC_Sheet1.Cells(i, 0).Text)
                If sprTDS26QC_Sheet1.Cells(i, 1).Text <> "" Then XMLwriter.WriteElementString(strH & "AadhaarofTenant", sprTDS26QC_Sheet1.Cells(i, 1).Text)
                XMLwriter.WriteElementString(strH & "NameOfTenant", sprTDS26QC_Sheet1.Cells(i, 2).Text)
                XMLwriter.WriteElementString(strH & "GrsRcptToTaxDeduct", Val(sprTDS26QC_Sheet1.Cells(i, 3).Value))
                ' The year goes through Val, so a year cell holding text that does not start with
                ' digits writes 0.
                XMLwriter.WriteElementString(strH & "DeductedYr", Val(sprTDS26QC_Sheet1.Cells(i, 4).Value))
                XMLwriter.WriteElementString(strH & "TDSDeducted", Val(sprTDS26QC_Sheet1.Cells(i, 5).Value))
                XMLwriter.WriteElementString(strH & "TDSClaimed", Val(sprTDS26QC_Sheet1.Cells(i, 6).Value))
                XMLwriter.WriteEndElement()
            Next
            XMLwriter.WriteElementString(strH & "TotalTDS3Details", Val(txtTDS26QC.Text))
            XMLwriter.WriteEndElement()
        End If

        ' TCS rows follow the deductor-details pattern, with amount, year, total and claimed in
        ' columns 2 to 5, all through Val.
        If sprTCS_Sheet1.NonEmptyRowCount > 0 Then
            XMLwriter.WriteStartElement(strH & "ScheduleTCS")
            For i = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                XMLwriter.WriteStartElement(strH & "TCS")
                XMLwriter.WriteStartElement(strH & "EmployerOrDeductorOrCollectDetl")
                XMLwriter.WriteElementString(strH & "TAN", sprTCS_Sheet1.Cells(i, 0).Text)
                XMLwriter.WriteElementString(strH & "EmployerOrDeductorOrCollecterName", sprTCS_Sheet1.Cells(i, 1).Text)
                XMLwriter.WriteEndElement()
                XMLwriter.WriteElementString(strH & "AmtTaxCollected", Val(sprTCS_Sheet1.Cells(i, 2).Value))
                XMLwriter.WriteElementString(strH & "CollectedYr", Val(sprTCS_Sheet1.Cells(i, 3).Value))
                XMLwriter.WriteElementString(strH & "TotalTCS", Val(sprTCS_Sheet1.Cells(i, 4).Value))
                XMLwriter.WriteElementString(strH & "AmtTCSClaimedThisYear", Val(sprTCS_Sheet1.Cells(i, 5).Value))
                XMLwriter.WriteEndElement()
            Next
            ' The TCS schedule total comes from txtTotalTCS as entered.
            XMLwriter.WriteElementString(strH & "TotalSchTCS", Val(txtTotalTCS.Text))
            XMLwriter.WriteEndElement()
        End If

        ' Each tax-payment row writes BSR code, date, challan number and amount. A row whose date
        ' does not parse has no DateDep element at all.
        If sprTxPayment_Sheet1.NonEmptyRowCount > 0 Then
            XMLwriter.WriteStartElement(strH & "TaxPayments")
            For i = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
                XMLwriter.WriteStartElement(strH & "TaxPayment")
                ' PaymentType appears only when the method runs in save mode; the non-save output
                ' has no payment-type element.
                If blnSaveReturn = True Then XMLwriter.WriteElementString(strH & "PaymentType", sprTxPayment_Sheet1.Cells(i, 0).Text)
                XMLwriter.WriteElementString(strH & "BSRCode", sprTxPayment_Sheet1.Cells(i, 1).Text)
                ' The deposit date is reformatted to year-month-day from whatever format the cell
                ' shows.
                If IsDate(sprTxPayment_Sheet1.Cells(i, 2).Text) Then XMLwriter.WriteElementString(strH & "DateDep", Format(CDate(sprTxPayment_Sheet1.Cells(i, 2).Text), "yyyy-MM-dd"))
                XMLwriter.WriteElementString(strH & "SrlNoOfChaln", sprTxPayment_Sheet1.Cells(i, 3).Text)
                XMLwriter.WriteElementString(strH & "Amt", Val(sprTxPayment_Sheet1.Cells(i, 4).Value))
                XMLwriter.WriteEndElement()
            Next
            ' The total of tax payments comes from txtTotAdvTxAmt as entered.
            XMLwriter.WriteElementString(strH & "TotalTaxPayments", Val(txtTotAdvTxAmt.Text))
            XMLwriter.WriteEndElement()
        End If

        ' PartB-ATI is always written. A hyphen is valid inside an XML name, so the element name
        ' is used as is.
        XMLwriter.WriteStartElement(strH & "PartB-ATI")
        XMLwriter.WriteStartElement(strH & "HeadOfInc")
        ' The five head-of-income values and their total come from the ITRU boxes through Val; the
        ' total is not checked against their sum.
        XMLwriter.WriteElementString(strH & "Salaries", Val(txtITRUSal.Text))
        XMLwriter.WriteElementString(strH & "IncomeFromHP", Val(txtITRUHP.Text))
        XMLwriter.WriteElementString(strH & "IncomeFromBP", Val(txtITRUBP.Text))
        XMLwriter.WriteElementString(strH & "IncomeFromCG", Val(txtITRUCG.Text))
        XMLwriter.WriteElementString(strH & "IncomeFromOS", Val(txtITRUOS.Text))
        XMLwriter.WriteElementString(strH & "Total", Val(txtITRUTotHead.Text))
        XMLwriter.WriteEndElement()
        ' The remaining Part B figures are each a direct Val copy of one ITRU box, written in this
        ' fixed order.
        XMLwriter.WriteElementString(strH & "LatestTotInc", Val(txtITRUtotInconLastValidRet.Text))
        XMLwriter.WriteElementString(strH & "UpdatedTotInc", Val(txtITRUTotIncPartBTI.Text))
        XMLwriter.WriteElementString(strH & "AmtPayable", Val(txtITRUAmtPayable.Text))
        XMLwriter.WriteElementString(strH & "AmtRefundable", Val(txtITRUAmtRefundable.Text))
        XMLwriter.WriteElementString(strH & "LastAmtPayable", Val(txtITRUAmtPayableonLastValidRet.Text))
        XMLwriter.WriteElementString(strH & "Refund", Val(txtITRURefundClaimed.Text))
        XMLwriter.WriteElementString(strH & "TotRefund", Val(txtITRURefundIssue.Text))
        XMLwriter.WriteElementString(strH & "FeeIncUS234F", Val(txtITRU234F.Text))
        XMLwriter.WriteElementString(strH & "RegAssessementTAX", Val(txtITRURegularSA.Text))
        XMLwriter.WriteElementString(strH & "AggrLiabilityRefund", Val(txtITRUAggTaxLiaRefundIssue.Text))
        XMLwriter.WriteElementString(strH & "AggrLiabilityNoRefund", Val(txtITRUAggTaxLiaRefundNotIssue.Text))
        XMLwriter.WriteElementString(strH & "AddtnlIncTax", Val(txtITRUAddiTaxLia.Text))
        XMLwriter.WriteElementString(strH & "NetPayable", Val(txtITRUNetAmtPayable.Text))
        XMLwriter.WriteElementString(strH & "TaxUS140B", Val(txtITRUTax140B.Text))
        XMLwriter.WriteElementString(strH & "TaxDue10_11", Val(txtITRUTaxDue.Text))
        ' Schedule IT1 appears only when its grid has rows, nesting TaxPayment1 and its rows, with
        ' the total placed after TaxPayment1 closes.
        If sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0 Then
            XMLwriter.WriteStartElement(strH & "ScheduleIT1")
            XMLwriter.WriteStartElement(strH & "TaxPayment1")

            For i = 0 To sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1
                XMLwriter.WriteStartElement(strH & "ITTaxPayments")
                ' The serial number is the row position plus one, so the first row writes "1"
                ' regardless of any number entered in the grid.
                XMLwriter.WriteElementString(strH & "slno", (i + 1).ToString)
                XMLwriter.WriteElementString(strH & "BSRCode", sprITRUTxPayment_Sheet1.Cells(i, 0).Text)
                If IsDate(sprITRUTxPayment_Sheet1.Cells(i, 1).Text) Then XMLwriter.WriteElementString(strH & "DateDep", Format(CDate(sprITRUTxPayment_Sheet1.Cells(i, 1).Text), "yyyy-MM-dd"))
                XMLwriter.WriteElementString(strH & "SrlNoOfChaln", sprITRUTxPayment_Sheet1.Cells(i, 2).Text)
                ' The amount is read from the cell's display Text through Val, so formatting in
                ' the display, such as grouping commas, cuts the number short.
                XMLwriter.WriteElementString(strH & "Amt", Val(sprITRUTxPayment_Sheet1.Cells(i, 3).Text))
                XMLwriter.WriteEndElement()
            Next
            ' Closes TaxPayment1 so that the following Total belongs to ScheduleIT1 and not to the
            ' payment list.
            XMLwriter.WriteEndElement()
            XMLwriter.WriteElementString(strH & "Total", Val(txtITRU140B.Text))
            XMLwriter.WriteEndElement()
        End If

        ' Schedule IT2 mirrors IT1 with its own grid and total box, and also numbers its rows from
        ' 1.
        If sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0 Then
            XMLwriter.WriteStartElement(strH & "ScheduleIT2")
            XMLwriter.WriteStartElement(strH & "TaxPayment2")
            For i = 0 To sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1
                XMLwriter.WriteStartElement(strH & "ITTaxPayments")
                XMLwriter.WriteElementString(strH & "slno", (i + 1).ToString)
                XMLwriter.WriteElementString(strH & "BSRCode", sprITRUTxPayment2_Sheet1.Cells(i, 0).Text)
                If IsDate(sprITRUTxPayment2_Sheet1.Cells(i, 1).Text) Then XMLwriter.WriteElementString(strH & "DateDep", Format(CDate(sprITRUTxPayment2_Sheet1.Cells(i, 1).Text), "yyyy-MM-dd"))
                XMLwriter.WriteElementString(strH & "SrlNoOfChaln", sprITRUTxPayment2_Sheet1.Cells(i, 2).Text)
                XMLwriter.WriteElementString(strH & "Amt", Val(sprITRUTxPayment2_Sheet1.Cells(i, 3).Text))
                XMLwriter.WriteEndElement()
            Next
            XMLwriter.WriteEndElement()
            XMLwriter.WriteElementString(strH & "Total", Val(txtITRU140B2.Text))
            XMLwriter.WriteEndElement()
        End If

        ' Relief under section 89 is the last Part B element. PartB-ATI closes on the next line.
        XMLwriter.WriteElementString(strH & "ReleifUS89", Val(txtITRURelifamt.Text))
        XMLwriter.WriteEndElement()

        ' Verification holds the declaration group, then the capacity and the place.
        XMLwriter.WriteStartElement(strH & "Verification")

        ' The declaration fields are written as typed, and the verification PAN is separate from
        ' the PAN in PersonalInfo.
        XMLwriter.WriteStartElement(strH & "Declaration")
        XMLwriter.WriteElementString(strH & "AssesseeVerName", txtFullName.Text)
        XMLwriter.WriteElementString(strH & "FatherName", txtFatherName.Text)
        XMLwriter.WriteElementString(strH & "AssesseeVerPAN", txtVerificationPAN.Text)
        XMLwriter.WriteEndElement()
        ' The capacity code is the text before the first hyphen. Text without a hyphen, including
        ' an empty combo, writes an empty Capacity element rather than the whole text.
        If cboCapacity.Text.Contains("-") Then
            XMLwriter.WriteElementString(strH & "Capacity", cboCapacity.Text.Split("-")(0))
        Else
            XMLwriter.WriteElementString(strH & "Capacity", "")
        End If
        XMLwriter.WriteElementString(strH & "Place", txtFormPlace.Text)
        XMLwriter.WriteEndElement()

        ' Visual Basic treats Nothing as an empty string in this comparison, so the preparer block
        ' is written only when the preparer id box has text.
        If txtTRPIDNo.Text <> Nothing Then
            XMLwriter.WriteStartElement(strH & "TaxReturnPreparer")
            XMLwriter.WriteElementString(strH & "IdentificationNoOfTRP", txtTRPIDNo.Text)
            XMLwriter.WriteElementString(strH & "NameOfTRP", txtNameOfTRP.Text)
            ' The reimbursement amount goes through Val, so an empty box writes 0.
            XMLwriter.WriteElementString(strH & "ReImbFrmGov", Val(txtTRPAmount.Text))
            XMLwriter.WriteEndElement()
        End If
        ' Closes ITR1FORM:ITR1, and the next close ends the ITRETURN:ITR root.
        XMLwriter.WriteEndElement()

        XMLwriter.WriteEndElement()

        ' WriteEndDocument would also close any element still open, so a missing close above would
        ' produce no error here, only a different nesting.
        XMLwriter.WriteEndDocument()
        ' Close flushes the buffered output and releases the file, so the file is complete on disk
        ' before its path is handed on below.
        XMLwriter.Close()
        ' Only non-save mode passes the finished file path to ConvertXmlToString. The function
        ' result is left unassigned on this path.
        If blnSaveReturn = False Then   'not to save data
            ConvertXmlToString(streRF, 1)
        Else
            ' Save mode reports success by returning True once the file has been closed.
            GenerateXML = True
        End If
    End Function
#End Region
End Class
