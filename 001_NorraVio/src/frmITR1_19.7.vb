' Builds an indented UTF-8 XML return file at the given path from the values on the ITR-1 form,
' writing sections in a fixed order: creation info, form info, personal info, filing status,
' income and deductions, tax computation, taxes paid and refund, the optional schedules,
' verification and preparer. Values come directly from text boxes, combo boxes and grid sheets.
' Amounts pass through Val. Totals are copied from their own text boxes rather than recomputed
' from grid rows. The deduction grid is scanned once per section code in each of two passes:
' column 1 feeds the claimed amounts and column 2 the allowed amounts, so the XML order follows
' the code and not the grid. The form-level flag blnSaveReturn chooses between producing a return,
' which records filePath and hands the finished file to ConvertXmlToString, and saving, which also
' keeps each tax payment's PaymentType.
Imports System.Xml

Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' streRF is the destination path, and the XmlTextWriter file constructor creates or overwrites
    ''' the file there. blnSaveReturn is read at the start, inside the tax payment rows and at the
    ''' end, so it must be set before this is called.
    ''' </summary>
    Private Sub GenerateXML(ByVal streRF As String)

        ' strQt is prepended to every inner element name. It is set to an empty string below, so
        ' names are written bare; giving it text would prefix every one of those elements at once.
        Dim strQt As String
        ' intRW is the shared row index for the grid loops. Each For re-initialises it, so no
        ' value carries from one loop to the next.
        Dim intRW As Integer

        strQt = ""

        Dim wr As XmlTextWriter
        ' Both branches build the same writer. The return branch also stores the path in the
        ' form-level filePath before anything is written.
        If blnSaveReturn = False Then
            filePath = streRF
            ' UTF8Encoding(False) suppresses the byte-order mark, so the file starts directly with
            ' the XML declaration.
            wr = New XmlTextWriter(streRF, New System.Text.UTF8Encoding(False))
        Else
            wr = New XmlTextWriter(streRF, New System.Text.UTF8Encoding(False))
        End If


        With wr

            ' Indented formatting only adds whitespace between elements; element text is written
            ' unchanged.
            .Formatting = System.Xml.Formatting.Indented

            ' WriteStartDocument emits the XML declaration. WriteEndDocument near the end closes
            ' anything still open.
            .WriteStartDocument()

            ' The root's ns3 prefix is part of the name string, and the three namespace bindings
            ' are written as ordinary attributes. Inner elements carry no prefix, so they fall
            ' under the default namespace declared here. The root and ns2:ITR1 are the only
            ' prefixed elements.
            .WriteStartElement("ns3:ITR")
            .WriteAttributeString("xmlns:ns3", "http://incometaxindiaefiling.gov.in/main")
            .WriteAttributeString("xmlns", "http://incometaxindiaefiling.gov.in/master")
            .WriteAttributeString("xmlns:ns2", "http://incometaxindiaefiling.gov.in/ITR1")


            ' ns2:ITR1 stays open until just before the document ends, so every section below is
            ' its child.
            .WriteStartElement("ns2:ITR1")


            ' CreationInfo reads only IntermediaryCity from the form. The version is the running
            ' application's ProductVersion, and the date is today's, formatted yyyy-MM-dd.
            .WriteStartElement(strQt & "CreationInfo")
            .WriteElementString(strQt & "SWVersionNo", System.Windows.Forms.Application.ProductVersion.ToString())
            .WriteElementString(strQt & "SWCreatedBy", "SW00000000")
            .WriteElementString(strQt & "XMLCreatedBy", "SW00000000")
            .WriteElementString(strQt & "XMLCreationDate", Format(Now, "yyyy-MM-dd"))
            ' An empty box still produces an empty IntermediaryCity element rather than omitting
            ' it. A box holding only spaces passes the check and is trimmed to an empty value.
            If Not txtIntermediaryCity.Text = "" Then
                .WriteElementString(strQt & "IntermediaryCity", Trim(txtIntermediaryCity.Text))
            Else
                .WriteElementString(strQt & "IntermediaryCity", "")
            End If
            .WriteElementString(strQt & "Digest", "-")
            .WriteEndElement()


            .WriteStartElement(strQt & "Form_ITR1")
            .WriteElementString(strQt & "FormName", "ITR-1")
            .WriteElementString(strQt & "Description", "For Indls having Income from Salary, Pension, family pension and Interest")
            ' Only the first four characters of the assessment-year text are kept. Mid returns
            ' fewer if the text is shorter, and an empty box gives an empty element.
            .WriteElementString(strQt & "AssessmentYear", Mid(txtAY.Text, 1, 4))
            .WriteElementString(strQt & "SchemaVer", "Ver1.1")
            .WriteElementString(strQt & "FormVer", "Ver1.0")
            .WriteEndElement()

            .WriteStartElement(strQt & "PersonalInfo")
            .WriteStartElement(strQt & "AssesseeName")

            ' FirstName and MiddleName are left out when blank. SurNameOrOrgName is written even
            ' if empty, so AssesseeName always has at least that child.
            If Not txtFirstName.Text = "" Then .WriteElementString(strQt & "FirstName", txtFirstName.Text)
            If Not txtMiddleName.Text = "" Then .WriteElementString(strQt & "MiddleName", txtMiddleName.Text)
            .WriteElementString(strQt & "SurNameOrOrgName", txtLastName.Text)
            .WriteEndElement()

            .WriteElementString(strQt & "PAN", txtPAN.Text)

            .WriteStartElement(strQt & "Address")
            .WriteElementString(strQt & "ResidenceNo", txtAddress1.Text)
            ' ResidenceName and RoadOrStreet are optional. The remaining address fields are
            ' written even when blank. Both country codes are fixed literals, not read from the
            ' form.
            If Not txtAddress2.Text = "" Then .WriteElementString(strQt & "ResidenceName", txtAddress2.Text)
            If Not txtAddress3.Text = "" Then .WriteElementString(strQt & "RoadOrStreet", txtAddress3.Text)
            .WriteElementString(strQt & "LocalityOrArea", txtAddress4.Text)
            .WriteElementString(strQt & "CityOrTownOrDistrict", txtCity.Text)
            ' The state combo's display text goes through EncodeState. The same call converts the
            ' donee states in the 80G and 80GGA schedules.
            .WriteElementString(strQt & "StateCode", EncodeState(cboState.Text))
            .WriteElementString(strQt & "CountryCode", "91")
            .WriteElementString(strQt & "PinCode", txtPIN.Text)
            .WriteElementString(strQt & "CountryCodeMobile", "91")
            .WriteElementString(strQt & "MobileNo", txtMobileNo1.Text)
            .WriteElementString(strQt & "EmailAddress", txtEmail.Text)
            .WriteEndElement()

            ' DOB appears only when IsDate accepts the masked text. CDate then parses it, and
            ' Format rewrites it as yyyy-MM-dd. An unfilled mask fails IsDate and the element is
            ' dropped.
            If IsDate(mskDOB.Text) Then .WriteElementString(strQt & "DOB", Format(CDate(mskDOB.Text), "yyyy-MM-dd"))
            Dim stremp As String
            ' Maps combo text to a code: "Government" to "GOV", "Pensioners" to "PE", "Others" to
            ' "OTH". "PSU" and "NA" pass through unchanged, and any other text, including blank,
            ' becomes "NA".
            Select Case cboEmployerCategory.Text
                Case "Government"
                    stremp = "GOV"
                Case "PSU"
                    stremp = cboEmployerCategory.Text
                Case "NA"
                    stremp = cboEmployerCategory.Text
                Case "Pensioners"
                    stremp = "PE"
                Case "Others"
                    stremp = "OTH"
                Case Else
                    stremp = "NA"
            End Select
            .WriteElementString(strQt & "EmployerCategory", stremp)
            ' The Aadhaar number and enrolment id are independently optional. Either, both or
            ' neither may appear, each written exactly as typed.
            If Not txtAadharNo.Text = "" Then .WriteElementString(strQt & "AadhaarCardNo", txtAadharNo.Text)
            If Not txtAadharId.Text = "" Then .WriteElementString(strQt & "AadhaarEnrolmentId", txtAadharId.Text)
            .WriteEndElement()

            .WriteStartElement(strQt & "FilingStatus")
            Dim strReturnCode() As String
            ' Only the part before the first hyphen is written; for example, combo text "A-B-C"
            ' gives "A". Split returns the whole text when there is no hyphen, and a single empty
            ' string for empty text, so index 0 always exists.
            strReturnCode = Split(cboReturnCode.Text, "-")
            .WriteElementString(strQt & "ReturnFileSec", strReturnCode(0))
            ' ReceiptNo and NoticeNo are omitted when their boxes are blank.
            If Not txtAcknowNo.Text = "" Then .WriteElementString(strQt & "ReceiptNo", txtAcknowNo.Text)
            If Not txtNoticeNumber.Text = "" Then .WriteElementString(strQt & "NoticeNo", txtNoticeNumber.Text)
            ' Both dates follow the DOB rule: written as yyyy-MM-dd only if IsDate accepts the
            ' text, otherwise left out.
            If IsDate(txtRetDate.Text) Then .WriteElementString(strQt & "OrigRetFiledDate", Format(CDate(txtRetDate.Text), "yyyy-MM-dd"))
            If IsDate(mskNoticeDate.Text) Then .WriteElementString(strQt & "NoticeDateUnderSec", Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
            .WriteEndElement()


            .WriteStartElement(strQt & "ITR1_IncomeDeductions")
            ' GrossSalary is summed here from three boxes rather than read from a total box. Val
            ' reads the leading number, so blank gives 0. For example, salary "500000",
            ' perquisites "20000" and profits blank give 520000. The Double is converted to text
            ' implicitly for the String parameter.
            .WriteElementString(strQt & "GrossSalary", Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text))
            .WriteElementString(strQt & "Salary", Val(txtSal.Text))
            .WriteElementString(strQt & "PerquisitesValue", Val(txtSalPer.Text))
            .WriteElementString(strQt & "ProfitsInSalary", Val(txtSalLieu.Text))

            ' The allowance block, with its total, is written only when the grid has non-empty
            ' rows. The loop reads rows 0 to NonEmptyRowCount minus 1 by index.
            If sprSalAllowance_Sheet1.NonEmptyRowCount > 0 Then
                .WriteStartElement(strQt & "AllwncExemptUs10")

                For intRW = 0 To (sprSalAllowance_Sheet1.NonEmptyRowCount() - 1)
                    .WriteStartElement(strQt & "AllwncExemptUs10Dtls")
                    ' Column 0 text starting with "Sec" is treated as a listed nature code, and
                    ' its cell Value is written. Any other text, including blank, is written as
                    ' "OTH", with column 1's text as the description. Column 2 supplies the amount
                    ' for both kinds.
                    If sprSalAllowance_Sheet1.Cells(intRW, 0).Text.StartsWith("Sec") Then
                        .WriteElementString(strQt & "SalNatureDesc", sprSalAllowance_Sheet1.Cells(intRW, 0).Value)
                    Else
                        .WriteElementString(strQt & "SalNatureDesc", "OTH")
                        .WriteElementString(strQt & "SalOthNatOfInc", sprSalAllowance_Sheet1.Cells(intRW, 1).Text)
                    End If

                    .WriteElementString(strQt & "SalOthAmount", Val(sprSalAllowance_Sheet1.Cells(intRW, 2).Value))
                    .WriteEndElement()
                Next
                ' The total comes from txtSalAllow, not from summing column 2, so the box and the
                ' grid rows must already agree.
                .WriteElementString(strQt & "TotalAllwncExemptUs10", Val(txtSalAllow.Text))
                .WriteEndElement()
            End If

            ' NetSalary and IncomeFromSal are copied from their boxes. GrossSalary and
            ' DeductionUs16 are the only figures this method adds up itself.
            .WriteElementString(strQt & "NetSalary", Val(txtSalNet.Text))
            ' DeductionUs16 is the sum of the three parts written on the next lines; for example,
            ' 50000 + 0 + 2400 gives 52400.
            .WriteElementString(strQt & "DeductionUs16", Val(txtSal16iaDed.Text) + Val(txtSal16iiDed.Text) + Val(txtSal16iiiDed.Text))
            .WriteElementString(strQt & "DeductionUs16ia", Val(txtSal16iaDed.Text))
            .WriteElementString(strQt & "EntertainmentAlw16ii", Val(txtSal16iiDed.Text))
            .WriteElementString(strQt & "ProfessionalTaxUs16iii", Val(txtSal16iiiDed.Text))
            .WriteElementString(strQt & "IncomeFromSal", Val(txtSalIncome.Text))

            ' House-property details appear when any of the six tested values is nonzero,
            ' negatives included. Unrealised rent alone does not open the block, although it is
            ' written inside it.
            If Val(txtHouseIncome.Text) <> 0 Or Val(txtHPRent.Text) <> 0 Or Val(txtHPMuncipal.Text) <> 0 Or Val(txtHPAnnu.Text) <> 0 Or Val(txtHP30.Text) <> 0 Or Val(txtHpInterest.Text) <> 0 Then
                If cboHPType.Text = "" Then
                    .WriteElementString(strQt & "TypeOfHP", "")
                Else
                    ' Only the first character of the selected house-property type is written. An
                    ' empty combo writes an empty TypeOfHP instead, which also keeps Substring
                    ' from failing on empty text.
                    .WriteElementString(strQt & "TypeOfHP", cboHPType.Text.Substring(0, 1))
                End If

                .WriteElementString(strQt & "GrossRentReceived", Val(txtHPRent.Text))
                .WriteElementString(strQt & "TaxPaidlocalAuth", Val(txtHPMuncipal.Text))
                .WriteElementString(strQt & "AnnualValue", Val(txtHPAnnu.Text))
                .WriteElementString(strQt & "StandardDeduction", Val(txtHP30.Text))
                .WriteElementString(strQt & "InterestPayable", Val(txtHpInterest.Text))
                .WriteElementString(strQt & "ArrearsUnrealizedRentRcvd", Val(txtHPUnrealiseRent.Text))
            End If

            ' TotalIncomeOfHP and IncomeOthSrc are written whether or not the detail block above
            ' appeared, so a return with no house property still carries 0 here.
            .WriteElementString(strQt & "TotalIncomeOfHP", Val(txtHouseIncome.Text))
            .WriteElementString(strQt & "IncomeOthSrc", Val(txtOtherIncome.Text))

            ' Uses the same row-loop shape as the allowance grid, but OthersInc contains no total
            ' element.
            If sprOS_Sheet1.NonEmptyRowCount > 0 Then
                .WriteStartElement(strQt & "OthersInc")

                For intRW = 0 To (sprOS_Sheet1.NonEmptyRowCount() - 1)
                    .WriteStartElement(strQt & "OthersIncDtlsOthSrc")
                    ' Any column 0 value other than "OTH" is written as the nature code itself. An
                    ' "OTH" row adds column 1's text as the description. Column 2 supplies the
                    ' amount.
                    If sprOS_Sheet1.Cells(intRW, 0).Value <> "OTH" Then
                        .WriteElementString(strQt & "OthSrcNatureDesc", sprOS_Sheet1.Cells(intRW, 0).Value)
                    Else
                        .WriteElementString(strQt & "OthSrcNatureDesc", "OTH")
                        .WriteElementString(strQt & "OthSrcOthNatOfInc", sprOS_Sheet1.Cells(intRW, 1).Text)
                    End If

                    .WriteElementString(strQt & "OthSrcOthAmount", Val(sprOS_Sheet1.Cells(intRW, 2).Value))
                    .WriteEndElement()
                Next
                .WriteEndElement()
            End If

            ' DeductionUs57iia and GrossTotIncome come straight from their boxes. The gross total
            ' is not checked against the figures written above.
            .WriteElementString(strQt & "DeductionUs57iia", Val(txtDed57iia.Text))
            .WriteElementString(strQt & "GrossTotIncome", Val(txtGrossTotalIncome.Text))

            'SEC 80C
            Dim boolSec80 As Boolean
            ' UsrDeductUndChapVIA carries the claimed amounts from deduction grid column 1. For
            ' each section code, in a fixed order, the whole grid is scanned. Each matching row
            ' writes "Section" plus the code, and boolSec80 records whether any row matched so
            ' that a zero element can be written otherwise. Every listed code therefore appears at
            ' least once, in this order, whatever the grid row order.
            .WriteStartElement(strQt & "UsrDeductUndChapVIA")
            boolSec80 = False
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                ' Blank code cells are skipped. A row whose code is not one of those tested below
                ' is never written in either pass.
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80C" Then
                        ' The element name is "Section" joined to the cell text, so "80C" becomes
                        ' Section80C. If two rows carry the same code, the element is written once
                        ' per row.
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            ' When no row matched, an explicit 0 keeps the element present.
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80C", 0)
            End If
            ' The flag must be reset before the next code's scan. Otherwise a match on 80C would
            ' suppress the zero fallback for 80CCC.
            boolSec80 = False

            'SEC 80CCC
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                ' 80CCC repeats the scan, write and fallback pattern, as does each code after it
                ' down to 80TTB.
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80CCC" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80CCC", 0)
            End If

            boolSec80 = False

            'SEC 80CCDEmployeeOrSE
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80CCDEmployeeOrSE" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80CCDEmployeeOrSE", 0)
            End If

            boolSec80 = False
            '80CCD1B
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80CCD1B" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80CCD1B", 0)
            End If
            boolSec80 = False

            'SEC 80CCDEmployer
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80CCDEmployer" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW

            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80CCDEmployer", 0)
            End If

            '80D
            If Val(txt80DHealth.Text) > 0 Or Val(txt80DMedical.Text) > 0 Or Val(txt80DPreventive.Text) > 0 Then
                ' The 80D group is built from dedicated boxes and combos, not from the grid. It is
                ' written only if at least one of the three amounts is positive. Inside it, each
                ' type/amount pair appears only when its own amount is positive.
                .WriteStartElement(strQt & "Section80DHealthInsPremium")

                If Val(txt80DHealth.Text) > 0 Then
                    ' The combo text is converted by get80DUserTypeInt and written before its
                    ' amount. The medical and preventive pairs use their own converters in the
                    ' same way.
                    .WriteElementString(strQt & "HealthInsurancePremium", get80DUserTypeInt(cbo80DHealth.Text))
                    .WriteElementString(strQt & "Sec80DHealthInsurancePremiumUsr", Val(txt80DHealth.Text))
                End If

                If Val(txt80DMedical.Text) > 0 Then
                    .WriteElementString(strQt & "MedicalExpenditure", get80DMedicalExpenditureUserTypeInt(cbo80DMedical.Text))
                    .WriteElementString(strQt & "Sec80DMedicalExpenditureUsr", Val(txt80DMedical.Text))
                End If

                If Val(txt80DPreventive.Text) > 0 Then
                    .WriteElementString(strQt & "PreventiveHealthCheckUp", get80DPreventiveHealthCheckUpUserTypeInt(cbo80DPreventive.Text))
                    .WriteElementString(strQt & "Sec80DPreventiveHealthCheckUpUsr", Val(txt80DPreventive.Text))
                End If
                .WriteEndElement()

            End If

            ' 80D does not use the flag, so this reset is what clears the 80CCDEmployer result
            ' before the 80DD scan.
            boolSec80 = False

            'SEC 80DD Value
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80DD" Then
                        ' For 80DD, the trimmed column 3 text is converted by get80DDUserTypeInt
                        ' and written just before the amount, so each matching row yields a
                        ' type/amount pair. With no match, only Section80DD with 0 is written and
                        ' no type element appears.
                        .WriteElementString(strQt & "Section80DDUsrType", get80DDUserTypeInt(Trim(sprDeduction_Sheet1.Cells(intRW, 3).Text)))
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80DD", 0)
            End If

            boolSec80 = False

            'Sec 80DDB
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80DDB" Then
                        ' 80DDB follows the same type-then-amount pattern with its own converter.
                        .WriteElementString(strQt & "Section80DDBUsrType", get80DDBUserTypeInt(Trim(sprDeduction_Sheet1.Cells(intRW, 3).Text)))
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80DDB", 0)
            End If

            boolSec80 = False

            'SEC 80E Value
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80E" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80E", 0)
            End If

            boolSec80 = False

            'SEC 80EE Value
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80EE" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80EE", 0)
            End If

            boolSec80 = False

            'SEC 80G value
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80G" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80G", 0)
            End If
            boolSec80 = False

            'SEC 80GG value
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80GG" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80GG", 0)
            End If
            boolSec80 = False

            'SEC 80GGA value
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80GGA" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80GGA", 0)
            End If
            boolSec80 = False

            'SEC 80GGC value
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80GGC" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80GGC", 0)
            End If
            boolSec80 = False

            'SEC 80U Value
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80U" Then
                        ' 80U likewise writes a type element, converted from column 3, before its
                        ' amount.
                        .WriteElementString(strQt & "Section80UUsrType", get80UUserTypeInt(Trim(sprDeduction_Sheet1.Cells(intRW, 3).Text)))
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80U", 0)
            End If
            boolSec80 = False

            'SEC 80CCG Value
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80CCG" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80CCG", 0)
            End If
            boolSec80 = False

            'SEC 80TTA Value
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80TTA" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80TTA", 0)
            End If
            boolSec80 = False

            'SEC 80TTB Value
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    ' 80TTB is the last code in the claimed pass. The flag is reset afterwards, so
                    ' the allowed pass starts clear.
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80TTB" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 1).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80TTB", 0)
            End If
            boolSec80 = False


            ' The claimed total is read from txtDeduction, not summed from the Section elements
            ' above.
            .WriteElementString(strQt & "TotalChapVIADeductions", Val(txtDeduction.Text))
            ' Closes UsrDeductUndChapVIA; DeductUndChapVIA opens immediately after.
            .WriteEndElement()

            '2
            .WriteStartElement(strQt & "DeductUndChapVIA")
            'SEC 80C
            '2 
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                ' The allowed pass repeats the same code order but reads amounts from column 2.
                ' For example, a row "80C" with 180000 in column 1 and 150000 in column 2 gives
                ' Section80C 180000 in the claimed group and 150000 here.
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80C" Then
                        ' No user-type elements are written in this pass, including for 80DD,
                        ' 80DDB and 80U below.
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80C", 0)
            End If
            boolSec80 = False

            'SEC 80CCC
            '2b 
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80CCC" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80CCC", 0)
            End If
            boolSec80 = False

            'SEC 80CCDEmployeeOrSE
            '2c 
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80CCDEmployeeOrSE" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80CCDEmployeeOrSE", 0)
            End If
            boolSec80 = False

            'SEC 80CCD1B
            '2d(i) 
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80CCD1B" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80CCD1B", 0)
            End If

            boolSec80 = False
            'SEC 80CCDEmployer
            '2d(ii)
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80CCDEmployer" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80CCDEmployer", 0)
            End If
            boolSec80 = False

            'SEC 80D Value
            '2e(i)+2e(ii)+2e(ii)
            If Val(txtTotal80DDeduction.Text) > 0 Then
                ' Section80D in this group is the txtTotal80DDeduction value when it is positive,
                ' otherwise 0. It is never taken from the deduction grid.
                .WriteElementString(strQt & "Section80D", Val(txtTotal80DDeduction.Text))
            Else
                .WriteElementString(strQt & "Section80D", 0)
            End If
            boolSec80 = False

            'SEC 80DD Value
            '2f
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80DD" Then
                        ' Only the amount is written here. The type element appears only in the
                        ' claimed group.
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80DD", 0)
            End If

            boolSec80 = False

            'Sec 80DDB
            '2g
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80DDB" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80DDB", 0)
            End If
            boolSec80 = False

            'SEC 80E Value
            '2h
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80E" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80E", 0)
            End If
            boolSec80 = False

            'SEC 80EE Value
            '2i
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80EE" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80EE", 0)
            End If
            boolSec80 = False

            'SEC 80G value
            '2j
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80G" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80G", 0)
            End If
            boolSec80 = False

            'SEC 80GG value
            '2k
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80GG" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80GG", 0)
            End If
            boolSec80 = False

            'SEC 80GGA value
            '2l
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80GGA" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80GGA", 0)
            End If
            boolSec80 = False

            'SEC 80GGC value
            '2m
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80GGC" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW

            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80GGC", 0)
            End If
            boolSec80 = False

            'SEC 80U Value
            '2n
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80U" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80U", 0)
            End If
            boolSec80 = False

            'SEC 80CCG Value
            '2o
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80CCG" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80CCG", 0)
            End If
            boolSec80 = False


            'SEC 80TTA Value
            '2p 
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                If sprDeduction_Sheet1.Cells(intRW, 0).Text <> "" Then
                    If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80TTA" Then
                        .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                        boolSec80 = True
                    End If
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80TTA", 0)
            End If
            boolSec80 = False

            'SEC 80TTB Value
            '2q Value 
            For intRW = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
                ' This scan compares the code cell directly, without the blank check. A blank cell
                ' never equals "80TTB", so the result matches the other scans.
                If sprDeduction_Sheet1.Cells(intRW, 0).Text = "80TTB" Then
                    .WriteElementString(strQt & "Section" & sprDeduction_Sheet1.Cells(intRW, 0).Text, Val(sprDeduction_Sheet1.Cells(intRW, 2).Value))
                    boolSec80 = True
                End If
            Next intRW
            If boolSec80 = False Then
                .WriteElementString(strQt & "Section80TTB", 0)
            End If

            boolSec80 = False

            ' The allowed total comes from txtTotalDeduction, a different box from the claimed
            ' total in the first group.
            .WriteElementString(strQt & "TotalChapVIADeductions", Val(txtTotalDeduction.Text))
            .WriteEndElement()

            ' TotalIncome is written after both deduction groups and before exempt income, still
            ' inside ITR1_IncomeDeductions.
            .WriteElementString(strQt & "TotalIncome", Val(txtTotalIncome.Text))

            If sprExemptIncome_Sheet1.NonEmptyRowCount > 0 Then
                .WriteStartElement(strQt & "ExemptIncAgriOthUs10")

                For intRW = 0 To (sprExemptIncome_Sheet1.NonEmptyRowCount() - 1)
                    .WriteStartElement(strQt & "ExemptIncAgriOthUs10Dtls")
                    ' The nature code is kept when column 0 starts with "Sec" or equals
                    ' "Agriculture Income". Otherwise "OTH" is written with column 1's text.
                    ' Column 2 supplies the amount, and the block total comes from txtExemptOth.
                    If sprExemptIncome_Sheet1.Cells(intRW, 0).Text.StartsWith("Sec") Or sprExemptIncome_Sheet1.Cells(intRW, 0).Text = "Agriculture Income" Then
                        .WriteElementString(strQt & "NatureDesc", sprExemptIncome_Sheet1.Cells(intRW, 0).Value)
                    Else
                        .WriteElementString(strQt & "NatureDesc", "OTH")
                        .WriteElementString(strQt & "OthNatOfInc", sprExemptIncome_Sheet1.Cells(intRW, 1).Text)
                    End If

                    .WriteElementString(strQt & "OthAmount", Val(sprExemptIncome_Sheet1.Cells(intRW, 2).Value))
                    .WriteEndElement()
                Next
                .WriteElementString(strQt & "ExemptIncAgriOthUs10Total", Val(txtExemptOth.Text))
                .WriteEndElement()
            End If
            ' Closes ITR1_IncomeDeductions, which was opened before GrossSalary. The exempt-income
            ' block is its last child.
            .WriteEndElement()

            ' The tax computation figures are copied from their boxes in this order without
            ' recalculation. The interest breakdown is nested in IntrstPay, after its total.
            .WriteStartElement(strQt & "ITR1_TaxComputation")
            .WriteElementString(strQt & "TotalTaxPayable", Val(txtTaxPayableIncome.Text))
            .WriteElementString(strQt & "Rebate87A", Val(txt87A.Text))
            .WriteElementString(strQt & "TaxPayableOnRebate", Val(txtTaxPayableAfterRebate.Text))
            .WriteElementString(strQt & "EducationCess", Val(txtEducationCess.Text))
            .WriteElementString(strQt & "GrossTaxLiability", Val(txtTaxPlusSCEduCess.Text))
            .WriteElementString(strQt & "Section89", Val(txtRelief89.Text))
            .WriteElementString(strQt & "NetTaxLiability", Val(txtBalanceTaxPayable.Text))
            .WriteElementString(strQt & "TotalIntrstPay", Val(txtTotIntrstPayable.Text))
            .WriteStartElement(strQt & "IntrstPay")
            .WriteElementString(strQt & "IntrstPayUs234A", Val(txtInterest234A.Text))
            .WriteElementString(strQt & "IntrstPayUs234B", Val(txtInterest234B.Text))
            .WriteElementString(strQt & "IntrstPayUs234C", Val(txtInterest234C.Text))
            .WriteElementString(strQt & "LateFilingFee234F", Val(txtInterest234F.Text))
            .WriteEndElement()
            .WriteElementString(strQt & "TotTaxPlusIntrstPay", Val(txtTotTxplsIntrst.Text))
            .WriteEndElement()

            ' TaxesPaid holds the four components and their total. BalTaxPayable sits beside it
            ' inside TaxPaid.
            .WriteStartElement(strQt & "TaxPaid")
            .WriteStartElement(strQt & "TaxesPaid")
            .WriteElementString(strQt & "AdvanceTax", Val(txtAdvTaxPaid.Text))
            .WriteElementString(strQt & "TDS", Val(txtTDSPaid.Text))
            .WriteElementString(strQt & "TCS", Val(txtTCSPaid.Text))
            .WriteElementString(strQt & "SelfAssessmentTax", Val(txtSATaxPaid.Text))
            .WriteElementString(strQt & "TotalTaxesPaid", Val(txtTotalTaxPaid.Text))
            .WriteEndElement()
            .WriteElementString(strQt & "BalTaxPayable", Val(txtTaxPayable.Text))
            .WriteEndElement()

            ' Refund and BankAccountDtls are always written. BankAccountDtls stays empty when the
            ' bank grid has no rows.
            .WriteStartElement(strQt & "Refund")
            .WriteElementString(strQt & "RefundDue", Val(txtRefund.Text))

            .WriteStartElement(strQt & "BankAccountDtls")

            ' For each bank row, column 0 is the IFSC, column 1 the bank name and column 2 the
            ' account number. The account number is written from Text rather than Val, so leading
            ' zeros survive.
            For intBA As Short = 0 To sprSchBA_Sheet1.NonEmptyRowCount() - 1
                .WriteStartElement(strQt & "AddtnlBankDetails")
                ' The IFSC is upper-cased before writing, so lower-case entry in the grid still
                ' produces capitals in the file.
                .WriteElementString(strQt & "IFSCCode", UCase(sprSchBA_Sheet1.Cells(intBA, 0).Text))
                .WriteElementString(strQt & "BankName", sprSchBA_Sheet1.Cells(intBA, 1).Text)
                .WriteElementString(strQt & "BankAccountNo", sprSchBA_Sheet1.Cells(intBA, 2).Text)
                ' Exactly "Yes" gives the lower-case string "true". Any other text, including
                ' blank, gives "false".
                .WriteElementString(strQt & "UseForRefund", IIf(sprSchBA_Sheet1.Cells(intBA, 3).Text = "Yes", "true", "false"))
                .WriteEndElement()
            Next

            .WriteEndElement()

            ' Closes Refund.
            .WriteEndElement()

            'Schedule 80G
            If Val(txtTotalDonat80G.Text) > 0 Or Val(txtTotEligibleDonat80G.Text) > 0 Then
                ' Schedule80G opens when the overall donation total or the eligible total is
                ' positive. Tables A to D appear only when their grids have rows, so positive
                ' totals with empty grids give a schedule holding only the four grand totals.
                .WriteStartElement(strQt & "Schedule80G")

                'Table A
                If spr80GA_Sheet1.NonEmptyRowCount > 0 Then
                    ' Each table A row uses columns 0 name, 1 address, 2 city, 3 state, 4 pin, 5
                    ' PAN, 6 cash, 7 other mode, 8 total and 9 eligible; tables B, C and D share
                    ' this layout. The PAN is written before the address even though it sits in
                    ' column 5.
                    .WriteStartElement(strQt & "Don100Percent")
                    For intRW = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                        .WriteStartElement(strQt & "DoneeWithPan")
                        .WriteElementString(strQt & "DoneeWithPanName", spr80GA_Sheet1.Cells(intRW, 0).Text)
                        .WriteElementString(strQt & "DoneePAN", spr80GA_Sheet1.Cells(intRW, 5).Text)
                        .WriteStartElement(strQt & "AddressDetail")
                        .WriteElementString(strQt & "AddrDetail", spr80GA_Sheet1.Cells(intRW, 1).Text)
                        .WriteElementString(strQt & "CityOrTownOrDistrict", spr80GA_Sheet1.Cells(intRW, 2).Text)
                        .WriteElementString(strQt & "StateCode", EncodeState(spr80GA_Sheet1.Cells(intRW, 3).Text))
                        ' PinCode is taken from the cell's Value rather than its Text, unlike the
                        ' other address cells.
                        .WriteElementString(strQt & "PinCode", spr80GA_Sheet1.Cells(intRW, 4).Value)
                        .WriteEndElement()
                        .WriteElementString(strQt & "DonationAmtCash", Val(spr80GA_Sheet1.Cells(intRW, 6).Value))
                        .WriteElementString(strQt & "DonationAmtOtherMode", Val(spr80GA_Sheet1.Cells(intRW, 7).Value))
                        .WriteElementString(strQt & "DonationAmt", Val(spr80GA_Sheet1.Cells(intRW, 8).Value))
                        .WriteElementString(strQt & "EligibleDonationAmt", Val(spr80GA_Sheet1.Cells(intRW, 9).Value))
                        .WriteEndElement()
                    Next

                    ' Table A totals come from its four boxes, not from summing the rows.
                    .WriteElementString(strQt & "TotDon100PercentCash", Val(txtCashDonationA.Text))
                    .WriteElementString(strQt & "TotDon100PercentOtherMode", Val(txtOthDonationA.Text))
                    .WriteElementString(strQt & "TotDon100Percent", Val(txtAmtDonationA.Text))
                    .WriteElementString(strQt & "TotEligibleDon100Percent", Val(txtELgAmtDonationA.Text))
                    .WriteEndElement()
                End If

                ' Table B has the same row layout, and its totals come from the B boxes.
                If spr80GB_Sheet1.NonEmptyRowCount > 0 Then

                    .WriteStartElement(strQt & "Don50PercentNoApprReqd")
                    For intRW = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                        .WriteStartElement(strQt & "DoneeWithPan")
                        .WriteElementString(strQt & "DoneeWithPanName", spr80GB_Sheet1.Cells(intRW, 0).Text)
                        .WriteElementString(strQt & "DoneePAN", spr80GB_Sheet1.Cells(intRW, 5).Text)
                        .WriteStartElement(strQt & "AddressDetail")
                        .WriteElementString(strQt & "AddrDetail", spr80GB_Sheet1.Cells(intRW, 1).Text)
                        .WriteElementString(strQt & "CityOrTownOrDistrict", spr80GB_Sheet1.Cells(intRW, 2).Text)
                        .WriteElementString(strQt & "StateCode", EncodeState(spr80GB_Sheet1.Cells(intRW, 3).Text))
                        .WriteElementString(strQt & "PinCode", spr80GB_Sheet1.Cells(intRW, 4).Value)
                        .WriteEndElement()
                        .WriteElementString(strQt & "DonationAmtCash", Val(spr80GB_Sheet1.Cells(intRW, 6).Value))
                        .WriteElementString(strQt & "DonationAmtOtherMode", Val(spr80GB_Sheet1.Cells(intRW, 7).Value))
                        .WriteElementString(strQt & "DonationAmt", Val(spr80GB_Sheet1.Cells(intRW, 8).Value))
                        .WriteElementString(strQt & "EligibleDonationAmt", Val(spr80GB_Sheet1.Cells(intRW, 9).Value))
                        .WriteEndElement()
                    Next

                    .WriteElementString(strQt & "TotDon50PercentNoApprReqdCash", Val(txtCashDonationB.Text))
                    .WriteElementString(strQt & "TotDon50PercentNoApprReqdOtherMode", Val(txtOthDonationB.Text))
                    .WriteElementString(strQt & "TotDon50PercentNoApprReqd", Val(txtAmtDonationB.Text))
                    .WriteElementString(strQt & "TotEligibleDon50Percent", Val(txtELgAmtDonationB.Text))
                    .WriteEndElement()
                End If


                ' Table C has the same row layout, with totals from the C boxes.
                If spr80GC_Sheet1.NonEmptyRowCount > 0 Then

                    .WriteStartElement(strQt & "Don100PercentApprReqd")
                    For intRW = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                        .WriteStartElement(strQt & "DoneeWithPan")
                        .WriteElementString(strQt & "DoneeWithPanName", spr80GC_Sheet1.Cells(intRW, 0).Text)
                        .WriteElementString(strQt & "DoneePAN", spr80GC_Sheet1.Cells(intRW, 5).Text)
                        .WriteStartElement(strQt & "AddressDetail")
                        .WriteElementString(strQt & "AddrDetail", spr80GC_Sheet1.Cells(intRW, 1).Text)
                        .WriteElementString(strQt & "CityOrTownOrDistrict", spr80GC_Sheet1.Cells(intRW, 2).Text)
                        .WriteElementString(strQt & "StateCode", EncodeState(spr80GC_Sheet1.Cells(intRW, 3).Text))
                        .WriteElementString(strQt & "PinCode", spr80GC_Sheet1.Cells(intRW, 4).Value)
                        .WriteEndElement()
                        .WriteElementString(strQt & "DonationAmtCash", Val(spr80GC_Sheet1.Cells(intRW, 6).Value))
                        .WriteElementString(strQt & "DonationAmtOtherMode", Val(spr80GC_Sheet1.Cells(intRW, 7).Value))
                        .WriteElementString(strQt & "DonationAmt", Val(spr80GC_Sheet1.Cells(intRW, 8).Value))
                        .WriteElementString(strQt & "EligibleDonationAmt", Val(spr80GC_Sheet1.Cells(intRW, 9).Value))
                        .WriteEndElement()
                    Next

                    .WriteElementString(strQt & "TotDon100PercentApprReqdCash", Val(txtCashDonationC.Text))
                    .WriteElementString(strQt & "TotDon100PercentApprReqdOtherMode", Val(txtOthDonationC.Text))
                    .WriteElementString(strQt & "TotDon100PercentApprReqd", Val(txtAmtDonationC.Text))
                    .WriteElementString(strQt & "TotEligibleDon100PercentApprReqd", Val(txtELgAmtDonationC.Text))
                    .WriteEndElement()
                End If


                ' Table D has the same row layout, with totals from the D boxes.
                If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
                    .WriteStartElement(strQt & "Don50PercentApprReqd")
                    For intRW = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                        .WriteStartElement(strQt & "DoneeWithPan")
                        .WriteElementString(strQt & "DoneeWithPanName", spr80GD_Sheet1.Cells(intRW, 0).Text)
                        .WriteElementString(strQt & "DoneePAN", spr80GD_Sheet1.Cells(intRW, 5).Text)
                        .WriteStartElement(strQt & "AddressDetail")
                        .WriteElementString(strQt & "AddrDetail", spr80GD_Sheet1.Cells(intRW, 1).Text)
                        .WriteElementString(strQt & "CityOrTownOrDistrict", spr80GD_Sheet1.Cells(intRW, 2).Text)
                        .WriteElementString(strQt & "StateCode", EncodeState(spr80GD_Sheet1.Cells(intRW, 3).Text))
                        .WriteElementString(strQt & "PinCode", spr80GD_Sheet1.Cells(intRW, 4).Value)
                        .WriteEndElement()

                        .WriteElementString(strQt & "DonationAmtCash", Val(spr80GD_Sheet1.Cells(intRW, 6).Value))
                        .WriteElementString(strQt & "DonationAmtOtherMode", Val(spr80GD_Sheet1.Cells(intRW, 7).Value))
                        .WriteElementString(strQt & "DonationAmt", Val(spr80GD_Sheet1.Cells(intRW, 8).Value))
                        .WriteElementString(strQt & "EligibleDonationAmt", Val(spr80GD_Sheet1.Cells(intRW, 9).Value))
                        .WriteEndElement()
                    Next


                    .WriteElementString(strQt & "TotDon50PercentApprReqdCash", Val(txtCashDonationd.Text))
                    .WriteElementString(strQt & "TotDon50PercentApprReqdOtherMode", Val(txtOthDonationD.Text))
                    .WriteElementString(strQt & "TotDon50PercentApprReqd", Val(txtAmtDonationD.Text))
                    .WriteElementString(strQt & "TotEligibleDon50PercentApprReqd", Val(txtELgAmtDonationD.Text))
                    .WriteEndElement()
                End If

                ' These grand totals come from boxes; the last two are the values tested when
                ' deciding whether to open the schedule.
                .WriteElementString(strQt & "TotalDonationsUs80GCash", Val(txtTotalCashDonat80G.Text))
                .WriteElementString(strQt & "TotalDonationsUs80GOtherMode", Val(txtTotalOthDonat80G.Text))
                .WriteElementString(strQt & "TotalDonationsUs80G", Val(txtTotalDonat80G.Text))
                .WriteElementString(strQt & "TotalEligibleDonationsUs80G", Val(txtTotEligibleDonat80G.Text))

                .WriteEndElement()
            End If

            'Schedule 80GGA
            If spr80GGA_Sheet1.NonEmptyRowCount > 0 Then
                ' The 80GGA layout differs from 80G: column 0 is the clause (its Value), 1 the
                ' name, 2 to 5 the address with the pin read as Text, 6 the PAN, written after the
                ' address, and 7 to 10 the amounts.
                .WriteStartElement(strQt & "Schedule80GGA")

                For intRW = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
                    .WriteStartElement(strQt & "DonationDtlsSciRsrchRuralDev")
                    .WriteElementString(strQt & "RelevantClauseUndrDedClaimed", spr80GGA_Sheet1.Cells(intRW, 0).Value)
                    .WriteElementString(strQt & "NameOfDonee", spr80GGA_Sheet1.Cells(intRW, 1).Text)
                    .WriteStartElement(strQt & "AddressDetail")
                    .WriteElementString(strQt & "AddrDetail", spr80GGA_Sheet1.Cells(intRW, 2).Text)
                    .WriteElementString(strQt & "CityOrTownOrDistrict", spr80GGA_Sheet1.Cells(intRW, 3).Text)
                    .WriteElementString(strQt & "StateCode", EncodeState(spr80GGA_Sheet1.Cells(intRW, 4).Text))
                    .WriteElementString(strQt & "PinCode", spr80GGA_Sheet1.Cells(intRW, 5).Text)
                    .WriteEndElement()
                    .WriteElementString(strQt & "DoneePAN", spr80GGA_Sheet1.Cells(intRW, 6).Text)
                    .WriteElementString(strQt & "DonationAmtCash", Val(spr80GGA_Sheet1.Cells(intRW, 7).Value))
                    .WriteElementString(strQt & "DonationAmtOtherMode", Val(spr80GGA_Sheet1.Cells(intRW, 8).Value))
                    .WriteElementString(strQt & "DonationAmt", Val(spr80GGA_Sheet1.Cells(intRW, 9).Value))
                    .WriteElementString(strQt & "EligibleDonationAmt", Val(spr80GGA_Sheet1.Cells(intRW, 10).Value))
                    .WriteEndElement()
                Next
                .WriteElementString(strQt & "TotalDonationAmtCash80GGA", Val(txt80GGACash.Text))
                .WriteElementString(strQt & "TotalDonationAmtOtherMode80GGA", Val(txt80GGAOthMode.Text))
                .WriteElementString(strQt & "TotalDonationsUs80GGA", Val(txt80GGADonation.Text))
                .WriteElementString(strQt & "TotalEligibleDonationAmt80GGA", Val(txt80GGAEligibleDon.Text))
                .WriteEndElement()
            End If


            ' Each salary TDS row uses column 0 for the TAN, 1 for the name, 2 for chargeable
            ' income and 3 for the TDS. The schedule total comes from its box.
            If sprTDS16AB_Sheet1.NonEmptyRowCount > 0 Then
                .WriteStartElement(strQt & "TDSonSalaries")
                For intRW = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                    .WriteStartElement(strQt & "TDSonSalary")
                    .WriteStartElement(strQt & "EmployerOrDeductorOrCollectDetl")
                    .WriteElementString(strQt & "TAN", sprTDS16AB_Sheet1.Cells(intRW, 0).Text)
                    .WriteElementString(strQt & "EmployerOrDeductorOrCollecterName", sprTDS16AB_Sheet1.Cells(intRW, 1).Text)
                    .WriteEndElement()
                    .WriteElementString(strQt & "IncChrgSal", Val(sprTDS16AB_Sheet1.Cells(intRW, 2).Value))
                    .WriteElementString(strQt & "TotalTDSSal", Val(sprTDS16AB_Sheet1.Cells(intRW, 3).Value))
                    .WriteEndElement()
                Next
                .WriteElementString(strQt & "TotalTDSonSalaries", Val(txtTotTaxDeductedFrmSal.Text))
                .WriteEndElement()
            End If

            ' Non-salary TDS rows use column 2 for the amount, 3 for the year, 4 for the total TDS
            ' and 5 for the claimed part. The year is written from the raw cell Value, not through
            ' Val.
            If sprTDS16A_Sheet1.NonEmptyRowCount > 0 Then
                .WriteStartElement(strQt & "TDSonOthThanSals")
                For intRW = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
                    .WriteStartElement(strQt & "TDSonOthThanSal")
                    .WriteStartElement(strQt & "EmployerOrDeductorOrCollectDetl")
                    .WriteElementString(strQt & "TAN", sprTDS16A_Sheet1.Cells(intRW, 0).Text)
                    .WriteElementString(strQt & "EmployerOrDeductorOrCollecterName", sprTDS16A_Sheet1.Cells(intRW, 1).Text)
                    .WriteEndElement()
                    .WriteElementString(strQt & "AmtForTaxDeduct", Val(sprTDS16A_Sheet1.Cells(intRW, 2).Value))
                    .WriteElementString(strQt & "DeductedYr", sprTDS16A_Sheet1.Cells(intRW, 3).Value)
                    .WriteElementString(strQt & "TotTDSOnAmtPaid", Val(sprTDS16A_Sheet1.Cells(intRW, 4).Value))
                    .WriteElementString(strQt & "ClaimOutOfTotTDSOnAmtPaid", Val(sprTDS16A_Sheet1.Cells(intRW, 5).Value))
                    .WriteEndElement()
                Next
                .WriteElementString(strQt & "TotalTDSonOthThanSals", Val(txtTotAmtClaimed.Text))
                .WriteEndElement()
            End If

            ' ScheduleTDS3Dtls
            If sprTDS26QC_Sheet1.NonEmptyRowCount > 0 Then
                .WriteStartElement(strQt & "ScheduleTDS3Dtls")
                For intRW = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                    .WriteStartElement(strQt & "TDS3Details")
                    .WriteElementString(strQt & "PANofTenant", sprTDS26QC_Sheet1.Cells(intRW, 0).Text)
                    .WriteElementString(strQt & "NameOfTenant", sprTDS26QC_Sheet1.Cells(intRW, 1).Text)
                    .WriteElementString(strQt & "GrsRcptToTaxDeduct", Val(sprTDS26QC_Sheet1.Cells(intRW, 2).Value))
                    ' Here the year goes through Val, so non-numeric text becomes 0, unlike the
                    ' raw year in the previous schedule.
                    .WriteElementString(strQt & "DeductedYr", Val(sprTDS26QC_Sheet1.Cells(intRW, 3).Value))
                    .WriteElementString(strQt & "TDSDeducted", Val(sprTDS26QC_Sheet1.Cells(intRW, 4).Value))
                    .WriteElementString(strQt & "TDSClaimed", Val(sprTDS26QC_Sheet1.Cells(intRW, 5).Value))
                    .WriteEndElement()
                Next
                .WriteElementString(strQt & "TotalTDS3Details", Val(txtTDS26QC.Text))
                .WriteEndElement()
            End If

            ' The TCS schedule repeats the TAN and name header pattern. CollectedYr also passes
            ' through Val.
            If sprTCS_Sheet1.NonEmptyRowCount > 0 Then
                .WriteStartElement(strQt & "ScheduleTCS")
                For intRW = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                    .WriteStartElement(strQt & "TCS")
                    .WriteStartElement(strQt & "EmployerOrDeductorOrCollectDetl")
                    .WriteElementString(strQt & "TAN", sprTCS_Sheet1.Cells(intRW, 0).Text)
                    .WriteElementString(strQt & "EmployerOrDeductorOrCollecterName", sprTCS_Sheet1.Cells(intRW, 1).Text)
                    .WriteEndElement()
                    .WriteElementString(strQt & "AmtTaxCollected", Val(sprTCS_Sheet1.Cells(intRW, 2).Value))
                    .WriteElementString(strQt & "CollectedYr", Val(sprTCS_Sheet1.Cells(intRW, 3).Value))
                    .WriteElementString(strQt & "TotalTCS", Val(sprTCS_Sheet1.Cells(intRW, 4).Value))
                    .WriteElementString(strQt & "AmtTCSClaimedThisYear", Val(sprTCS_Sheet1.Cells(intRW, 5).Value))
                    .WriteEndElement()
                Next
                .WriteElementString(strQt & "TotalSchTCS", Val(txtTotalTCS.Text))
                .WriteEndElement()
            End If

            ' Payment rows use column 1 for the BSR code, 2 for the date, 3 for the challan serial
            ' and 4 for the amount. Column 0 is read only in save mode.
            If sprTxPayment_Sheet1.NonEmptyRowCount > 0 Then
                .WriteStartElement(strQt & "TaxPayments")

                For intRW = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1

                    .WriteStartElement(strQt & "TaxPayment")

                    ' PaymentType from column 0 is included only when blnSaveReturn is True. The
                    ' return path leaves it out.
                    If blnSaveReturn = True Then
                        .WriteElementString(strQt & "PaymentType", sprTxPayment_Sheet1.Cells(intRW, 0).Text)
                    End If

                    .WriteElementString(strQt & "BSRCode", sprTxPayment_Sheet1.Cells(intRW, 1).Text)

                    ' DateDep is dropped when the cell text is not a date, following the same rule
                    ' as DOB.
                    If IsDate(sprTxPayment_Sheet1.Cells(intRW, 2).Text) Then
                        .WriteElementString(strQt & "DateDep", Format(CDate(sprTxPayment_Sheet1.Cells(intRW, 2).Text), "yyyy-MM-dd"))
                    End If

                    .WriteElementString(strQt & "SrlNoOfChaln", sprTxPayment_Sheet1.Cells(intRW, 3).Text)
                    .WriteElementString(strQt & "Amt", Val(sprTxPayment_Sheet1.Cells(intRW, 4).Value))
                    .WriteEndElement()
                Next
                .WriteElementString(strQt & "TotalTaxPayments", Val(txtTotAdvTxAmt.Text))
                .WriteEndElement()
            End If

            ' Declaration holds the name, father's name and PAN as typed. Capacity and Place are
            ' siblings after it within Verification.
            .WriteStartElement(strQt & "Verification")
            .WriteStartElement(strQt & "Declaration")
            .WriteElementString(strQt & "AssesseeVerName", txtFullName.Text)
            .WriteElementString(strQt & "FatherName", txtFatherName.Text)
            .WriteElementString(strQt & "AssesseeVerPAN", txtVerificationPAN.Text)

            .WriteEndElement()

            ' The text before the first hyphen is written without trimming; for example, "S-Self"
            ' gives "S". A selection without a hyphen writes an empty Capacity.
            If cboCapacity.Text.Contains("-") = True Then
                .WriteElementString(strQt & "Capacity", cboCapacity.Text.Split("-")(0))
            Else
                .WriteElementString(strQt & "Capacity", "")
            End If

            .WriteElementString(strQt & "Place", txtFormPlace.Text)
            .WriteEndElement()

            ' The preparer block is written only when the ID box is not empty. Comparing a string
            ' with vbNullString here behaves like comparing with an empty string. ReImbFrmGov
            ' passes through Val.
            If txtTRPIDNo.Text <> vbNullString Then
                .WriteStartElement(strQt & "TaxReturnPreparer")
                .WriteElementString(strQt & "IdentificationNoOfTRP", txtTRPIDNo.Text)
                .WriteElementString(strQt & "NameOfTRP", txtNameOfTRP.Text)
                .WriteElementString(strQt & "ReImbFrmGov", Val(txtTRPAmount.Text))
                .WriteEndElement()
            End If

            ' Closes ns2:ITR1, and the next call closes the root. An unbalanced start or end
            ' anywhere above would misplace these closings.
            .WriteEndElement()
            .WriteEndElement()
            .WriteEndDocument()
            ' Close flushes and releases the file, which must happen before ConvertXmlToString is
            ' given the path.
            .Close()

        End With
        ' Only the return path passes the finished file's path and 1 to ConvertXmlToString. The
        ' save path ends with the file exactly as written.
        If blnSaveReturn = False Then
            ConvertXmlToString(streRF, 1)
        End If


    End Sub
End Class
