' Builds an indented UTF-8 XML return document from the values shown on the ITR-1 form and writes
' it to a given path. GenerateXML makes one forward pass over the form. It opens nested elements
' carrying the shared "ITRForm:" prefix and closes each with a matching WriteEndElement, so the
' document's nesting depends entirely on the order of those start and end calls. Single values
' come from text boxes and combo boxes, and repeating sections come from the form's FarPoint
' Spread sheets. Most amounts pass through Val, so blank or non-numeric entries become 0. The
' form-level flag blnSaveReturn chooses between a plain save and a path that also records the
' target in filePath and hands the finished file to TPITRMod1.ConvertXmlToString.
Imports System.IO
Imports System.Xml
Imports System.Xml.Schema
Imports System.Text
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the whole return to the file at streRF in one pass, reading every value straight from
    ''' the form's controls and grids, so those must already hold the figures to export. Returns
    ''' True only when blnSaveReturn is True. On the other path nothing assigns the function result,
    ''' so the caller gets the Boolean default False after the conversion call. No exception is
    ''' caught here: a failure while opening the file or converting a cell reaches the caller before
    ''' Close runs.
    ''' </summary>
    Private Function GenerateXML(ByVal streRF As String) As Boolean

        ' Shared index for every grid loop below; each For loop sets it again, so no section
        ' depends on the value left by an earlier one.
        Dim iCtr As Integer
        ' Set only by the employer-category Select Case; its Case Else ensures a value is always
        ' assigned before it is written.
        Dim Category As String
        ' Prefix joined onto every inner element name. The root's xmlns:ITRForm attribute declares
        ' it, so changing this string without changing that attribute leaves the prefix
        ' undeclared.
        Dim strFormName As String = "ITRForm:"



        Dim xw As XmlTextWriter
        ' Both branches open the same kind of writer on streRF, which creates the file or
        ' overwrites an existing one. Only the non-save branch also stores the path in the
        ' form-level filePath field.
        If blnSaveReturn = False Then
            filePath = streRF
            ' UTF8Encoding(False) leaves out the byte-order mark, so the file starts directly with
            ' the XML declaration.
            xw = New XmlTextWriter(streRF, New UTF8Encoding(False))
        Else
            xw = New XmlTextWriter(streRF, New UTF8Encoding(False))
        End If

        ' Indented formatting only adds whitespace between elements; the text content of elements
        ' is unchanged.
        xw.Formatting = Formatting.Indented


        ' Emits the XML declaration. WriteEndDocument at the end also closes any element that is
        ' still open.
        xw.WriteStartDocument()


        ' Root element. Its namespace declarations have to be written as attributes straight after
        ' this start tag, before any child, so that the prefixes used in every later element name
        ' are declared on the root.
        xw.WriteStartElement("ITRETURN:ITR")
        xw.WriteAttributeString("xmlns:ITRETURN", "http://incometaxindiaefiling.gov.in/main")
        xw.WriteAttributeString("xmlns:ITRForm", "http://incometaxindiaefiling.gov.in/master")
        xw.WriteAttributeString("xmlns:ITR1FORM", "http://incometaxindiaefiling.gov.in/ITR1")
        xw.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")

        '---------- Start of Form Name -----------------
        xw.WriteStartElement("ITR1FORM:ITR1")

        '---------- Creation Info ---------------------
        xw.WriteStartElement(strFormName & "CreationInfo")
        ' The version text comes from the running assembly's ProductVersion, so it follows the
        ' build of the application rather than anything entered on the form.
        xw.WriteElementString(strFormName & "SWVersionNo", Application.ProductVersion.ToString)
        xw.WriteElementString(strFormName & "SWCreatedBy", "SWXXXXXXXX")
        xw.WriteElementString(strFormName & "XMLCreatedBy", "SWXXXXXXXX")
        ' Uses the local clock when the file is generated, formatted as a four-digit year,
        ' two-digit month and two-digit day joined by hyphens.
        xw.WriteElementString(strFormName & "XMLCreationDate", Format(Now, "yyyy-MM-dd"))
        ' The IntermediaryCity element is always written; only its content depends on whether the
        ' intermediary city box has any text.
        If Not txtIntermediaryCity.Text = "" Then
            xw.WriteElementString(strFormName & "IntermediaryCity", "Delhi")
        Else
            xw.WriteElementString(strFormName & "IntermediaryCity", "")
        End If
        xw.WriteElementString(strFormName & "Digest", "-")
        ' Closes CreationInfo. The form-identification block that follows is a sibling under the
        ' ITR1 element.
        xw.WriteEndElement()

        '--------- Form Details -------------------------
        xw.WriteStartElement(strFormName & "Form_ITR1")
        xw.WriteElementString(strFormName & "FormName", "ITR-1")
        xw.WriteElementString(strFormName & "Description", "For Indls having Income from Salary, Pension, family pension and Interest")
        ' Takes the first four characters of the assessment-year box, so "2019-20" becomes "2019".
        ' Mid returns whatever is there when the box holds fewer than four characters, and an
        ' empty box gives an empty element.
        xw.WriteElementString(strFormName & "AssessmentYear", Mid(txtAY.Text, 1, 4))
        xw.WriteElementString(strFormName & "SchemaVer", "Ver1.0")
        xw.WriteElementString(strFormName & "FormVer", "Ver1.0")
        xw.WriteEndElement()

        '----------- Personal Info----------------------
        xw.WriteStartElement(strFormName & "PersonalInfo")
        ' First and middle names are omitted when their boxes are empty, but the surname element
        ' is always written, trimmed, even when blank. The emptiness test is made on the untrimmed
        ' text, so a box holding only spaces passes it and produces an empty trimmed element.
        xw.WriteStartElement(strFormName & "AssesseeName")
        If Not txtFirstName.Text = "" Then
            xw.WriteElementString(strFormName & "FirstName", Trim(txtFirstName.Text))
        End If
        If Not txtMiddleName.Text = "" Then
            xw.WriteElementString(strFormName & "MiddleName", Trim(txtMiddleName.Text))
        End If
        xw.WriteElementString(strFormName & "SurNameOrOrgName", Trim(txtLastName.Text))
        xw.WriteEndElement()

        ' The PAN is written exactly as typed, with no trimming or change of case.
        xw.WriteElementString(strFormName & "PAN", txtPAN.Text)

        '-----Added on 1-Jul-2016 for ITR Form  V2.0-------
        '---------- Added on 12-Jul-2016 for ITR Form  V2.0-------
        xw.WriteStartElement(strFormName & "Address")
        ' ResidenceNo, LocalityOrArea, city, state, country and PIN are always written.
        ' ResidenceName and RoadOrStreet appear only when their boxes have text.
        xw.WriteElementString(strFormName & "ResidenceNo", txtAddress1.Text)
        If Not txtAddress2.Text = "" Then
            xw.WriteElementString(strFormName & "ResidenceName", txtAddress2.Text)
        End If
        If Not txtAddress3.Text = "" Then
            xw.WriteElementString(strFormName & "RoadOrStreet", txtAddress3.Text)
        End If
        xw.WriteElementString(strFormName & "LocalityOrArea", txtAddress4.Text)
        xw.WriteElementString(strFormName & "CityOrTownOrDistrict", txtCity.Text)
        ' The state combo's display text is converted by EncodeState. The donation schedules use
        ' the same helper for donee states, so any change to its mapping affects every StateCode
        ' element in the file.
        xw.WriteElementString(strFormName & "StateCode", EncodeState(cboState.Text))
        xw.WriteElementString(strFormName & "CountryCode", "91")
        xw.WriteElementString(strFormName & "PinCode", txtPIN.Text)
        '---------------------------------------------------
        xw.WriteElementString(strFormName & "CountryCodeMobile", "91")
        xw.WriteElementString(strFormName & "MobileNo", txtMobileNo1.Text)
        xw.WriteElementString(strFormName & "EmailAddress", txtEmail.Text)
        ' Closes Address only. DOB, EmployerCategory and the Aadhaar fields that follow are still
        ' inside PersonalInfo, which closes after them.
        xw.WriteEndElement()


        ' DOB is written only when the masked box parses as a date, so an incomplete mask leaves
        ' the element out instead of writing a malformed value. IsDate and CDate both read the
        ' text using the current culture's date conventions.
        If IsDate(mskDOB.Text) Then
            xw.WriteElementString(strFormName & "DOB", Format(CDate(mskDOB.Text), "yyyy-MM-dd"))
        End If

        ' Maps the employer combo's display text to a short code. Matching is exact, and any other
        ' text, including an empty selection, becomes "NA", so the element is never missing.
        Select Case cboEmployerCategory.Text
            Case "Central Government"
                Category = "CGOV"
            Case "State Government"
                Category = "SGOV"
            Case "Public Sector Unit"
                Category = "PSU"
            Case "Pensioners"
                Category = "PE"
            Case "Others"
                Category = "OTH"
            Case Else
                Category = "NA"
        End Select
        xw.WriteElementString(strFormName & "EmployerCategory", Category)


        ' The Aadhaar number and the enrolment id are each optional and independent; either, both
        ' or neither may be written.
        If Not txtAadharNo.Text = "" Then
            xw.WriteElementString(strFormName & "AadhaarCardNo", txtAadharNo.Text)
        End If
        If Not txtAadharId.Text = "" Then
            xw.WriteElementString(strFormName & "AadhaarEnrolmentId", txtAadharId.Text)
        End If

        ' Closes PersonalInfo, which began before the name block.
        xw.WriteEndElement()

        '----------- Filing Status----------------------
        xw.WriteStartElement(strFormName & "FilingStatus")

        ' Only the part before the first hyphen is written, so "12-Example" gives "12". Text
        ' without a hyphen is written whole.
        Dim strReturnCode() As String = Split(cboReturnCode.Text, "-")
        xw.WriteElementString(strFormName & "ReturnFileSec", strReturnCode(0))
        ' IIf returns an Object, and it reaches WriteElementString as a string. Any combo text
        ' other than exactly "Yes", including blank, yields "N".
        xw.WriteElementString(strFormName & "SeventhProvisio139", IIf(cboSevenProvo.Text = "Yes", "Y", "N"))
        ' The three sub-flags are written only when the proviso combo is "Yes". Each amount
        ' follows its own flag only when that flag is "Yes", so a "No" answer emits the flag
        ' alone, with no amount element.
        If cboSevenProvo.Text = "Yes" Then
            If cboDiposited1Crore.Text = "Yes" Then
                xw.WriteElementString(strFormName & "DepAmtAggAmtExcd1CrPrYrFlg", "Y")
                ' Val reads only the leading numeric part of the text. "1,00,000" yields 1 because
                ' parsing stops at the first comma, and a blank box yields 0. This applies to
                ' every Val-wrapped amount in the file.
                xw.WriteElementString(strFormName & "AmtSeventhProvisio139i", Val(txtDiposited1Crore.Text))
            Else
                xw.WriteElementString(strFormName & "DepAmtAggAmtExcd1CrPrYrFlg", "N")
            End If

            If cboTravelExpenses.Text = "Yes" Then
                xw.WriteElementString(strFormName & "IncrExpAggAmt2LkTrvFrgnCntryFlg", "Y")
                xw.WriteElementString(strFormName & "AmtSeventhProvisio139ii", Val(txtTravelExpenses.Text))
            Else
                xw.WriteElementString(strFormName & "IncrExpAggAmt2LkTrvFrgnCntryFlg", "N")
            End If

            If cboElectric.Text = "Yes" Then
                xw.WriteElementString(strFormName & "IncrExpAggAmt1LkElctrctyPrYrFlg", "Y")
                xw.WriteElementString(strFormName & "AmtSeventhProvisio139iii", Val(txtElectric.Text))
            Else
                xw.WriteElementString(strFormName & "IncrExpAggAmt1LkElctrctyPrYrFlg", "N")
            End If
        End If

        ' The receipt and notice numbers are optional and appear only when their boxes have text.
        If txtAcknowNo.Text <> "" Then
            xw.WriteElementString(strFormName & "ReceiptNo", txtAcknowNo.Text)
        End If

        If txtNoticeNumber.Text <> "" Then
            xw.WriteElementString(strFormName & "NoticeNo", txtNoticeNumber.Text)
        End If

        ' Both dates are written only when their text parses as a date, and are reformatted as
        ' year-month-day with hyphens whatever format the box displays.
        If IsDate(txtRetDate.Text) Then
            xw.WriteElementString(strFormName & "OrigRetFiledDate", Format(CDate(txtRetDate.Text), "yyyy-MM-dd"))
        End If
        If IsDate(mskNoticeDate.Text) Then
            xw.WriteElementString(strFormName & "NoticeDateUnderSec", Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
        End If

        ' Closes FilingStatus. The income-and-deductions block that follows holds most of the
        ' figures, and it stays open until after the exempt-income section.
        xw.WriteEndElement()

        '----------- ITR1_IncomeDeductions----------------------
        '----------- Changed on 13-Jul-2016 ---------------------
        xw.WriteStartElement(strFormName & "ITR1_IncomeDeductions")
        ' Gross salary is summed here from the three component boxes instead of being read from a
        ' total box: 500000 + 20000 + 0 gives 520000. The Double sum is turned into text
        ' implicitly, so a fractional entry produces a decimal in the output.
        xw.WriteElementString(strFormName & "GrossSalary", Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text))
        '---------- End on 13-Jul-2016---------------------------------------------------

        xw.WriteElementString(strFormName & "Salary", Val(txtSal.Text))
        xw.WriteElementString(strFormName & "PerquisitesValue", Val(txtSalPer.Text))
        xw.WriteElementString(strFormName & "ProfitsInSalary", Val(txtSalLieu.Text))

        ' The wrapper, its rows and TotalAllwncExemptUs10 are written only when the allowance grid
        ' has data; otherwise none of them appears.
        If sprSalAllowance_Sheet1.NonEmptyRowCount > 0 Then
            xw.WriteStartElement(strFormName & "AllwncExemptUs10")

            ' Reads rows 0 through NonEmptyRowCount-1 in order, treating the first rows of the
            ' sheet as the filled ones.
            For iCtr = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
                xw.WriteStartElement(strFormName & "AllwncExemptUs10Dtls")
                ' A code cell whose text starts with "Sec" (a case-sensitive test) is written as
                ' its own nature code. Any other entry, a blank one included, is sent as "OTH"
                ' with the free-text description from column 1. The amount always comes from
                ' column 2.
                If sprSalAllowance_Sheet1.Cells(iCtr, 0).Text.StartsWith("Sec") Then 'change on 3-May-2016 from (,3) to (,0)
                    xw.WriteElementString(strFormName & "SalNatureDesc", sprSalAllowance_Sheet1.Cells(iCtr, 0).Value) 'change on 3-May-2016 from (,3) to (,0)
                Else
                    xw.WriteElementString(strFormName & "SalNatureDesc", "OTH")
                    xw.WriteElementString(strFormName & "SalOthNatOfInc", sprSalAllowance_Sheet1.Cells(iCtr, 1).Text) ' change from (,4) to (,1)
                End If
                xw.WriteElementString(strFormName & "SalOthAmount", Val(sprSalAllowance_Sheet1.Cells(iCtr, 2).Value)) 'change from (,5) to (,2)
                xw.WriteEndElement()
            Next

            ' The total is copied from txtSalAllow, not summed from the rows above, so it only
            ' matches the rows if the form has already added them up.
            xw.WriteElementString(strFormName & "TotalAllwncExemptUs10", Val(txtSalAllow.Text))
            xw.WriteEndElement()
        End If

        ' Net salary and income from salary are copied from their boxes. The Section 16 total is
        ' summed here from its three parts: 50000 + 0 + 2500 gives 52500, and the three parts are
        ' then written separately after it.
        xw.WriteElementString(strFormName & "NetSalary", Val(txtSalNet.Text))
        xw.WriteElementString(strFormName & "DeductionUs16", Val(txtSal16iaDed.Text) + Val(txtSal16iiDed.Text) + Val(txtSal16iiiDed.Text))
        xw.WriteElementString(strFormName & "DeductionUs16ia", Val(txtSal16iaDed.Text))
        xw.WriteElementString(strFormName & "EntertainmentAlw16ii", Val(txtSal16iiDed.Text))
        xw.WriteElementString(strFormName & "ProfessionalTaxUs16iii", Val(txtSal16iiiDed.Text))
        xw.WriteElementString(strFormName & "IncomeFromSal", Val(txtSalIncome.Text))

        'changed on 26-May-2016
        If Val(txtHouseIncome.Text) <> 0 Or Val(txtHPRent.Text) <> 0 Or Val(txtHPMuncipal.Text) <> 0 Or Val(txtHPAnnu.Text) <> 0 Or Val(txtHP30.Text) <> 0 Or Val(txtHpInterest.Text) <> 0 Then
            ' This block runs only when at least one of income, rent, municipal tax, annual value,
            ' standard deduction or interest is nonzero; a negative entry also counts. The
            ' unrealised-rent box is not part of that test, so a value only there is not exported.
            ' An empty type combo gives an empty TypeOfHP; otherwise its first character is used,
            ' and the empty check is what keeps Substring from failing.
            If cboHPType.Text = "" Then
                xw.WriteElementString(strFormName & "TypeOfHP", "")
            Else
                xw.WriteElementString(strFormName & "TypeOfHP", cboHPType.Text.Substring(0, 1))
            End If
            xw.WriteElementString(strFormName & "GrossRentReceived", Val(txtHPRent.Text))
            xw.WriteElementString(strFormName & "TaxPaidlocalAuth", Val(txtHPMuncipal.Text))
            xw.WriteElementString(strFormName & "AnnualValue", Val(txtHPAnnu.Text))
            xw.WriteElementString(strFormName & "StandardDeduction", Val(txtHP30.Text))
            xw.WriteElementString(strFormName & "InterestPayable", Val(txtHpInterest.Text))
            xw.WriteElementString(strFormName & "ArrearsUnrealizedRentRcvd", Val(txtHPUnrealiseRent.Text))
        End If
        ' The house-property total is always written, as 0 when blank, even when the detail block
        ' above was skipped.
        xw.WriteElementString(strFormName & "TotalIncomeOfHP", Val(txtHouseIncome.Text))

        ' The other-sources total is written before its detail rows and is taken from the box, not
        ' summed from the grid.
        xw.WriteElementString(strFormName & "IncomeOthSrc", Val(txtOtherIncome.Text))
        If sprOS_Sheet1.NonEmptyRowCount > 0 Then
            xw.WriteStartElement(strFormName & "OthersInc")

            For iCtr = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
                xw.WriteStartElement(strFormName & "OthersIncDtlsOthSrc")
                ' The test compares the cell's Value object, so the row keeps its own code unless
                ' the cell holds exactly "OTH". An OTH row adds the description from column 1. An
                ' empty code cell is therefore not turned into OTH, unlike the allowance grid.
                If (sprOS_Sheet1.Cells(iCtr, 0).Value <> "OTH") Then
                    xw.WriteElementString(strFormName & "OthSrcNatureDesc", sprOS_Sheet1.Cells(iCtr, 0).Value)
                Else
                    xw.WriteElementString(strFormName & "OthSrcNatureDesc", "OTH")
                    xw.WriteElementString(strFormName & "OthSrcOthNatOfInc", sprOS_Sheet1.Cells(iCtr, 1).Text)
                End If

                xw.WriteElementString(strFormName & "OthSrcOthAmount", Val(sprOS_Sheet1.Cells(iCtr, 2).Value))
                xw.WriteEndElement()
            Next
            xw.WriteEndElement()
        End If

        ' Always written, as 0 when the box is blank, before the gross total income.
        xw.WriteElementString(strFormName & "DeductionUs57iia", Val(txtDed57iia.Text))
        '------------------------------
        xw.WriteElementString(strFormName & "GrossTotIncome", Val(txtGrossTotalIncome.Text))
        ' The same Yes/No combo later decides whether Schedule DI gets any content. The flag and
        ' that schedule stay consistent only because both read this one control.
        xw.WriteElementString(strFormName & "DepPayInvClmUndDednVIA", IIf(cboDepPayInvClmUndDednVIA.Text = "Yes", "Y", "N"))
        ' First set of Chapter VI-A figures. Each section code below is looked up by exact text in
        ' column 0 of the deduction grid, and its column-1 amount is written. Element order
        ' follows these blocks, not the grid rows: a grid holding 80D = 25000 above 80C = 150000
        ' still gives Section80C 150000 first, then Section80CCC 0, and so on, with Section80D
        ' 25000 in its own slot.
        xw.WriteStartElement(strFormName & "UsrDeductUndChapVIA")

        ' blnFlag records whether the current code was found. It must be reset to False before
        ' each search, or a hit for one code would suppress the 0 default for the next.
        Dim blnFlag As Boolean = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' A match does not end the scan, so two rows with the same code produce two elements
            ' with the same name. A code with no row gets a single element holding 0.
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80C") Then  ' 80
                    ' The element name is built from the cell text, which equals the literal just
                    ' tested, so the name here is always Section80C.
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        ' The default 0 is written only after the whole grid has been scanned without a match, so
        ' it can never appear alongside a found value.
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80C", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80CCC") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCC", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                ' Multi-word codes like this must match the grid text exactly, case included, or
                ' the row is ignored and 0 is written instead.
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80CCDEmployeeOrSE") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCDEmployeeOrSE", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                ' Same lookup for the 80CCD1B code, again reading column 1.
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80CCD1B") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCD1B", 0)


        ' --------- Start of changes on 5-Jul-2016 for ITR Form Ver 2.0-------------------
        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                ' The employer-contribution code has its own block, placed after 80CCD1B and
                ' before 80D in the output order.
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80CCDEmployer") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCDEmployer", 0)
        ' --------- End of change on 5-Jul-2016 for ITR Form Ver 2.0-------------------


        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                ' Health-related amount. The detailed breakdown for this section is written
                ' separately in the Schedule80D block further down, from its own text boxes.
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80D") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80D", 0)

        'changed on 26-May-2016
        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80DD") Then  ' 80
                    ' For 80DD a companion UsrType element is written just before the amount, from
                    ' the trimmed column-3 text converted by get80DDUserTypeInt. When no 80DD row
                    ' exists, only the 0 amount is written, with no UsrType element.
                    xw.WriteElementString(strFormName & "Section80DDUsrType", get80DDUserTypeInt(Trim(sprDeduction_Sheet1.Cells(iCtr, 3).Text)))
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80DD", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80DDB") Then  ' 80
                    ' Same pairing as 80DD, using get80DDBUserTypeInt on column 3. The type
                    ' element appears only for a matching row.
                    xw.WriteElementString(strFormName & "Section80DDBUsrType", get80DDBUserTypeInt(Trim(sprDeduction_Sheet1.Cells(iCtr, 3).Text)))
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80DDB", 0)

        'changed on 26-May-2016
        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                ' Column 1 again supplies the amount; a blank amount cell gives 0 through Val.
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80E") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80E", 0)

        'changed on 26-May-2016
        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80EE") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80EE", 0)

        'changed on 26-May-2016
        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                ' Codes that share a stem, such as 80E, 80EE, 80EEA and 80EEB, are told apart only
                ' by exact equality, so a longer code never matches a shorter one's block.
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80EEA") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80EEA", 0)

        'changed on 26-May-2016
        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80EEB") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80EEB", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                ' Only the summary amount is written in this set. The donee-level details go to
                ' Schedule80G, which has its own totals.
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80G") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80G", 0)

        'changed on 26-May-2016
        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80GG") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80GG", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80GGA") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80GGA", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80GGC") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80GGC", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80U") Then  ' 80
                    ' For 80U, as for 80DD and 80DDB, the column-3 type converted by
                    ' get80UUserTypeInt comes just before the amount, and only when a matching row
                    ' exists.
                    xw.WriteElementString(strFormName & "Section80UUsrType", get80UUserTypeInt(Trim(sprDeduction_Sheet1.Cells(iCtr, 3).Text)))
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80U", 0)

        '' added on 13-Aug-2019
        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                ' The 80TTA and 80TTB blocks come last in this set, after 80U.
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80TTA") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80TTA", 0)


        'Changes done in current type 1.30 2019
        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80TTB") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80TTB", 0)

        ' The total for this set is copied from txtDeduction, not summed from the elements above,
        ' so the two agree only if the form has already added them up.
        xw.WriteElementString(strFormName & "TotalChapVIADeductions", Val(txtDeduction.Text))
        ' Closes the first set; the second set below is a sibling element.
        xw.WriteEndElement()

        '-----------01-May-2016 -----------------
        blnFlag = False
        ' The second set repeats the same section order over the same grid but takes amounts from
        ' column 2, and writes no UsrType elements. A row 80C / 150000 / 100000 gives 150000 in
        ' the first set and 100000 here.
        xw.WriteStartElement(strFormName & "DeductUndChapVIA")
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80C") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80C", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80CCC") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCC", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80CCDEmployeeOrSE") Then  ' 80
                    ' Same code text as in the first set; only the source column differs.
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCDEmployeeOrSE", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80CCD1B") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCD1B", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80CCDEmployer") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCDEmployer", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80D") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80D", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                ' Only the amount is written for 80DD in this set; its type element appears in the
                ' first set alone.
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80DD") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80DD", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80DDB") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80DDB", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80E") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80E", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80EE") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80EE", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80EEA") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80EEA", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80EEB") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80EEB", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80G") Then  ' 80
                    ' As in the first set, duplicate 80G rows each produce their own element here.
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80G", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80GG") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80GG", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80GGA") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80GGA", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80GGC") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80GGC", 0)

        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80U") Then  ' 80
                    ' No 80U type element in this set; the amount comes from column 2.
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80U", 0)

        '     Newly ADD
        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(iCtr, 0).Text <> "" Then
                If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80TTA") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                End If
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80TTA", 0)

        ' ADDED  for current ITR Form Version 1.3 2018-19
        blnFlag = False
        For iCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Unlike the earlier scans, this one has no empty-text check. The result is the same,
            ' because an empty cell can never equal "80TTB".
            If (sprDeduction_Sheet1.Cells(iCtr, 0).Text = "80TTB") Then  ' 80
                xw.WriteElementString(strFormName & "Section" & sprDeduction_Sheet1.Cells(iCtr, 0).Text, Val(sprDeduction_Sheet1.Cells(iCtr, 2).Value))
                blnFlag = True
            End If
        Next
        If blnFlag = False Then xw.WriteElementString(strFormName & "Section80TTB", 0)
        ' Cleared again here, although Schedule DI below resets the flag itself before each
        ' search.
        blnFlag = False


        ' The second set's total comes from a different box, txtTotalDeduction, so the two totals
        ' can differ as the form computes them.
        xw.WriteElementString(strFormName & "TotalChapVIADeductions", Val(txtTotalDeduction.Text))
        xw.WriteEndElement()

        ' Total income is copied as displayed; nothing is recomputed from the figures above.
        xw.WriteElementString(strFormName & "TotalIncome", Val(txtTotalIncome.Text))

        '---- Changes done in Form_ITR1 Version 2.0 on 28-Apr-2016 -------------
        If sprExemptIncome_Sheet1.NonEmptyRowCount > 0 Then
            ' Exempt income is written only when its grid has data. A code cell starting with
            ' "Sec", or reading exactly "Agriculture Income", keeps its own code. Anything else
            ' becomes OTH with the description from column 1, and the amount comes from column 2.
            xw.WriteStartElement(strFormName & "ExemptIncAgriOthUs10")

            For iCtr = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                xw.WriteStartElement(strFormName & "ExemptIncAgriOthUs10Dtls")
                If sprExemptIncome_Sheet1.Cells(iCtr, 0).Text.StartsWith("Sec") Or sprExemptIncome_Sheet1.Cells(iCtr, 0).Text = "Agriculture Income" Then
                    xw.WriteElementString(strFormName & "NatureDesc", sprExemptIncome_Sheet1.Cells(iCtr, 0).Value)
                Else
                    xw.WriteElementString(strFormName & "NatureDesc", "OTH")
                    xw.WriteElementString(strFormName & "OthNatOfInc", sprExemptIncome_Sheet1.Cells(iCtr, 1).Text)
                End If
                xw.WriteElementString(strFormName & "OthAmount", Val(sprExemptIncome_Sheet1.Cells(iCtr, 2).Value))
                xw.WriteEndElement()
            Next
            ' The exempt-income total comes from txtExemptOth, not from the rows.
            xw.WriteElementString(strFormName & "ExemptIncAgriOthUs10Total", Val(txtExemptOth.Text))
            xw.WriteEndElement()
        End If

        ' Closes ITR1_IncomeDeductions. It therefore also contains both deduction sets,
        ' TotalIncome and the exempt-income section.
        xw.WriteEndElement()

        '----------- ITR1_TaxComputation----------------------
        xw.WriteStartElement(strFormName & "ITR1_TaxComputation")
        ' Every tax-computation figure is copied from its box as displayed; blanks give 0 and
        ' nothing is recalculated here.
        xw.WriteElementString(strFormName & "TotalTaxPayable", Val(txtTaxPayableIncome.Text))
        xw.WriteElementString(strFormName & "Rebate87A", Val(txt87A.Text))
        xw.WriteElementString(strFormName & "TaxPayableOnRebate", Val(txtTaxPayableAfterRebate.Text)) ' Changed code on 30-Apr-2016
        xw.WriteElementString(strFormName & "EducationCess", Val(txtEducationCess.Text))
        xw.WriteElementString(strFormName & "GrossTaxLiability", Val(txtTaxPlusSCEduCess.Text))
        xw.WriteElementString(strFormName & "Section89", Val(txtRelief89.Text))
        xw.WriteElementString(strFormName & "NetTaxLiability", Val(txtBalanceTaxPayable.Text))
        ' The interest total is written before the breakdown element that follows it.
        xw.WriteElementString(strFormName & "TotalIntrstPay", Val(txtTotIntrstPayable.Text))

        xw.WriteStartElement(strFormName & "IntrstPay")
        xw.WriteElementString(strFormName & "IntrstPayUs234A", Val(txtInterest234A.Text))
        xw.WriteElementString(strFormName & "IntrstPayUs234B", Val(txtInterest234B.Text))
        xw.WriteElementString(strFormName & "IntrstPayUs234C", Val(txtInterest234C.Text))
        ' The late filing fee sits inside the interest breakdown alongside the three interest
        ' amounts.
        xw.WriteElementString(strFormName & "LateFilingFee234F", Val(txtInterest234F.Text))
        xw.WriteEndElement()

        ' Written after the breakdown closes, and still inside ITR1_TaxComputation.
        xw.WriteElementString(strFormName & "TotTaxPlusIntrstPay", Val(txtTotTxplsIntrst.Text))
        xw.WriteEndElement()

        '---------- Tax Paid ------------------------
        xw.WriteStartElement(strFormName & "TaxPaid")
        ' The individual payment kinds are nested one level deeper than the balance payable
        ' written after them.
        xw.WriteStartElement(strFormName & "TaxesPaid")
        xw.WriteElementString(strFormName & "AdvanceTax", Val(txtAdvTaxPaid.Text))
        xw.WriteElementString(strFormName & "TDS", Val(txtTDSPaid.Text))
        xw.WriteElementString(strFormName & "TCS", Val(txtTCSPaid.Text))
        xw.WriteElementString(strFormName & "SelfAssessmentTax", Val(txtSATaxPaid.Text))
        xw.WriteElementString(strFormName & "TotalTaxesPaid", Val(txtTotalTaxPaid.Text))
        xw.WriteEndElement()

        xw.WriteElementString(strFormName & "BalTaxPayable", Val(txtTaxPayable.Text))
        xw.WriteEndElement()

        '---------- Refund -----------------------
        xw.WriteStartElement(strFormName & "Refund")
        ' The refund amount comes first, then the bank accounts as its sibling.
        xw.WriteElementString(strFormName & "RefundDue", Val(txtRefund.Text))
        ' BankAccountDtls is always written, and is left empty when the bank grid has no rows.
        xw.WriteStartElement(strFormName & "BankAccountDtls")
        ' Bank grid columns: 0 IFSC, upper-cased; 1 bank name; 2 account number; 3 a Yes/No refund
        ' choice. Rows are read in grid order.
        For iRow As Short = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            xw.WriteStartElement(strFormName & "AddtnlBankDetails")
            xw.WriteElementString(strFormName & "IFSCCode", UCase(sprSchBA_Sheet1.Cells(iRow, 0).Text))
            xw.WriteElementString(strFormName & "BankName", sprSchBA_Sheet1.Cells(iRow, 1).Text)
            xw.WriteElementString(strFormName & "BankAccountNo", sprSchBA_Sheet1.Cells(iRow, 2).Text)
            ' Writes lowercase "true" or "false" instead of the Y/N used elsewhere. Any text other
            ' than exactly "Yes" gives "false".
            xw.WriteElementString(strFormName & "UseForRefund", IIf(sprSchBA_Sheet1.Cells(iRow, 3).Text = "Yes", "true", "false"))
            xw.WriteEndElement()
        Next
        xw.WriteEndElement()
        xw.WriteEndElement()

        '---------- Schedule DI ------------------------
        xw.WriteStartElement(strFormName & "ScheduleDI")

        ' The ScheduleDI wrapper is always written, but its two sets appear only when the
        ' investment flag above is "Yes". Otherwise an empty ScheduleDI element is produced.
        If cboDepPayInvClmUndDednVIA.Text = "Yes" Then
            ' First DI set, with amounts from column 1 of the DI grid in a fixed order of codes.
            ' Unlike the deduction-grid scans, each search stops at the first matching row, so a
            ' duplicated code contributes only its first row. Neither DI set has entries for 80U,
            ' 80TTA or 80TTB.
            xw.WriteStartElement(strFormName & "InvstDpstPymntDtlSysCalc")
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                ' No empty-text check is needed; a blank code cell never equals a literal.
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80C") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80C", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80CCC") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCC", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80CCDEmployeeOrSE") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCDEmployeeOrSE", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80CCD1B") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCD1B", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80CCDEmployer") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCDEmployer", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80D") Then  ' 80
                    ' As with every DI search, a missing code still yields its element with 0, so
                    ' this set always lists the same codes in the same order.
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80D", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80DD") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80DD", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80DDB") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80DDB", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80E") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80E", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80EE") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80EE", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80EEA") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80EEA", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80EEB") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80EEB", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80G") Then  ' 80
                    ' Exit For makes the first matching row win, even when later rows hold the
                    ' same code.
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80G", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80GG") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80GG", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80GGA") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80GGA", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80GGC") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 1).Value))  ' changed from ,2 to (, 1)
                    blnFlag = True
                    Exit For
                End If
            Next
            ' After this last code the set's total is written from txtEligibleAmountDedTotal, not
            ' summed from the elements above.
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80GGC", 0)

            '-------Added on 1-Jul-2016 for ITR Form  V2.0-------

            xw.WriteElementString(strFormName & "EligibleAmountDedTotal", Val(txtEligibleAmountDedTotal.Text))
            '-------Ended on 1-Jul-2016  for ITR Form  V2.0-------

            '''' End of change---------------------------------
            xw.WriteEndElement()

            '-----------------------------------------------
            xw.WriteStartElement(strFormName & "InvstDpstPymntDtlUsr")
            ' Second DI set, in its own element, with the same codes and order but amounts from
            ' column 2. Its total later comes from txtDednAttrInvstExpndTotal.
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80C") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80C", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80CCC") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCC", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80CCDEmployeeOrSE") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCDEmployeeOrSE", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80CCD1B") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCD1B", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80CCDEmployer") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80CCDEmployer", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80D") Then  ' 80
                    ' Same first-match rule as the first DI set; column 2 supplies the amount.
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80D", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80DD") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80DD", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80DDB") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80DDB", 0)
            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80E") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80E", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80EE") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80EE", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80EEA") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80EEA", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80EEB") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80EEB", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80G") Then  ' 80
                    ' The 80G entry is followed by 80GG, 80GGA and 80GGC before the total.
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80G", 0)

            'changed on 26-May-2016
            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80GG") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80GG", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80GGA") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80GGA", 0)

            blnFlag = False
            For iCtr = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
                If (sprSchDI_Sheet1.Cells(iCtr, 0).Text = "80GGC") Then  ' 80
                    xw.WriteElementString(strFormName & "Section" & sprSchDI_Sheet1.Cells(iCtr, 0).Text, Val(sprSchDI_Sheet1.Cells(iCtr, 2).Value))
                    blnFlag = True
                    Exit For
                End If
            Next
            If blnFlag = False Then xw.WriteElementString(strFormName & "Section80GGC", 0)

            '-------Added on 1-Jul-2016 for ITR Form  V2.0-------
            xw.WriteElementString(strFormName & "DednAttrInvstExpndTotal", Val(txtDednAttrInvstExpndTotal.Text))
            '-------Ended on 1-Jul-2016  for ITR Form  V2.0-------

            xw.WriteEndElement()

        End If

        ' Closes ScheduleDI whether or not the two sets were written.
        xw.WriteEndElement()

        '------- End of Schedule DI --------------------------
        '------- Schedule 80G ----------------------------------


        If Val(txtTotalDonat80G.Text) > 0 Or Val(txtTotEligibleDonat80G.Text) > 0 Then
            ' Schedule80G is written only when the total donations box or the total eligible box
            ' is positive. If both are zero or blank, all four donation grids are skipped even
            ' when they hold rows. Inside, each grid is written only when it has data.
            xw.WriteStartElement(strFormName & "Schedule80G")
            ' Columns shared by the four donation grids: 0 donee name, 1 address, 2 city, 3 state,
            ' 4 PIN, 5 PAN, 6 cash, 7 other mode, 8 total, 9 eligible. PAN is written before the
            ' address block, so the output order differs from the column order.
            If spr80GA_Sheet1.NonEmptyRowCount > 0 Then
                xw.WriteStartElement(strFormName & "Don100Percent")
                For iCtr = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                    xw.WriteStartElement(strFormName & "DoneeWithPan")
                    xw.WriteElementString(strFormName & "DoneeWithPanName", spr80GA_Sheet1.Cells(iCtr, 0).Text)
                    xw.WriteElementString(strFormName & "DoneePAN", spr80GA_Sheet1.Cells(iCtr, 5).Text)
                    xw.WriteStartElement(strFormName & "AddressDetail")
                    xw.WriteElementString(strFormName & "AddrDetail", spr80GA_Sheet1.Cells(iCtr, 1).Text)
                    xw.WriteElementString(strFormName & "CityOrTownOrDistrict", spr80GA_Sheet1.Cells(iCtr, 2).Text)
                    ' The donee state goes through the same EncodeState mapping as the filer's own
                    ' state.
                    xw.WriteElementString(strFormName & "StateCode", EncodeState(spr80GA_Sheet1.Cells(iCtr, 3).Text))
                    'changed on 13-aug-2019
                    xw.WriteElementString(strFormName & "PinCode", spr80GA_Sheet1.Cells(iCtr, 4).Value)
                    xw.WriteEndElement()

                    xw.WriteElementString(strFormName & "DonationAmtCash", Val(spr80GA_Sheet1.Cells(iCtr, 6).Value))
                    xw.WriteElementString(strFormName & "DonationAmtOtherMode", Val(spr80GA_Sheet1.Cells(iCtr, 7).Value))
                    xw.WriteElementString(strFormName & "DonationAmt", Val(spr80GA_Sheet1.Cells(iCtr, 8).Value))
                    xw.WriteElementString(strFormName & "EligibleDonationAmt", Val(spr80GA_Sheet1.Cells(iCtr, 9).Value))
                    xw.WriteEndElement()

                Next
                ' The grid's four totals come from text boxes, not from summing the rows written
                ' above.
                xw.WriteElementString(strFormName & "TotDon100PercentCash", Val(txtCashDonationA.Text))
                xw.WriteElementString(strFormName & "TotDon100PercentOtherMode", Val(txtOthDonationA.Text))
                xw.WriteElementString(strFormName & "TotDon100Percent", Val(txtAmtDonationA.Text))
                xw.WriteElementString(strFormName & "TotEligibleDon100Percent", Val(txtELgAmtDonationA.Text))
                xw.WriteEndElement()
            End If

            ' Same column layout as the first grid; only the wrapper and total element names
            ' differ.
            If spr80GB_Sheet1.NonEmptyRowCount > 0 Then
                xw.WriteStartElement(strFormName & "Don50PercentNoApprReqd")
                For iCtr = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                    xw.WriteStartElement(strFormName & "DoneeWithPan")
                    xw.WriteElementString(strFormName & "DoneeWithPanName", spr80GB_Sheet1.Cells(iCtr, 0).Text)
                    xw.WriteElementString(strFormName & "DoneePAN", spr80GB_Sheet1.Cells(iCtr, 5).Text)
                    xw.WriteStartElement(strFormName & "AddressDetail")
                    xw.WriteElementString(strFormName & "AddrDetail", spr80GB_Sheet1.Cells(iCtr, 1).Text)
                    xw.WriteElementString(strFormName & "CityOrTownOrDistrict", spr80GB_Sheet1.Cells(iCtr, 2).Text)
                    xw.WriteElementString(strFormName & "StateCode", EncodeState(spr80GB_Sheet1.Cells(iCtr, 3).Text))
                    xw.WriteElementString(strFormName & "PinCode", spr80GB_Sheet1.Cells(iCtr, 4).Value)
                    xw.WriteEndElement()
                    xw.WriteElementString(strFormName & "DonationAmtCash", Val(spr80GB_Sheet1.Cells(iCtr, 6).Value))
                    xw.WriteElementString(strFormName & "DonationAmtOtherMode", Val(spr80GB_Sheet1.Cells(iCtr, 7).Value))
                    xw.WriteElementString(strFormName & "DonationAmt", Val(spr80GB_Sheet1.Cells(iCtr, 8).Value))
                    xw.WriteElementString(strFormName & "EligibleDonationAmt", Val(spr80GB_Sheet1.Cells(iCtr, 9).Value))
                    xw.WriteEndElement()
                Next
                xw.WriteElementString(strFormName & "TotDon50PercentNoApprReqdCash", Val(txtCashDonationB.Text))
                xw.WriteElementString(strFormName & "TotDon50PercentNoApprReqdOtherMode", Val(txtOthDonationB.Text))
                xw.WriteElementString(strFormName & "TotDon50PercentNoApprReqd", Val(txtAmtDonationB.Text))
                xw.WriteElementString(strFormName & "TotEligibleDon50Percent", Val(txtELgAmtDonationB.Text))
                xw.WriteEndElement()
            End If

            ' Third donation grid, same layout, written only when it has rows.
            If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
                xw.WriteStartElement(strFormName & "Don100PercentApprReqd")

                For iCtr = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                    xw.WriteStartElement(strFormName & "DoneeWithPan")
                    xw.WriteElementString(strFormName & "DoneeWithPanName", spr80GC_Sheet1.Cells(iCtr, 0).Text)
                    xw.WriteElementString(strFormName & "DoneePAN", spr80GC_Sheet1.Cells(iCtr, 5).Text)
                    xw.WriteStartElement(strFormName & "AddressDetail")
                    xw.WriteElementString(strFormName & "AddrDetail", spr80GC_Sheet1.Cells(iCtr, 1).Text)
                    xw.WriteElementString(strFormName & "CityOrTownOrDistrict", spr80GC_Sheet1.Cells(iCtr, 2).Text)
                    xw.WriteElementString(strFormName & "StateCode", EncodeState(spr80GC_Sheet1.Cells(iCtr, 3).Text))
                    xw.WriteElementString(strFormName & "PinCode", spr80GC_Sheet1.Cells(iCtr, 4).Value)
                    xw.WriteEndElement()
                    xw.WriteElementString(strFormName & "DonationAmtCash", Val(spr80GC_Sheet1.Cells(iCtr, 6).Value))
                    xw.WriteElementString(strFormName & "DonationAmtOtherMode", Val(spr80GC_Sheet1.Cells(iCtr, 7).Value))
                    xw.WriteElementString(strFormName & "DonationAmt", Val(spr80GC_Sheet1.Cells(iCtr, 8).Value))
                    xw.WriteElementString(strFormName & "EligibleDonationAmt", Val(spr80GC_Sheet1.Cells(iCtr, 9).Value))
                    xw.WriteEndElement()

                Next
                xw.WriteElementString(strFormName & "TotDon100PercentApprReqdCash", Val(txtCashDonationC.Text))
                xw.WriteElementString(strFormName & "TotDon100PercentApprReqdOtherMode", Val(txtOthDonationC.Text))
                xw.WriteElementString(strFormName & "TotDon100PercentApprReqd", Val(txtAmtDonationC.Text))
                xw.WriteElementString(strFormName & "TotEligibleDon100PercentApprReqd", Val(txtELgAmtDonationC.Text))
                xw.WriteEndElement()
            End If

            ' Fourth donation grid, same layout and rules as the other three.
            If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
                xw.WriteStartElement(strFormName & "Don50PercentApprReqd")

                For iCtr = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                    xw.WriteStartElement(strFormName & "DoneeWithPan")
                    xw.WriteElementString(strFormName & "DoneeWithPanName", spr80GD_Sheet1.Cells(iCtr, 0).Text)
                    xw.WriteElementString(strFormName & "DoneePAN", spr80GD_Sheet1.Cells(iCtr, 5).Text)
                    xw.WriteStartElement(strFormName & "AddressDetail")
                    xw.WriteElementString(strFormName & "AddrDetail", spr80GD_Sheet1.Cells(iCtr, 1).Text)
                    xw.WriteElementString(strFormName & "CityOrTownOrDistrict", spr80GD_Sheet1.Cells(iCtr, 2).Text)
                    xw.WriteElementString(strFormName & "StateCode", EncodeState(spr80GD_Sheet1.Cells(iCtr, 3).Text))
                    xw.WriteElementString(strFormName & "PinCode", spr80GD_Sheet1.Cells(iCtr, 4).Value)
                    xw.WriteEndElement()
                    xw.WriteElementString(strFormName & "DonationAmtCash", Val(spr80GD_Sheet1.Cells(iCtr, 6).Value))
                    xw.WriteElementString(strFormName & "DonationAmtOtherMode", Val(spr80GD_Sheet1.Cells(iCtr, 7).Value))
                    xw.WriteElementString(strFormName & "DonationAmt", Val(spr80GD_Sheet1.Cells(iCtr, 8).Value))
                    xw.WriteElementString(strFormName & "EligibleDonationAmt", Val(spr80GD_Sheet1.Cells(iCtr, 9).Value))
                    xw.WriteEndElement()
                Next
                xw.WriteElementString(strFormName & "TotDon50PercentApprReqdCash", Val(txtCashDonationd.Text))
                xw.WriteElementString(strFormName & "TotDon50PercentApprReqdOtherMode", Val(txtOthDonationD.Text))
                xw.WriteElementString(strFormName & "TotDon50PercentApprReqd", Val(txtAmtDonationD.Text))
                xw.WriteElementString(strFormName & "TotEligibleDon50PercentApprReqd", Val(txtELgAmtDonationD.Text))
                xw.WriteEndElement()
            End If
            ' The overall totals come from the same two boxes that decide above whether the
            ' schedule is written at all, plus the cash and other-mode boxes.
            xw.WriteElementString(strFormName & "TotalDonationsUs80GCash", Val(txtTotalCashDonat80G.Text))
            xw.WriteElementString(strFormName & "TotalDonationsUs80GOtherMode", Val(txtTotalOthDonat80G.Text))
            xw.WriteElementString(strFormName & "TotalDonationsUs80G", Val(txtTotalDonat80G.Text))
            xw.WriteElementString(strFormName & "TotalEligibleDonationsUs80G", Val(txtTotEligibleDonat80G.Text))
            xw.WriteEndElement()

        End If

        'Added on 30-Apr-2016 for Schedule 80GGA
        If spr80GGA_Sheet1.NonEmptyRowCount > 0 Then
            ' The 80GGA schedule depends only on its grid having rows, not on any total. Its
            ' columns sit one place to the right of the 80G grids: 0 clause, 1 name, 2 address, 3
            ' city, 4 state, 5 PIN (display text here), 6 PAN, 7 cash, 8 other mode, 9 total, 10
            ' eligible.
            xw.WriteStartElement(strFormName & "Schedule80GGA")
            For iCtr = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
                xw.WriteStartElement(strFormName & "DonationDtlsSciRsrchRuralDev")
                ' The clause comes from the cell's Value object, so it is written as stored, not
                ' as formatted text.
                xw.WriteElementString(strFormName & "RelevantClauseUndrDedClaimed", spr80GGA_Sheet1.Cells(iCtr, 0).Value)
                xw.WriteElementString(strFormName & "NameOfDonee", spr80GGA_Sheet1.Cells(iCtr, 1).Text)
                xw.WriteStartElement(strFormName & "AddressDetail")
                xw.WriteElementString(strFormName & "AddrDetail", spr80GGA_Sheet1.Cells(iCtr, 2).Text)
                xw.WriteElementString(strFormName & "CityOrTownOrDistrict", spr80GGA_Sheet1.Cells(iCtr, 3).Text)
                xw.WriteElementString(strFormName & "StateCode", EncodeState(spr80GGA_Sheet1.Cells(iCtr, 4).Text))
                xw.WriteElementString(strFormName & "PinCode", spr80GGA_Sheet1.Cells(iCtr, 5).Text)
                xw.WriteEndElement()
                xw.WriteElementString(strFormName & "DoneePAN", spr80GGA_Sheet1.Cells(iCtr, 6).Text)
                xw.WriteElementString(strFormName & "DonationAmtCash", Val(spr80GGA_Sheet1.Cells(iCtr, 7).Value))
                xw.WriteElementString(strFormName & "DonationAmtOtherMode", Val(spr80GGA_Sheet1.Cells(iCtr, 8).Value))
                xw.WriteElementString(strFormName & "DonationAmt", Val(spr80GGA_Sheet1.Cells(iCtr, 9).Value))
                xw.WriteElementString(strFormName & "EligibleDonationAmt", Val(spr80GGA_Sheet1.Cells(iCtr, 10).Value))
                xw.WriteEndElement()
            Next
            ' The four 80GGA totals are copied from boxes, not summed from the rows.
            xw.WriteElementString(strFormName & "TotalDonationAmtCash80GGA", Val(txt80GGACash.Text))
            xw.WriteElementString(strFormName & "TotalDonationAmtOtherMode80GGA", Val(txt80GGAOthMode.Text))
            xw.WriteElementString(strFormName & "TotalDonationsUs80GGA", Val(txt80GGADonation.Text))
            xw.WriteElementString(strFormName & "TotalEligibleDonationAmt80GGA", Val(txt80GGAEligibleDon.Text))
            xw.WriteEndElement()
        End If
        '-------Added on 1-Jul-2016 for ITR Form  V2.0-------
        xw.WriteStartElement(strFormName & "Schedule80D")
        ' Schedule80D and its single child are written unconditionally, so every file carries
        ' these health-deduction figures, with 0 wherever a box is blank.
        xw.WriteStartElement(strFormName & "Sec80DSelfFamSrCtznHealth")
        ' "Yes" maps to Y and "No" to N. Any other text, including an empty combo, maps to S here
        ' and to P for the parents flag below.
        If cboSeniorCitizenFlag.Text = "Yes" Then
            xw.WriteElementString(strFormName & "SeniorCitizenFlag", "Y")
        ElseIf cboSeniorCitizenFlag.Text = "No" Then
            xw.WriteElementString(strFormName & "SeniorCitizenFlag", "N")
        Else
            xw.WriteElementString(strFormName & "SeniorCitizenFlag", "S")
        End If
        xw.WriteElementString(strFormName & "SelfAndFamily", Val(txtSelfAndFamily.Text))
        xw.WriteElementString(strFormName & "HealthInsPremSlfFam", Val(txtHealthInsPremSlfFam.Text))
        xw.WriteElementString(strFormName & "PrevHlthChckUpSlfFam", Val(txtPrevHlthChckUpSlfFam.Text))
        xw.WriteElementString(strFormName & "SelfAndFamilySeniorCitizen", Val(txtSelfAndFamilySeniorCitizen.Text))
        xw.WriteElementString(strFormName & "HlthInsPremSlfFamSrCtzn", Val(txtHlthInsPremSlfFamSrCtzn.Text))
        xw.WriteElementString(strFormName & "PrevHlthChckUpSlfFamSrCtzn", Val(txtPrevHlthChckUpSlfFamSrCtzn.Text))
        xw.WriteElementString(strFormName & "MedicalExpSlfFamSrCtzn", Val(txtMedicalExpSlfFamSrCtzn.Text))
        If cboParentsSeniorCitizenFlag.Text = "Yes" Then
            xw.WriteElementString(strFormName & "ParentsSeniorCitizenFlag", "Y")
        ElseIf cboParentsSeniorCitizenFlag.Text = "No" Then
            xw.WriteElementString(strFormName & "ParentsSeniorCitizenFlag", "N")

        Else
            xw.WriteElementString(strFormName & "ParentsSeniorCitizenFlag", "P")
        End If
        xw.WriteElementString(strFormName & "Parents", Val(txtParents.Text))
        xw.WriteElementString(strFormName & "HlthInsPremParents", Val(txtHlthInsPremParents.Text))
        xw.WriteElementString(strFormName & "PrevHlthChckUpParents", Val(txtPrevHlthChckUpParents.Text))
        xw.WriteElementString(strFormName & "ParentsSeniorCitizen", Val(txtParentsSeniorCitizen.Text))
        xw.WriteElementString(strFormName & "HlthInsPremParentsSrCtzn", Val(txtHlthInsPremParentsSrCtzn.Text))
        xw.WriteElementString(strFormName & "PrevHlthChckUpParentsSrCtzn", Val(txtPrevHlthChckUpParentsSrCtzn.Text))
        xw.WriteElementString(strFormName & "MedicalExpParentsSrCtzn", Val(txtMedicalExpParentsSrCtzn.Text))
        ' The eligible amount comes from its own box; the nine figures above it are not added up
        ' here.
        xw.WriteElementString(strFormName & "EligibleAmountOfDedn", Val(txtEligibleAmountOfDedn.Text))
        xw.WriteEndElement()
        xw.WriteEndElement()
        '-------Added on 1-Jul-2016 for ITR Form  V2.0-------

        '------- Schedule TDS --------------------------------
        If sprTDS16AB_Sheet1.NonEmptyRowCount > 0 Then
            ' Salary TDS grid columns: 0 TAN, 1 employer name, 2 income chargeable, 3 tax
            ' deducted. The section appears only when the grid has data.
            xw.WriteStartElement(strFormName & "TDSonSalaries")
            For iCtr = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                xw.WriteStartElement(strFormName & "TDSonSalary")
                xw.WriteStartElement(strFormName & "EmployerOrDeductorOrCollectDetl")
                xw.WriteElementString(strFormName & "TAN", sprTDS16AB_Sheet1.Cells(iCtr, 0).Text)
                xw.WriteElementString(strFormName & "EmployerOrDeductorOrCollecterName", sprTDS16AB_Sheet1.Cells(iCtr, 1).Text)
                xw.WriteEndElement()

                xw.WriteElementString(strFormName & "IncChrgSal", Val(sprTDS16AB_Sheet1.Cells(iCtr, 2).Value))
                xw.WriteElementString(strFormName & "TotalTDSSal", Val(sprTDS16AB_Sheet1.Cells(iCtr, 3).Value))
                xw.WriteEndElement()

            Next
            ' The total comes from txtTotTaxDeductedFrmSal, not from the rows.
            xw.WriteElementString(strFormName & "TotalTDSonSalaries", Val(txtTotTaxDeductedFrmSal.Text))
            xw.WriteEndElement()
        End If

        ' Non-salary TDS grid columns: 0 TAN, 1 deductor name, 2 amount, 3 year, 4 total TDS, 5
        ' amount claimed this year.
        If sprTDS16A_Sheet1.NonEmptyRowCount > 0 Then
            xw.WriteStartElement(strFormName & "TDSonOthThanSals")
            For iCtr = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
                xw.WriteStartElement(strFormName & "TDSonOthThanSal")
                xw.WriteStartElement(strFormName & "EmployerOrDeductorOrCollectDetl")
                xw.WriteElementString(strFormName & "TAN", sprTDS16A_Sheet1.Cells(iCtr, 0).Text)
                xw.WriteElementString(strFormName & "EmployerOrDeductorOrCollecterName", sprTDS16A_Sheet1.Cells(iCtr, 1).Text)
                xw.WriteEndElement()
                xw.WriteElementString(strFormName & "AmtForTaxDeduct", Val(sprTDS16A_Sheet1.Cells(iCtr, 2).Value))
                ' The year is written from the raw cell Value, not through Val, so whatever the
                ' cell stores appears as is.
                xw.WriteElementString(strFormName & "DeductedYr", sprTDS16A_Sheet1.Cells(iCtr, 3).Value)
                xw.WriteElementString(strFormName & "TotTDSOnAmtPaid", Val(sprTDS16A_Sheet1.Cells(iCtr, 4).Value))
                xw.WriteElementString(strFormName & "ClaimOutOfTotTDSOnAmtPaid", Val(sprTDS16A_Sheet1.Cells(iCtr, 5).Value))
                xw.WriteEndElement()
            Next
            xw.WriteElementString(strFormName & "TotalTDSonOthThanSals", Val(txtTotAmtClaimed.Text))
            xw.WriteEndElement()
        End If

        If sprTDS26QC_Sheet1.NonEmptyRowCount > 0 Then
            ' Columns for this grid: 0 tenant PAN, 1 optional Aadhaar (omitted when blank), 2
            ' name, 3 gross receipt, 4 year, 5 TDS deducted, 6 TDS claimed.
            xw.WriteStartElement(strFormName & "ScheduleTDS3Dtls")
            For iCtr = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                xw.WriteStartElement(strFormName & "TDS3Details")
                xw.WriteElementString(strFormName & "PANofTenant", sprTDS26QC_Sheet1.Cells(iCtr, 0).Text)
                If (Not sprTDS26QC_Sheet1.Cells(iCtr, 1).Text = "") Then
                    xw.WriteElementString(strFormName & "AadhaarofTenant", sprTDS26QC_Sheet1.Cells(iCtr, 1).Text)
                End If
                xw.WriteElementString(strFormName & "NameOfTenant", sprTDS26QC_Sheet1.Cells(iCtr, 2).Text)
                xw.WriteElementString(strFormName & "GrsRcptToTaxDeduct", Val(sprTDS26QC_Sheet1.Cells(iCtr, 3).Value))
                ' Unlike the non-salary grid, the year here goes through Val, so "2018-19" becomes
                ' 2018 because parsing stops at the hyphen.
                xw.WriteElementString(strFormName & "DeductedYr", Val(sprTDS26QC_Sheet1.Cells(iCtr, 4).Value))
                xw.WriteElementString(strFormName & "TDSDeducted", Val(sprTDS26QC_Sheet1.Cells(iCtr, 5).Value))
                xw.WriteElementString(strFormName & "TDSClaimed", Val(sprTDS26QC_Sheet1.Cells(iCtr, 6).Value))
                xw.WriteEndElement()
            Next
            ' The total comes from txtTDS26QC, not from the rows.
            xw.WriteElementString(strFormName & "TotalTDS3Details", Val(txtTDS26QC.Text))
            xw.WriteEndElement()
        End If
        '------- End of Schedule TDS --------------------------
        '------- Schedule TCS --------------------------------
        If sprTCS_Sheet1.NonEmptyRowCount > 0 Then
            ' TCS grid columns: 0 TAN, 1 collector name, 2 amount collected, 3 year (through Val),
            ' 4 total TCS, 5 amount claimed this year.
            xw.WriteStartElement(strFormName & "ScheduleTCS")
            For iCtr = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                xw.WriteStartElement(strFormName & "TCS")
                xw.WriteStartElement(strFormName & "EmployerOrDeductorOrCollectDetl")
                xw.WriteElementString(strFormName & "TAN", sprTCS_Sheet1.Cells(iCtr, 0).Text)
                xw.WriteElementString(strFormName & "EmployerOrDeductorOrCollecterName", sprTCS_Sheet1.Cells(iCtr, 1).Text)
                xw.WriteEndElement()
                xw.WriteElementString(strFormName & "AmtTaxCollected", Val(sprTCS_Sheet1.Cells(iCtr, 2).Value))
                xw.WriteElementString(strFormName & "CollectedYr", Val(sprTCS_Sheet1.Cells(iCtr, 3).Value))
                xw.WriteElementString(strFormName & "TotalTCS", Val(sprTCS_Sheet1.Cells(iCtr, 4).Value))
                xw.WriteElementString(strFormName & "AmtTCSClaimedThisYear", Val(sprTCS_Sheet1.Cells(iCtr, 5).Value))
                xw.WriteEndElement()
            Next
            xw.WriteElementString(strFormName & "TotalSchTCS", Val(txtTotalTCS.Text))
            xw.WriteEndElement()
        End If

        '-------Added on 1-Jul-2016 for ITR Form  V2.0-------
        '-----------13-May-2016----------------------
        If sprTxPayment_Sheet1.NonEmptyRowCount > 0 Then
            ' Tax payment rows are written only when the grid has data. Each row gives a BSR code,
            ' an optional date, a challan serial number and an amount.
            xw.WriteStartElement(strFormName & "TaxPayments")
            For iCtr = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
                xw.WriteStartElement(strFormName & "TaxPayment")
                'added on 3-jul-2018 condition as block code written below new created node
                If blnSaveReturn = True Then
                    xw.WriteElementString(strFormName & "PaymentType", sprTxPayment_Sheet1.Cells(iCtr, 0).Text)
                End If
                xw.WriteElementString(strFormName & "BSRCode", sprTxPayment_Sheet1.Cells(iCtr, 1).Text)
                ' The deposit date is omitted when the cell does not parse as a date, and is
                ' reformatted as year-month-day otherwise.
                If IsDate(sprTxPayment_Sheet1.Cells(iCtr, 2).Text) Then
                    xw.WriteElementString(strFormName & "DateDep", Format(CDate(sprTxPayment_Sheet1.Cells(iCtr, 2).Text), "yyyy-MM-dd"))
                End If
                xw.WriteElementString(strFormName & "SrlNoOfChaln", sprTxPayment_Sheet1.Cells(iCtr, 3).Text)
                xw.WriteElementString(strFormName & "Amt", Val(sprTxPayment_Sheet1.Cells(iCtr, 4).Value))
                xw.WriteEndElement()
            Next
            ' The total comes from txtTotAdvTxAmt, not from summing the payment rows.
            xw.WriteElementString(strFormName & "TotalTaxPayments", Val(txtTotAdvTxAmt.Text))
            xw.WriteEndElement()
        End If
        '-----------13-May-2016----------------------

        '-----------01-May-2016--------------
        xw.WriteStartElement(strFormName & "Verification")
        ' Name, father's name and PAN in the declaration are copied as typed, with no trimming.
        xw.WriteStartElement(strFormName & "Declaration")
        xw.WriteElementString(strFormName & "AssesseeVerName", txtFullName.Text)
        xw.WriteElementString(strFormName & "FatherName", txtFatherName.Text)
        xw.WriteElementString(strFormName & "AssesseeVerPAN", txtVerificationPAN.Text)

        xw.WriteEndElement()

        ' Writes the text before the first hyphen, so "S-Self" gives "S"; a space before the
        ' hyphen would be kept in the output. Text with no hyphen produces an empty element,
        ' unlike the return-code split, which writes the whole text.
        If cboCapacity.Text.Contains("-") Then
            xw.WriteElementString(strFormName & "Capacity", cboCapacity.Text.Split("-")(0))
        Else
            xw.WriteElementString(strFormName & "Capacity", "")
        End If

        xw.WriteElementString(strFormName & "Place", txtFormPlace.Text)
        xw.WriteEndElement()

        '------------------ Changed on 13-Jul-2016 ------------------------------
        If Not txtTRPIDNo.Text = Nothing Then
            ' The test against Nothing treats an empty box the same as Nothing, so the preparer
            ' block appears only when the ID box has text. The name and amount are then written
            ' even when blank.
            xw.WriteStartElement(strFormName & "TaxReturnPreparer")
            xw.WriteElementString(strFormName & "IdentificationNoOfTRP", txtTRPIDNo.Text)
            xw.WriteElementString(strFormName & "NameOfTRP", txtNameOfTRP.Text)
            xw.WriteElementString(strFormName & "ReImbFrmGov", Val(txtTRPAmount.Text))
            xw.WriteEndElement()
        End If
        '------------------ Changed on 13-Jul-2016 ------------------------------

        xw.WriteEndElement() ' for ITR1 
        ' Closes the root. WriteEndDocument would close any element still open, so a start call
        ' without its end earlier on would change the nesting here without raising an error.
        xw.WriteEndElement() ' End for the File 
        xw.WriteEndDocument()
        ' Close flushes and releases the file. It has to run before the conversion call below
        ' works on the same path.
        xw.Close()

        If blnSaveReturn = False Then
            ' On the non-save path the written path and the literal 1 are passed to
            ' TPITRMod1.ConvertXmlToString, and this function's result stays False.
            TPITRMod1.ConvertXmlToString(streRF, 1)
        Else
            ' Only the save path returns True.
            GenerateXML = True
        End If

    End Function

End Class
