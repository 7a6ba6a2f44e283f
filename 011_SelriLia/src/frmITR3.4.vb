' Builds the ITR-2 return as an indented XML file by reading the form's text boxes, combo boxes
' and spreadsheet grids in a fixed order and writing each value through one XmlTextWriter.
' GenerateXML2017 opens the writer either on a given path or on a path chosen in a save dialog. It
' then writes the header blocks, the part B totals and each schedule, and passes the same writer
' and element prefix to helper routines for the general part and several schedules. Because of
' this, the element order in the file is simply the order of these writes and calls. Option Strict
' Off lets Val results, which are Doubles, go straight into WriteElementString, and lets cell text
' be compared with integer counters. Assessment-year branches compare the strAY string with year
' labels, and two grids get temporary marker values that are set while writing and reset later in
' the method.
Option Strict Off
Option Explicit On

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one complete return and closes the file, returning nothing. If the dialog is
    ''' cancelled, it exits before any file is created. strFileName is read only when blnSaveReturn
    ''' is True. Otherwise the name comes from the dialog and is also kept in filePath for the
    ''' conversion step at the end.
    ''' </summary>
    Private Sub GenerateXML2017(ByVal strFileName As String)

        Dim iCntr1 As Integer
        Dim iCntr2 As Integer
        ' Every element name is this prefix plus a local name, so all body elements carry the
        ' ITRForm prefix declared on the root. The helper routines below are passed this same
        ' string.
        Dim strITRFormName As String = "ITRForm:"
        Dim objXMLWriter As Xml.XmlTextWriter
        ' With blnSaveReturn True the caller's path is used without asking. With False the user
        ' picks a path, the suggested name is built from the PAN and assessment year, and the
        ' written file is converted afterwards.
        If blnSaveReturn = True Then
            ' UTF8Encoding(False) suppresses the byte order mark, so the file starts directly with
            ' the XML declaration.
            objXMLWriter = New Xml.XmlTextWriter(strFileName, New System.Text.UTF8Encoding(False))
        Else
            ' Although named as an open dialog, this is a SaveFileDialog. Its filter lists XML
            ' files first and all files second.
            Dim objOpenFileDialog As New SaveFileDialog
            objOpenFileDialog.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
            objOpenFileDialog.FilterIndex = 0
            ' The suggested file name is chosen in priority order. The ERI check box wins over any
            ' form-type selection. Form-type indices 1, 2 and 3 each add their own letter after
            ' "2", and any other index gives a plain "2".
            If chkERI.Checked = True Then
                ' Only the first four characters of the assessment year are used. With PAN text P
                ' and txtAY "2017-18", the suggestion is P_ITR-2_2017_N_0001.
                objOpenFileDialog.FileName = txtPAN.Text & "_ITR-2_" & Microsoft.VisualBasic.Left(txtAY.Text, 4) & "_N_0001"
            ElseIf cboFormType.SelectedIndex = 1 Then
                ' Example: index 1 with txtAY "2017-18" gives the PAN immediately followed by
                ' 2R2017, with no separators.
                objOpenFileDialog.FileName = txtPAN.Text & "2R" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
            ElseIf cboFormType.SelectedIndex = 2 Then
                objOpenFileDialog.FileName = txtPAN.Text & "2I" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
            ElseIf cboFormType.SelectedIndex = 3 Then
                objOpenFileDialog.FileName = txtPAN.Text & "2D" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
            Else
                objOpenFileDialog.FileName = txtPAN.Text & "2" & Microsoft.VisualBasic.Left(txtAY.Text, 4)

            End If
            'Save
            If objOpenFileDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                ' Cancelling leaves before the writer exists, so no file is opened or overwritten
                ' and filePath keeps whatever value it had before.
                Exit Sub
            End If
            ' Stored so that the conversion call after Close works on this same file.
            filePath = objOpenFileDialog.FileName
            objXMLWriter = New Xml.XmlTextWriter(objOpenFileDialog.FileName, New System.Text.UTF8Encoding(False))

        End If
        ' Indented formatting affects only layout. WriteStartDocument then emits the XML
        ' declaration, which has to precede the root element.
        objXMLWriter.Formatting = Xml.Formatting.Indented
        objXMLWriter.WriteStartDocument()
        ' Element names are passed with their prefix already attached, and the xmlns attributes
        ' written next declare those prefixes on the root. The root element stays open until
        ' WriteEndDocument at the very end.
        objXMLWriter.WriteStartElement("ITRETURN:ITR")
        ' The xsi prefix used here is declared a few attributes later. All of these attributes
        ' land in the same start tag, and namespace declarations apply to the whole tag, so their
        ' order within it does not matter.
        objXMLWriter.WriteAttributeString("xsi:schemaLocation", "http://incometaxindiaefiling.gov.in/main ITRMain17.xsd")
        objXMLWriter.WriteAttributeString("xmlns:ITRETURN", "http://incometaxindiaefiling.gov.in/main")
        objXMLWriter.WriteAttributeString("xmlns:ITRForm", "http://incometaxindiaefiling.gov.in/master")
        objXMLWriter.WriteAttributeString("xmlns:ITR2FORM", "http://incometaxindiaefiling.gov.in/ITR2")
        objXMLWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")

        'Form ITR-2
        objXMLWriter.WriteStartElement("ITR2FORM:ITR2")

        'Creation Info
        objXMLWriter.WriteStartElement(strITRFormName & "CreationInfo")
        ' SWVersionNo comes from the running application's product version, so it follows the
        ' build version rather than being fixed text.
        objXMLWriter.WriteElementString(strITRFormName & "SWVersionNo", Application.ProductVersion.ToString())
        objXMLWriter.WriteElementString(strITRFormName & "SWCreatedBy", "SW10001051")
        objXMLWriter.WriteElementString(strITRFormName & "XMLCreatedBy", "SW10001051")
        ' The creation date is the local date at generation time, written as a four-digit year,
        ' month and day separated by hyphens.
        objXMLWriter.WriteElementString(strITRFormName & "XMLCreationDate", Format(Now, "yyyy-MM-dd"))
        ' Both branches write the element, so IntermediaryCity is always present. A non-blank
        ' value is trimmed, and blank input gives an empty element.
        If txtIntermediaryCity.Text <> "" Then
            objXMLWriter.WriteElementString(strITRFormName & "IntermediaryCity", Trim(txtIntermediaryCity.Text))
        Else
            objXMLWriter.WriteElementString(strITRFormName & "IntermediaryCity", "")
        End If

        objXMLWriter.WriteElementString(strITRFormName & "Digest", "-")

        'End CreationInfo
        objXMLWriter.WriteEndElement()

        'Form_ITR2
        objXMLWriter.WriteStartElement(strITRFormName & "Form_ITR2")
        ' FormName, Description, SchemaVer and FormVer are constants. Only AssessmentYear depends
        ' on input.
        objXMLWriter.WriteElementString(strITRFormName & "FormName", "ITR-2")
        objXMLWriter.WriteElementString(strITRFormName & "Description", "For Indls and HUFs partners in firms and not having any proprietorship")
        ' AssessmentYear keeps only the leading four characters of txtAY, so "2017-18" is written
        ' as 2017.
        objXMLWriter.WriteElementString(strITRFormName & "AssessmentYear", Microsoft.VisualBasic.Left(txtAY.Text, 4))
        objXMLWriter.WriteElementString(strITRFormName & "SchemaVer", "Ver1.0")
        objXMLWriter.WriteElementString(strITRFormName & "FormVer", "Ver1.1")
        objXMLWriter.WriteEndElement() 'close Form_ITR2

        ' The general part is written by a helper through the same writer, so its elements land
        ' between Form_ITR2 and PartB-TI. Moving this call moves them in the output.
        GeneratePartA_GEN1(objXMLWriter, strITRFormName)

        'Part B-TI
        objXMLWriter.WriteStartElement(strITRFormName & "PartB-TI")
        ' Val reads leading digits and stops at the first character it cannot parse, so "" gives 0
        ' and "1,250" gives 1. The Double result is turned into text implicitly because Option
        ' Strict is off. Every amount below goes through the same conversion.
        objXMLWriter.WriteElementString(strITRFormName & "Salaries", Val(txtSalIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "IncomeFromHP", Val(txtHPIncome.Text))
        ' ProfBusGain wraps a single total and is opened and closed around that one child.
        objXMLWriter.WriteStartElement(strITRFormName & "ProfBusGain")
        objXMLWriter.WriteElementString(strITRFormName & "TotProfBusGain", Val(txtBPIncome.Text))
        objXMLWriter.WriteEndElement()
        'Capital Gains
        objXMLWriter.WriteStartElement(strITRFormName & "CapGain")
        'Short Term
        objXMLWriter.WriteStartElement(strITRFormName & "ShortTerm")
        ' The short-term figures and TotalShortTerm each come from their own box. Nothing is
        ' summed here; whatever each box holds is written.
        objXMLWriter.WriteElementString(strITRFormName & "ShortTerm15Per", Val(txtSTCG15Per.Text))
        objXMLWriter.WriteElementString(strITRFormName & "ShortTerm30Per", Val(txtSTCG30Per.Text))
        objXMLWriter.WriteElementString(strITRFormName & "ShortTermAppRate", Val(txtSTCGAppRate.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TotalShortTerm", Val(txtTotalSTCG.Text))
        objXMLWriter.WriteEndElement()
        'Long Term
        objXMLWriter.WriteStartElement(strITRFormName & "LongTerm")
        objXMLWriter.WriteElementString(strITRFormName & "LongTerm10Per", Val(txtLTCG10Per.Text))
        objXMLWriter.WriteElementString(strITRFormName & "LongTerm20Per", Val(txtLTCG20Per.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TotalLongTerm", Val(txtLTCG.Text))
        objXMLWriter.WriteEndElement()
        ' TotalCapGains comes after the two closed groups but is still inside CapGain, whose end
        ' tag follows.
        objXMLWriter.WriteElementString(strITRFormName & "TotalCapGains", Val(txtCGIncome.Text))
        'End Capital Gains
        objXMLWriter.WriteEndElement()
        'IncFromOS
        objXMLWriter.WriteStartElement(strITRFormName & "IncFromOS")
        objXMLWriter.WriteElementString(strITRFormName & "OtherSrcThanOwnRaceHorse", Val(txtOtherIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "IncChargblSplRate", Val(txtIncSplRate.Text))
        objXMLWriter.WriteElementString(strITRFormName & "FromOwnRaceHorse", Val(txtRaceHorseIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TotIncFromOS", Val(txtTotalOtherSourceIncome.Text))
        'End IncFromOS
        objXMLWriter.WriteEndElement()
        'TotalTI
        objXMLWriter.WriteElementString(strITRFormName & "TotalTI", Val(txtTotal.Text))
        ' The remaining part B-TI lines are written one per box in a fixed sequence with no
        ' checks, so a blank box becomes 0.
        objXMLWriter.WriteElementString(strITRFormName & "CurrentYearLoss", Val(txtLossesOfCurrentYear.Text))
        objXMLWriter.WriteElementString(strITRFormName & "BalanceAfterSetoffLosses", Val(txtBalanceAftSetOff.Text))
        objXMLWriter.WriteElementString(strITRFormName & "BroughtFwdLossesSetoff", Val(txtBfLossesSetOff.Text))
        objXMLWriter.WriteElementString(strITRFormName & "GrossTotalIncome", Val(txtGrossTotalIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "IncChargeTaxSplRate111A112", Val(txtSplIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "DeductionsUnderScheduleVIA", Val(txtDeductionChapVIA.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TotalIncome", Val(txtBalanceTotalIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "IncChargeableTaxSplRates", Val(txtSchSITotalIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "NetAgricultureIncomeOrOtherIncomeForRate", Val(txtAgriIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "AggregateIncome", Val(txtAggregateIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "LossesOfCurrentYearCarriedFwd", Val(txtLossesOfCrYear.Text))
        'End Part B-TI
        objXMLWriter.WriteEndElement()
        'Part B-TTI
        objXMLWriter.WriteStartElement(strITRFormName & "PartB_TTI")
        objXMLWriter.WriteStartElement(strITRFormName & "ComputationOfTaxLiability")
        objXMLWriter.WriteStartElement(strITRFormName & "TaxPayableOnTI")
        ' PartB_TTI nests here through ComputationOfTaxLiability and then TaxPayableOnTI. Each
        ' WriteEndElement closes only the innermost open element, which is why the trailing
        ' comments name the element being ended.
        objXMLWriter.WriteElementString(strITRFormName & "TaxAtNormalRatesOnAggrInc", Val(txtNormalRateTax.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TaxAtSpecialRates", Val(txtSplRateTax.Text))
        objXMLWriter.WriteElementString(strITRFormName & "RebateOnAgriInc", Val(txtRebate.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TaxPayableOnTotInc", Val(txtTaxPayableOnTotalIncome.Text))
        objXMLWriter.WriteEndElement() 'close TaxPayableOnTI
        objXMLWriter.WriteElementString(strITRFormName & "Rebate87A", Val(txtRebate87A.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TaxPayableOnRebate", Val(txtTaxPybleOnRebate.Text))
        '2017_18 Surcharge Start
        If strAY >= "2017-18" Then
            ' strAY is compared as a string. The fixed "yyyy-yy" shape makes text order match year
            ' order, so "2018-19" takes this branch and "2016-17" does not. From 2017-18 on, three
            ' surcharge elements are written.
            objXMLWriter.WriteElementString(strITRFormName & "Surcharge25ofSI", Val(txtSurcharge25per.Text))
            objXMLWriter.WriteElementString(strITRFormName & "SurchargeOnAboveCrore", Val(txtSurcharge.Text))
            objXMLWriter.WriteElementString(strITRFormName & "TotalSurcharge", Val(txtTotSurcharge.Text))
        Else
            ' Earlier years write only SurchargeOnAboveCrore, taken from the same box the newer
            ' branch uses.
            objXMLWriter.WriteElementString(strITRFormName & "SurchargeOnAboveCrore", Val(txtSurcharge.Text))
        End If
        '2017_18 Surcharge End
        objXMLWriter.WriteElementString(strITRFormName & "EducationCess", Val(txtEduCess.Text))
        objXMLWriter.WriteElementString(strITRFormName & "GrossTaxLiability", Val(txtGrossTaxLiability.Text))
        objXMLWriter.WriteStartElement(strITRFormName & "TaxRelief")
        objXMLWriter.WriteElementString(strITRFormName & "Section89", Val(txtRelief89.Text))
        objXMLWriter.WriteElementString(strITRFormName & "Section90", Val(txtRelief90.Text))
        objXMLWriter.WriteElementString(strITRFormName & "Section91", Val(txtRelief91.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TotTaxRelief", Val(txtTotalRelief.Text))
        objXMLWriter.WriteEndElement() 'close tax relief
        ' NetTaxLiability follows the closed TaxRelief group and is a direct child of
        ' ComputationOfTaxLiability.
        objXMLWriter.WriteElementString(strITRFormName & "NetTaxLiability", Val(txtNetTaxLiability.Text))
        objXMLWriter.WriteStartElement(strITRFormName & "IntrstPay")
        ' Each interest amount and the total come from separate boxes, and the total is not
        ' recomputed here.
        objXMLWriter.WriteElementString(strITRFormName & "IntrstPayUs234A", Val(txtInt234A.Text))
        objXMLWriter.WriteElementString(strITRFormName & "IntrstPayUs234B", Val(txtInt234B.Text))
        objXMLWriter.WriteElementString(strITRFormName & "IntrstPayUs234C", Val(txtInt234C.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TotalIntrstPay", Val(txtTotalInterest.Text))
        objXMLWriter.WriteEndElement() 'close IntrstPay
        ' This element and the close after it end the tax computation. TaxPaid below is its
        ' sibling inside PartB_TTI.
        objXMLWriter.WriteElementString(strITRFormName & "AggregateTaxInterestLiability", Val(txtAggregateLiability.Text))
        objXMLWriter.WriteEndElement() 'Close ComputationOfTaxLiability
        'Taxes Paid
        objXMLWriter.WriteStartElement(strITRFormName & "TaxPaid")
        ' TaxesPaid is nested inside TaxPaid. BalTaxPayable is written after TaxesPaid closes, so
        ' it sits directly under TaxPaid.
        objXMLWriter.WriteStartElement(strITRFormName & "TaxesPaid")
        objXMLWriter.WriteElementString(strITRFormName & "AdvanceTax", Val(txtAdvTaxPaid.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TDS", Val(txtTDSPaid.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TCS", Val(txtTCSPaid.Text))
        objXMLWriter.WriteElementString(strITRFormName & "SelfAssessmentTax", Val(txtSATaxPaid.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TotalTaxesPaid", Val(txtTotalTaxesPaid.Text))
        objXMLWriter.WriteEndElement() 'Close TaxesPaid
        objXMLWriter.WriteElementString(strITRFormName & "BalTaxPayable", Val(txtTaxPayable.Text))
        objXMLWriter.WriteEndElement() 'Close TaxPaid
        'Refund
        objXMLWriter.WriteStartElement(strITRFormName & "Refund")
        ' Refund holds the refund amount and then one BankAccountDtls block. That block contains
        ' the primary account, every additional account row and every foreign account row.
        objXMLWriter.WriteElementString(strITRFormName & "RefundDue", Val(txtRefund.Text))
        objXMLWriter.WriteStartElement(strITRFormName & "BankAccountDtls")
        ' Only the exact text "No" yields N. Any other text, including an empty combo, yields Y.
        objXMLWriter.WriteElementString(strITRFormName & "BankDtlsFlag", If(cboBankFlag.Text = "No", "N", "Y"))

        ' The primary account block is written regardless of the flag. The IFSC code is
        ' upper-cased, and the bank name and account number are trimmed.
        objXMLWriter.WriteStartElement(strITRFormName & "PriBankDetails")
        objXMLWriter.WriteElementString(strITRFormName & "IFSCCode", UCase(txtIFSC.Text))
        objXMLWriter.WriteElementString(strITRFormName & "BankName", Trim(txtBankName.Text))
        objXMLWriter.WriteElementString(strITRFormName & "BankAccountNo", Trim(txtBankAcNumber.Text))
        objXMLWriter.WriteElementString(strITRFormName & "CashDeposited", Val(txtCashDeposited.Text))
        objXMLWriter.WriteEndElement() 'close PriBankDetails
        ' NonEmptyRowCount sets the loop bound. With no filled rows the upper bound is -1 and the
        ' body never runs. Column 3 of this grid is not read; cash deposited comes from column 4.
        For iCntr1 = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            objXMLWriter.WriteStartElement(strITRFormName & "AddtnlBankDetails")
            objXMLWriter.WriteElementString(strITRFormName & "IFSCCode", UCase(sprSchBA_Sheet1.Cells(iCntr1, 0).Text))
            objXMLWriter.WriteElementString(strITRFormName & "BankName", Trim(sprSchBA_Sheet1.Cells(iCntr1, 1).Text))
            objXMLWriter.WriteElementString(strITRFormName & "BankAccountNo", Trim(sprSchBA_Sheet1.Cells(iCntr1, 2).Text))
            objXMLWriter.WriteElementString(strITRFormName & "CashDeposited", Val(sprSchBA_Sheet1.Cells(iCntr1, 4).Value))
            objXMLWriter.WriteEndElement()
        Next
        ' Foreign account values are written as typed, without trimming or upper-casing. Columns
        ' 0, 1 and 3 are written directly, and column 2 goes through the hyphen split below.
        For iCntr1 = 0 To sprBankForeign_Sheet1.NonEmptyRowCount - 1
            objXMLWriter.WriteStartElement(strITRFormName & "ForeignBankDetails")
            objXMLWriter.WriteElementString(strITRFormName & "IBANSWIFTCode", sprBankForeign_Sheet1.Cells(iCntr1, 0).Text)
            objXMLWriter.WriteElementString(strITRFormName & "BankName", sprBankForeign_Sheet1.Cells(iCntr1, 1).Text)
            ' The country is written only when the cell text contains a hyphen, and it is the text
            ' after the first hyphen, so "ABC-XY" gives XY. With several hyphens only the second
            ' piece is kept. Without a hyphen, CountryCode is left out.
            If sprBankForeign_Sheet1.Cells(iCntr1, 2).Text.Contains("-") Then
                objXMLWriter.WriteElementString(strITRFormName & "CountryCode", Split(sprBankForeign_Sheet1.Cells(iCntr1, 2).Text, "-")(1))
            End If

            objXMLWriter.WriteElementString(strITRFormName & "BankAccountNo", sprBankForeign_Sheet1.Cells(iCntr1, 3).Text)
            objXMLWriter.WriteEndElement()
        Next
        ' These two closes end BankAccountDtls and then Refund. The number of closes has to match
        ' the opens above, or later elements would nest in the wrong place.
        objXMLWriter.WriteEndElement() 'Close BankAccountDtls
        objXMLWriter.WriteEndElement() 'Close Refund
        ' Only the exact text "Yes" writes YES. Everything else, blank included, writes NO.
        If cboYNOutsideIndia.Text = "Yes" Then
            objXMLWriter.WriteElementString(strITRFormName & "AssetOutIndiaFlag", "YES")
        Else
            objXMLWriter.WriteElementString(strITRFormName & "AssetOutIndiaFlag", "NO")

        End If
        objXMLWriter.WriteEndElement() 'Close PartB_TTI
        'Verification
        objXMLWriter.WriteStartElement(strITRFormName & "Verification")
        ' Declaration carries the name, father's name and verification PAN exactly as typed, with
        ' no trimming.
        objXMLWriter.WriteStartElement(strITRFormName & "Declaration")
        objXMLWriter.WriteElementString(strITRFormName & "AssesseeVerName", txtFullName.Text)
        objXMLWriter.WriteElementString(strITRFormName & "FatherName", txtFatherName.Text)
        objXMLWriter.WriteElementString(strITRFormName & "AssesseeVerPAN", txtVerificationPAN.Text)
        objXMLWriter.WriteEndElement()
        objXMLWriter.WriteElementString(strITRFormName & "Place", txtFormPlace.Text)
        ' A date that IsDate accepts is reformatted to yyyy-MM-dd. Anything IsDate rejects falls
        ' back to today's date.
        If IsDate(mskFormDate.Text) Then
            objXMLWriter.WriteElementString(strITRFormName & "Date", Format(CDate(mskFormDate.Text), "yyyy-MM-dd"))
        Else
            objXMLWriter.WriteElementString(strITRFormName & "Date", Format(Date.Now, "yyyy-MM-dd"))
        End If
        ' Closes Verification, inside which Place and Date sit beside Declaration.
        objXMLWriter.WriteEndElement()

        'Taxpayer Representative Details
        If txtTRPIDNo.Text <> "" Then
            ' The preparer block appears only when the identification number box has text. The
            ' name and amount are not checked, so they may be written blank or as 0.
            objXMLWriter.WriteStartElement(strITRFormName & "TaxReturnPreparer")
            objXMLWriter.WriteElementString(strITRFormName & "IdentificationNoOfTRP", txtTRPIDNo.Text)
            objXMLWriter.WriteElementString(strITRFormName & "NameOfTRP", txtTRPName.Text)
            objXMLWriter.WriteElementString(strITRFormName & "ReImbFrmGov", Val(txtTRPAmount.Text))
            objXMLWriter.WriteEndElement()
        End If

        'Schedule_S
        If sprSalary_Sheet1.NonEmptyRowCount > 0 Then

            ' The whole salary schedule, including its total, is omitted when the salary grid has
            ' no filled rows.
            objXMLWriter.WriteStartElement(strITRFormName & "ScheduleS")
            For iCntr1 = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
                objXMLWriter.WriteStartElement(strITRFormName & "Salaries")
                objXMLWriter.WriteElementString(strITRFormName & "NameOfEmployer", sprSalary_Sheet1.Cells(iCntr1, 0).Text)
                ' Employer PAN is optional: a blank cell leaves the element out rather than
                ' writing it empty.
                If sprSalary_Sheet1.Cells(iCntr1, 1).Text <> "" Then
                    objXMLWriter.WriteElementString(strITRFormName & "PANofEmployer", sprSalary_Sheet1.Cells(iCntr1, 1).Text)
                End If
                objXMLWriter.WriteStartElement(strITRFormName & "AddressDetail")
                objXMLWriter.WriteElementString(strITRFormName & "AddrDetail", sprSalary_Sheet1.Cells(iCntr1, 2).Text)
                objXMLWriter.WriteElementString(strITRFormName & "CityOrTownOrDistrict", sprSalary_Sheet1.Cells(iCntr1, 3).Text)
                ' The state column text goes through EncodeState before writing. The other address
                ' cells are written as typed.
                objXMLWriter.WriteElementString(strITRFormName & "StateCode", EncodeState(sprSalary_Sheet1.Cells(iCntr1, 4).Text))
                objXMLWriter.WriteElementString(strITRFormName & "PinCode", sprSalary_Sheet1.Cells(iCntr1, 5).Text)
                objXMLWriter.WriteEndElement()
                objXMLWriter.WriteStartElement(strITRFormName & "Salarys")
                objXMLWriter.WriteElementString(strITRFormName & "Salary", Val(sprSalary_Sheet1.Cells(iCntr1, 6).Value))
                ' After Salary from column 6, both branches write the same nine amounts from
                ' columns 7 to 15; only the element sequence differs. From 2017-18 the values from
                ' columns 11 to 15 come first and the four exemption values from columns 7 to 10
                ' come last. Earlier years write the exemptions first.
                If strAY >= "2017-18" Then
                    objXMLWriter.WriteElementString(strITRFormName & "AllowancesNotExempt", Val(sprSalary_Sheet1.Cells(iCntr1, 11).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "ValueOfPerquisites", Val(sprSalary_Sheet1.Cells(iCntr1, 12).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "ProfitsinLieuOfSalary", Val(sprSalary_Sheet1.Cells(iCntr1, 13).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "DeductionUnderSection16", Val(sprSalary_Sheet1.Cells(iCntr1, 14).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "IncomeFromSalary", Val(sprSalary_Sheet1.Cells(iCntr1, 15).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "ExemptUSection10Travel", Val(sprSalary_Sheet1.Cells(iCntr1, 7).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "ExemptUSection10NonMonetary", Val(sprSalary_Sheet1.Cells(iCntr1, 8).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "ExemptUSection10HouseRent", Val(sprSalary_Sheet1.Cells(iCntr1, 9).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "ExemptUSection10Oth", Val(sprSalary_Sheet1.Cells(iCntr1, 10).Value))
                Else
                    objXMLWriter.WriteElementString(strITRFormName & "ExemptUSection10Travel", Val(sprSalary_Sheet1.Cells(iCntr1, 7).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "ExemptUSection10NonMonetary", Val(sprSalary_Sheet1.Cells(iCntr1, 8).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "ExemptUSection10HouseRent", Val(sprSalary_Sheet1.Cells(iCntr1, 9).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "ExemptUSection10Oth", Val(sprSalary_Sheet1.Cells(iCntr1, 10).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "AllowancesNotExempt", Val(sprSalary_Sheet1.Cells(iCntr1, 11).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "ValueOfPerquisites", Val(sprSalary_Sheet1.Cells(iCntr1, 12).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "ProfitsinLieuOfSalary", Val(sprSalary_Sheet1.Cells(iCntr1, 13).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "DeductionUnderSection16", Val(sprSalary_Sheet1.Cells(iCntr1, 14).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "IncomeFromSalary", Val(sprSalary_Sheet1.Cells(iCntr1, 15).Value))
                End If
                ' The first close ends Salarys, and the next ends the Salaries element for this
                ' employer.
                objXMLWriter.WriteEndElement()
                'salary
                objXMLWriter.WriteEndElement()
            Next
            ' The total is taken from a text box rather than summed from the rows just written.
            objXMLWriter.WriteElementString(strITRFormName & "TotIncUnderHeadSalaries", Val(txtSalaryIncome.Text))
            objXMLWriter.WriteEndElement()
        End If

        'Schedule HP
        If txtHousePropIncome.Text <> "" Then
            ' Whether this schedule is written depends only on the income box having any text, so
            ' "0" still produces it. Grid columns from 1 onwards are properties, and column 0 is
            ' not read as one. Grid rows hold the fields: 0 to 3 are address parts, 4 the co-owned
            ' flag, 5 the share, 6 the occupancy and 9 to 18 the rent figures.
            objXMLWriter.WriteStartElement(strITRFormName & "ScheduleHP")
            'Property Details
            For iCntr1 = 1 To sprHouseProperty_Sheet1.ColumnCount - 1
                'Check whether atleast one property is entered.

                If sprHouseProperty_Sheet1.Cells(0, iCntr1).Text <> "" Or sprHouseProperty_Sheet1.Cells(1, iCntr1).Text <> "" Or sprHouseProperty_Sheet1.Cells(2, iCntr1).Text <> "" Or Val(sprHouseProperty_Sheet1.Cells(9, iCntr1).Value) <> 0 Or Val(sprHouseProperty_Sheet1.Cells(10, iCntr1).Value) <> 0 Or Val(sprHouseProperty_Sheet1.Cells(11, iCntr1).Value) <> 0 Or Val(sprHouseProperty_Sheet1.Cells(16, iCntr1).Value) <> 0 Then
                    ' A property column is written only if its address, city or state text is
                    ' filled, or one of rows 9, 10, 11 or 16 is non-zero. An otherwise empty
                    ' column is skipped but keeps its column number.
                    objXMLWriter.WriteStartElement(strITRFormName & "PropertyDetails")
                    ' HPSNo is the grid column index, so a skipped column leaves a gap: filled
                    ' columns 1 and 3 give HPSNo 1 and 3. The same number links co-owner and
                    ' tenant rows to this property.
                    objXMLWriter.WriteElementString(strITRFormName & "HPSNo", iCntr1.ToString)
                    ' From 2017-18 the address element changes name and gains CountryCode. The
                    ' elements inside are otherwise the same.
                    If strAY >= "2017-18" Then
                        objXMLWriter.WriteStartElement(strITRFormName & "AddressDetailWithZipCode")
                    Else
                        objXMLWriter.WriteStartElement(strITRFormName & "AddressDetail")

                    End If
                    objXMLWriter.WriteElementString(strITRFormName & "AddrDetail", sprHouseProperty_Sheet1.Cells(0, iCntr1).Text)
                    objXMLWriter.WriteElementString(strITRFormName & "CityOrTownOrDistrict", sprHouseProperty_Sheet1.Cells(1, iCntr1).Text)
                    objXMLWriter.WriteElementString(strITRFormName & "StateCode", EncodeState(sprHouseProperty_Sheet1.Cells(2, iCntr1).Text))
                    If strAY >= "2017-18" Then
                        ' CountryCode is the fixed value 91 for every property. It is passed as an
                        ' integer and converted to text implicitly.
                        objXMLWriter.WriteElementString(strITRFormName & "CountryCode", 91)
                    End If

                    objXMLWriter.WriteElementString(strITRFormName & "PinCode", sprHouseProperty_Sheet1.Cells(3, iCntr1).Text)
                    objXMLWriter.WriteEndElement()

                    ' The check cell's value is compared with "True", so a ticked cell gives YES
                    ' and an unticked or empty one gives NO.
                    If sprHouseProperty_Sheet1.Cells(4, iCntr1).Value = "True" Then
                        objXMLWriter.WriteElementString(strITRFormName & "PropCoOwnedFlg", "YES")

                    Else
                        objXMLWriter.WriteElementString(strITRFormName & "PropCoOwnedFlg", "NO")
                    End If
                    ' The share cell is scaled by 100, so 0.5 is written as 50. The same scaling
                    ' applies to co-owner shares, firm profit shares and special-rate percentages
                    ' below.
                    objXMLWriter.WriteElementString(strITRFormName & "AsseseeShareProperty", Val(sprHouseProperty_Sheet1.Cells(5, iCntr1).Value) * 100)

                    'sprITR2CoOwnerProp check any property sno matches this column.

                    If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then

                        ' All co-owner rows are scanned for each property, so one property can get
                        ' several CoOwners elements, in grid order.
                        For iCntr2 = 0 To (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1)

                            ' Column 0 text is compared with the integer column index, and Option
                            ' Strict Off converts the text to a number, so a cell holding "2"
                            ' matches property column 2. Text that cannot convert raises an
                            ' InvalidCastException. The same cell value is then written as
                            ' CoOwnersSNo, so it repeats the property number rather than counting
                            ' co-owners.
                            If sprITR2CoOwnerProp_Sheet1.Cells(iCntr2, 0).Text = iCntr1 Then
                                objXMLWriter.WriteStartElement(strITRFormName & "CoOwners")
                                objXMLWriter.WriteElementString(strITRFormName & "CoOwnersSNo", sprITR2CoOwnerProp_Sheet1.Cells(iCntr2, 0).Value)
                                objXMLWriter.WriteElementString(strITRFormName & "NameCoOwner", sprITR2CoOwnerProp_Sheet1.Cells(iCntr2, 1).Text)
                                objXMLWriter.WriteElementString(strITRFormName & "PAN_CoOwner", sprITR2CoOwnerProp_Sheet1.Cells(iCntr2, 2).Text)
                                objXMLWriter.WriteElementString(strITRFormName & "PercentShareProperty", Val(sprITR2CoOwnerProp_Sheet1.Cells(iCntr2, 3).Value) * 100)
                                objXMLWriter.WriteEndElement()
                            End If
                        Next


                    End If

                    ' Occupancy text maps to one letter: "Self-Occupied" gives N, "Deemed let out"
                    ' gives D, and any other text, blank included, gives Y.
                    If sprHouseProperty_Sheet1.Cells(6, iCntr1).Text = "Self-Occupied" Then
                        objXMLWriter.WriteElementString(strITRFormName & "ifLetOut", "N")

                    ElseIf sprHouseProperty_Sheet1.Cells(6, iCntr1).Text = "Deemed let out" Then
                        objXMLWriter.WriteElementString(strITRFormName & "ifLetOut", "D")
                    Else
                        objXMLWriter.WriteElementString(strITRFormName & "ifLetOut", "Y")


                    End If
                    'Tenant
                    If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then

                        ' iCntr is declared with an initializer inside the property loop, so it
                        ' restarts at 0 for each property. Two matching tenant rows therefore get
                        ' TenantSNo 1 and 2, whatever their grid row numbers are.
                        Dim iCntr As Short = 0
                        For iCntr2 = 0 To (sprTenantDetails_Sheet1.NonEmptyRowCount - 1)
                            If sprTenantDetails_Sheet1.Cells(iCntr2, 0).Text = iCntr1 Then
                                objXMLWriter.WriteStartElement(strITRFormName & "TenantDetails")
                                objXMLWriter.WriteElementString(strITRFormName & "TenantSNo", (iCntr + 1).ToString)
                                objXMLWriter.WriteElementString(strITRFormName & "NameofTenant", sprTenantDetails_Sheet1.Cells(iCntr2, 1).Text)
                                ' The tenant PAN is written only when its text is exactly ten
                                ' characters. Shorter, longer or blank entries leave the element
                                ' out.
                                If Len(sprTenantDetails_Sheet1.Cells(iCntr2, 2).Text) = 10 Then
                                    objXMLWriter.WriteElementString(strITRFormName & "PANofTenant", sprTenantDetails_Sheet1.Cells(iCntr2, 2).Text)
                                End If
                                iCntr = iCntr + 1
                                objXMLWriter.WriteEndElement()
                            End If
                        Next

                    End If
                    'end of tenant

                    objXMLWriter.WriteStartElement(strITRFormName & "Rentdetails")
                    ' Rent details come from grid rows 9 to 18 of this column, one element per row
                    ' in row order, with nothing computed here.
                    objXMLWriter.WriteElementString(strITRFormName & "AnnualLetableValue", Val(sprHouseProperty_Sheet1.Cells(9, iCntr1).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "RentNotRealized", Val(sprHouseProperty_Sheet1.Cells(10, iCntr1).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "LocalTaxes", Val(sprHouseProperty_Sheet1.Cells(11, iCntr1).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "TotalUnrealizedAndTax", Val(sprHouseProperty_Sheet1.Cells(12, iCntr1).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "BalanceALV", Val(sprHouseProperty_Sheet1.Cells(13, iCntr1).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "AnnualOfPropOwned", Val(sprHouseProperty_Sheet1.Cells(14, iCntr1).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "ThirtyPercentOfBalance", Val(sprHouseProperty_Sheet1.Cells(15, iCntr1).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "IntOnBorwCap", Val(sprHouseProperty_Sheet1.Cells(16, iCntr1).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "TotalDeduct", Val(sprHouseProperty_Sheet1.Cells(17, iCntr1).Value))
                    objXMLWriter.WriteElementString(strITRFormName & "IncomeOfHP", Val(sprHouseProperty_Sheet1.Cells(18, iCntr1).Value))
                    objXMLWriter.WriteEndElement()
                    ' The first close ends Rentdetails, and the second ends PropertyDetails for
                    ' this column.
                    objXMLWriter.WriteEndElement()
                End If
            Next
            ' The schedule-level lines come after all property blocks and are written once.
            objXMLWriter.WriteElementString(strITRFormName & "RentOfEarlierYrSec25AandAA", Val(txtRentEarlierYear.Text))
            ' Arrears of rent are written only when strAY sorts at or before "2016-17", so 2017-18
            ' and later omit the element.
            If strAY <= "2016-17" Then
                objXMLWriter.WriteElementString(strITRFormName & "RentArearsSec25BAfter30pcDeduct", Val(txtArrearsOfRent.Text))
            End If
            objXMLWriter.WriteElementString(strITRFormName & "TotalIncomeChargeableUnHP", Val(txtHousePropIncome.Text))
            objXMLWriter.WriteEndElement()
        End If

        'Schedule IF
        If sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0 Then
            ' Each filled firm row gives one PartnerFirmDetails element, and the schedule is left
            ' out when the grid has no filled rows. The firm name is trimmed and the PAN is
            ' written as typed.
            objXMLWriter.WriteStartElement(strITRFormName & "ScheduleIF")
            For iCntr1 = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1
                objXMLWriter.WriteStartElement(strITRFormName & "PartnerFirmDetails")
                objXMLWriter.WriteElementString(strITRFormName & "FirmName", Trim(sprSchIFPartenerDetail_Sheet1.Cells(iCntr1, 0).Text))
                objXMLWriter.WriteElementString(strITRFormName & "FirmPAN", sprSchIFPartenerDetail_Sheet1.Cells(iCntr1, 1).Text)
                ' Only a cell holding exactly "Y" counts as liable to audit; "y", "Yes" or blank
                ' give N. The Sec92E flag below applies the same rule to column 3.
                If sprSchIFPartenerDetail_Sheet1.Cells(iCntr1, 2).Text = "Y" Then
                    objXMLWriter.WriteElementString(strITRFormName & "IsLiableToAudit", "Y")
                Else
                    objXMLWriter.WriteElementString(strITRFormName & "IsLiableToAudit", "N")
                End If

                ' Sec92EFirmFlag is written only when strAY sorts at or after "2016-17".
                If strAY >= "2016-17" Then
                    If sprSchIFPartenerDetail_Sheet1.Cells(iCntr1, 3).Text = "Y" Then
                        objXMLWriter.WriteElementString(strITRFormName & "Sec92EFirmFlag", "Y")
                    Else
                        objXMLWriter.WriteElementString(strITRFormName & "Sec92EFirmFlag", "N")
                    End If
                End If

                ' The profit share percent is the cell value times 100, so 0.25 gives 25. The
                ' amount and capital balance are written unscaled.
                objXMLWriter.WriteElementString(strITRFormName & "ProfitSharePercent", Val(sprSchIFPartenerDetail_Sheet1.Cells(iCntr1, 4).Value) * 100)
                objXMLWriter.WriteElementString(strITRFormName & "ProfitShareAmt", Val(sprSchIFPartenerDetail_Sheet1.Cells(iCntr1, 5).Value))
                objXMLWriter.WriteElementString(strITRFormName & "FirmCapBalOn31Mar", Val(sprSchIFPartenerDetail_Sheet1.Cells(iCntr1, 6).Value))
                objXMLWriter.WriteEndElement()
            Next

            ' Both totals come from text boxes and are written after all firm rows, before the
            ' schedule closes.
            objXMLWriter.WriteElementString(strITRFormName & "TotalProfitShareAmt", Val(txtTotalAmtOfShare.Text))
            objXMLWriter.WriteElementString(strITRFormName & "TotalFirmCapBalOn31Mar", Val(txtCapitalBalance.Text))
            objXMLWriter.WriteEndElement()

        End If

        'Schedule BP(A)
        If sprDetailsofInvfrmPartener_Sheet1.NonEmptyRowCount > 0 Then

            ' ScheduleBPA is written only when the partner-income grid has filled rows. Each row
            ' gives one PartnerFirmIncomes block read straight across columns 0 to 5.
            objXMLWriter.WriteStartElement(strITRFormName & "ScheduleBPA")

            For iCntr1 = 0 To sprDetailsofInvfrmPartener_Sheet1.NonEmptyRowCount - 1

                objXMLWriter.WriteStartElement(strITRFormName & "PartnerFirmIncomes")
                objXMLWriter.WriteElementString(strITRFormName & "FirmPAN", sprDetailsofInvfrmPartener_Sheet1.Cells(iCntr1, 0).Text)
                objXMLWriter.WriteElementString(strITRFormName & "FirmSalBonComRen", Val(sprDetailsofInvfrmPartener_Sheet1.Cells(iCntr1, 1).Value))
                objXMLWriter.WriteElementString(strITRFormName & "IntFirmCap", Val(sprDetailsofInvfrmPartener_Sheet1.Cells(iCntr1, 2).Value))
                objXMLWriter.WriteElementString(strITRFormName & "TotalIncome", Val(sprDetailsofInvfrmPartener_Sheet1.Cells(iCntr1, 3).Value))
                objXMLWriter.WriteElementString(strITRFormName & "Expenses", Val(sprDetailsofInvfrmPartener_Sheet1.Cells(iCntr1, 4).Value))
                objXMLWriter.WriteElementString(strITRFormName & "NetIncome", Val(sprDetailsofInvfrmPartener_Sheet1.Cells(iCntr1, 5).Value))
                objXMLWriter.WriteEndElement()

            Next

            ' The Total group holds the aggregates from text boxes. The 35AC deduction and net
            ' income then follow directly under ScheduleBPA.
            objXMLWriter.WriteStartElement(strITRFormName & "Total")
            objXMLWriter.WriteElementString(strITRFormName & "AggreFirmSalBonComRen", Val(txtTotalRemuneration.Text))
            objXMLWriter.WriteElementString(strITRFormName & "AggreIntFirmCap", Val(txtTotalInterestReceived.Text))
            objXMLWriter.WriteElementString(strITRFormName & "AggreTotalIncome", Val(txtTotalFirmIncome.Text))
            objXMLWriter.WriteElementString(strITRFormName & "AggreExpensesTotal", Val(txtTotalExpenses.Text))
            objXMLWriter.WriteElementString(strITRFormName & "AggreNetIncome", Val(txtNetFirmIncome.Text))
            objXMLWriter.WriteEndElement()

            objXMLWriter.WriteElementString(strITRFormName & "DeductSchemeUs35AC", Val(txtDeduction35AC.Text))
            objXMLWriter.WriteElementString(strITRFormName & "NetIncFrmBus", Val(txtNetTotalFromBP.Text))
            objXMLWriter.WriteEndElement()
        End If

        'Schedule CG
        GenerateScheduleCGFor23(objXMLWriter, strITRFormName)

        'Schedule OS
        GenerateScheduleOS(objXMLWriter, strITRFormName)

        'Schedule CYLA
        Dim arrIncomeHead(9) As String

        ' Ten income heads, at indices 0 to 9, name the per-head elements of both the CYLA and
        ' BFLA schedules. Each head is paired with a grid row by position, so this order decides
        ' which row is written under which head.
        arrIncomeHead(0) = "Salary"
        arrIncomeHead(1) = "HP"
        arrIncomeHead(2) = "BusProfExclSpecProf"
        arrIncomeHead(3) = "STCG15Per"
        arrIncomeHead(4) = "STCG30Per"
        arrIncomeHead(5) = "STCGAppRate"
        arrIncomeHead(6) = "LTCG10Per"
        arrIncomeHead(7) = "LTCG20Per"
        arrIncomeHead(8) = "OthSrcExclRaceHorse"
        arrIncomeHead(9) = "OthSrcRaceHorse"

        objXMLWriter.WriteStartElement(strITRFormName & "ScheduleCYLA")
        ' The loop runs from 1 to 10 because row 0 of the current-year set-off grid holds totals.
        ' Grid row i is written under head i - 1, so row 1 is Salary and row 10 is
        ' OthSrcRaceHorse. Columns 1 to 5 give the income, the three loss set-offs and the
        ' balance.
        For iCntr1 = 1 To arrIncomeHead.Length
            objXMLWriter.WriteStartElement(strITRFormName & arrIncomeHead(iCntr1 - 1))
            objXMLWriter.WriteStartElement(strITRFormName & "IncCYLA")
            objXMLWriter.WriteElementString(strITRFormName & "IncOfCurYrUnderThatHead", Val(sprCurrYearSetoff_Sheet1.Cells(iCntr1, 1).Value))
            objXMLWriter.WriteElementString(strITRFormName & "HPlossCurYrSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(iCntr1, 2).Value))
            objXMLWriter.WriteElementString(strITRFormName & "BusLossSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(iCntr1, 3).Value))
            objXMLWriter.WriteElementString(strITRFormName & "OthSrcLossNoRaceHorseSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(iCntr1, 4).Value))
            objXMLWriter.WriteElementString(strITRFormName & "IncOfCurYrAfterSetOff", Val(sprCurrYearSetoff_Sheet1.Cells(iCntr1, 5).Value))
            objXMLWriter.WriteEndElement()
            objXMLWriter.WriteEndElement()
        Next
        ' Row 0 supplies the total current-year losses, row 11 the total set off and row 12 the
        ' remaining loss, each from columns 2 to 4.
        objXMLWriter.WriteStartElement(strITRFormName & "TotalCurYr")
        objXMLWriter.WriteElementString(strITRFormName & "TotHPlossCurYr", Val(sprCurrYearSetoff_Sheet1.Cells(0, 2).Value))
        objXMLWriter.WriteElementString(strITRFormName & "TotBusLoss", Val(sprCurrYearSetoff_Sheet1.Cells(0, 3).Value))
        objXMLWriter.WriteElementString(strITRFormName & "TotOthSrcLossNoRaceHorse", Val(sprCurrYearSetoff_Sheet1.Cells(0, 4).Value))
        objXMLWriter.WriteEndElement() 'Close totalcuryr
        objXMLWriter.WriteStartElement(strITRFormName & "TotalLossSetOff")
        objXMLWriter.WriteElementString(strITRFormName & "TotHPlossCurYrSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value))
        objXMLWriter.WriteElementString(strITRFormName & "TotBusLossSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value))
        objXMLWriter.WriteElementString(strITRFormName & "TotOthSrcLossNoRaceHorseSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(11, 4).Value))
        objXMLWriter.WriteEndElement() 'close totallosssetoff
        objXMLWriter.WriteStartElement(strITRFormName & "LossRemAftSetOff")
        objXMLWriter.WriteElementString(strITRFormName & "BalHPlossCurYrAftSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(12, 2).Value))
        objXMLWriter.WriteElementString(strITRFormName & "BalBusLossAftSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(12, 3).Value))
        objXMLWriter.WriteElementString(strITRFormName & "BalOthSrcLossNoRaceHorseAftSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(12, 4).Value))
        objXMLWriter.WriteEndElement() 'close LossRemAftSetOff
        objXMLWriter.WriteEndElement() 'close cylaend

        'ScheduleBFLA 
        objXMLWriter.WriteStartElement(strITRFormName & "ScheduleBFLA")


        ' Unlike CYLA, the brought-forward grid has no leading totals row. Row i goes under head
        ' i, so rows 0 to 9 map to the ten heads, and columns 1 to 3 give the income, the loss set
        ' off and the balance.
        For iCntr1 = 0 To (arrIncomeHead.Length - 1)
            objXMLWriter.WriteStartElement(strITRFormName & arrIncomeHead(iCntr1))
            objXMLWriter.WriteStartElement(strITRFormName & "IncBFLA")
            objXMLWriter.WriteElementString(strITRFormName & "IncOfCurYrUndHeadFromCYLA", Val(sprSetoffBfLosses_Sheet1.Cells(iCntr1, 1).Value))
            objXMLWriter.WriteElementString(strITRFormName & "BFlossPrevYrUndSameHeadSetoff", Val(sprSetoffBfLosses_Sheet1.Cells(iCntr1, 2).Value))
            objXMLWriter.WriteElementString(strITRFormName & "IncOfCurYrAfterSetOffBFLosses", Val(sprSetoffBfLosses_Sheet1.Cells(iCntr1, 3).Value))
            objXMLWriter.WriteEndElement()
            objXMLWriter.WriteEndElement()
        Next

        objXMLWriter.WriteStartElement(strITRFormName & "TotalBFLossSetOff")
        ' Row 10, column 2 of the brought-forward grid holds the total brought-forward loss set
        ' off.
        objXMLWriter.WriteElementString(strITRFormName & "TotBFLossSetoff", Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value))
        objXMLWriter.WriteEndElement() 'Close TotalBFLossSetOff

        ' Row 11, column 3 holds the income left after both current-year and brought-forward
        ' set-offs.
        objXMLWriter.WriteElementString(strITRFormName & "IncomeOfCurrYrAftCYLABFLA", Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value))
        objXMLWriter.WriteEndElement() 'close BFLA

        ' Carried-forward losses are written by a helper right after BFLA closes, which places
        ' that schedule next in the output.
        GenerateScheduleCFL(objXMLWriter, strITRFormName)

        'Schedule VI-A
        If sprDeduction_Sheet1.NonEmptyRowCount > 0 Then
            ' The Chapter VI-A schedule helper runs only when the deduction grid has filled rows.
            GenerateScheduleVIA(objXMLWriter, strITRFormName)
        End If

        'Schedule 80-G
        If Val(txtTotalDonations.Text) > 0 Or Val(txtTotalElgDonation.Text) > 0 Then
            ' Schedule 80G is produced when either donation total is positive. Totals that are
            ' zero, blank or negative skip it.
            GenerateSchedule80G(objXMLWriter, strITRFormName)
        End If

        'Schedule SPI
        If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
            ' Each minor-income row gives one SpecifiedPerson. A blank PAN cell drops the PAN
            ' element, and the other text cells are written as typed.
            objXMLWriter.WriteStartElement(strITRFormName & "ScheduleSPI")
            For iCntr1 = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
                objXMLWriter.WriteStartElement(strITRFormName & "SpecifiedPerson")
                objXMLWriter.WriteElementString(strITRFormName & "SpecifiedPersonName", sprMinorIncome_Sheet1.Cells(iCntr1, 0).Text)
                If sprMinorIncome_Sheet1.Cells(iCntr1, 1).Text <> "" Then
                    objXMLWriter.WriteElementString(strITRFormName & "PANofSpecPerson", sprMinorIncome_Sheet1.Cells(iCntr1, 1).Text)
                End If
                objXMLWriter.WriteElementString(strITRFormName & "ReltnShip", sprMinorIncome_Sheet1.Cells(iCntr1, 2).Text)
                objXMLWriter.WriteElementString(strITRFormName & "NatureOfInc", sprMinorIncome_Sheet1.Cells(iCntr1, 3).Text)
                objXMLWriter.WriteElementString(strITRFormName & "AmtIncluded", Val(sprMinorIncome_Sheet1.Cells(iCntr1, 4).Value))
                objXMLWriter.WriteEndElement()
            Next
            objXMLWriter.WriteEndElement() 'Close SchedSPI
        End If

        'Schedule SI
        sprIncChargebleIT3_Sheet1.Columns.Count = 6
        ' Just above, the special-income grid is set to six columns so that column 5 can hold a
        ' "Y" marker for rows already written. Each fixed section below looks for one exact row
        ' label, writes the first match, marks it and stops. A section with no match writes a
        ' placeholder with zero income and tax. blnItemExist carries that found-or-not result and
        ' is reset after each section.
        Dim blnItemExist As Boolean
        '2017-18 DTAA and Others shifted to Head of Income(3) heading(4)
        objXMLWriter.WriteStartElement(strITRFormName & "ScheduleSI")

        ' The label comparison is exact, so a row whose wording differs falls through to the
        ' placeholder. If that row has non-zero tax, it is then written by the Others loop
        ' instead.
        For iCntr1 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text = "111 - Tax on accumulated balance of recognised PF" Then
                objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
                ' SecCode comes from GetOSSectionCode applied to the row label, and the rate is
                ' the cell value times 100.
                objXMLWriter.WriteElementString(strITRFormName & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text))
                objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 1).Value) * 100)
                objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 2).Value))
                objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 3).Value))
                objXMLWriter.WriteEndElement()

                ' Marking column 5 keeps this row from being written a second time by the Others
                ' loop at the end.
                sprIncChargebleIT3_Sheet1.Cells(iCntr1, 5).Text = "Y"
                blnItemExist = True
                Exit For
            End If
        Next
        ' When no row matches, a placeholder entry with code 1, rate 1 and zero amounts is
        ' written, so this section is still present.
        If blnItemExist = False Then
            objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
            objXMLWriter.WriteElementString(strITRFormName & "SecCode", "1")
            objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", "1")
            objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", 0)
            objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", 0)
            objXMLWriter.WriteEndElement()
        End If
        ' The flag is cleared before every search. Without this, a match in one section would
        ' suppress the placeholder in the next.
        blnItemExist = False

        For iCntr1 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text = "DTAA - Double Taxation Avoidance Agreement" Then
                objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
                objXMLWriter.WriteElementString(strITRFormName & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text))
                objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 1).Value) * 100)
                objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 2).Value))
                objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 3).Value))
                objXMLWriter.WriteEndElement()

                sprIncChargebleIT3_Sheet1.Cells(iCntr1, 5).Text = "Y"
                blnItemExist = True
                Exit For
            End If
        Next
        If blnItemExist = False Then
            objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
            objXMLWriter.WriteElementString(strITRFormName & "SecCode", "DTAAOS")
            objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", "1")
            objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", 0)
            objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", 0)
            objXMLWriter.WriteEndElement()
        End If
        blnItemExist = False

        For iCntr1 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text = "111A (STCG on shares where STT paid)" Then
                objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
                objXMLWriter.WriteElementString(strITRFormName & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text))
                objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 1).Value) * 100)
                If Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 2).Value) = 0 Then ' use the alternate amount when the income column is zero
                    ' For example, income 0 with 5000 in column 4 writes 5000; a non-zero value in
                    ' column 2 is always used as it is.
                    objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 4).Value))
                Else
                    objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 2).Value))
                End If
                objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 3).Value))
                objXMLWriter.WriteEndElement()

                sprIncChargebleIT3_Sheet1.Cells(iCntr1, 5).Text = "Y"
                blnItemExist = True
                Exit For
            End If
        Next
        If blnItemExist = False Then
            objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
            objXMLWriter.WriteElementString(strITRFormName & "SecCode", "1A")
            objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", "15")
            objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", 0)
            objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", 0)
            objXMLWriter.WriteEndElement()
        End If
        blnItemExist = False

        'Schedule SI
        For iCntr1 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text = "112 (LTCG on others)" Then
                objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
                objXMLWriter.WriteElementString(strITRFormName & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text))
                objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 1).Value) * 100)
                objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 2).Value))
                objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 3).Value))
                objXMLWriter.WriteEndElement()

                sprIncChargebleIT3_Sheet1.Cells(iCntr1, 5).Text = "Y"
                blnItemExist = True
                Exit For
            End If
        Next
        If blnItemExist = False Then
            objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
            objXMLWriter.WriteElementString(strITRFormName & "SecCode", "21")
            objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", "20")
            objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", 0)
            objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", 0)
            objXMLWriter.WriteEndElement()
        End If
        blnItemExist = False

        '2017_18 updated as 112 with change in category id
        For iCntr1 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)" Then
                objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
                objXMLWriter.WriteElementString(strITRFormName & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text))
                objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 1).Value) * 100)
                objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 2).Value))
                objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 3).Value))
                ' Here the marker is set before the element closes. The position of this line
                ' within the block does not change the output.
                sprIncChargebleIT3_Sheet1.Cells(iCntr1, 5).Text = "Y"
                objXMLWriter.WriteEndElement()
                blnItemExist = True
                Exit For
            End If
        Next
        If blnItemExist = False Then
            objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
            objXMLWriter.WriteElementString(strITRFormName & "SecCode", "22")
            objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", "10")
            objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", 0)
            objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", 0)
            objXMLWriter.WriteEndElement()
        End If
        blnItemExist = False
        'Section name changed from 112cIII to 112(1)(c)(iii)
        For iCntr1 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text = "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)" Then
                objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
                objXMLWriter.WriteElementString(strITRFormName & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text))
                objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 1).Value) * 100)
                objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 2).Value))
                objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 3).Value))
                objXMLWriter.WriteEndElement()

                sprIncChargebleIT3_Sheet1.Cells(iCntr1, 5).Text = "Y"
                blnItemExist = True
                Exit For
            End If
        Next
        If blnItemExist = False Then
            objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
            'Section code changed to 21ciii from 22cIII
            objXMLWriter.WriteElementString(strITRFormName & "SecCode", "21ciii")
            objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", "10")
            objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", 0)
            objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", 0)
            objXMLWriter.WriteEndElement()
        End If
        blnItemExist = False
        For iCntr1 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)" Then
                objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
                objXMLWriter.WriteElementString(strITRFormName & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text))
                objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 1).Value) * 100)
                objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 2).Value))
                objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 3).Value))
                objXMLWriter.WriteEndElement()

                sprIncChargebleIT3_Sheet1.Cells(iCntr1, 5).Text = "Y"
                blnItemExist = True
                Exit For
            End If
        Next
        If blnItemExist = False Then
            objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
            objXMLWriter.WriteElementString(strITRFormName & "SecCode", "5BB")
            objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", "30")
            objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", 0)
            objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", 0)
            objXMLWriter.WriteEndElement()
        End If
        blnItemExist = False
        For iCntr1 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text = "115AD(1)(ii) -STCG (other than on equity share or equity oriented mutual fund referred to in section 111A) by an FII" Then
                objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
                objXMLWriter.WriteElementString(strITRFormName & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text))
                objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 1).Value) * 100)
                objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 2).Value))
                objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 3).Value))
                objXMLWriter.WriteEndElement()

                sprIncChargebleIT3_Sheet1.Cells(iCntr1, 5).Text = "Y"
                blnItemExist = True
                Exit For
            End If
        Next
        If blnItemExist = False Then
            objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
            objXMLWriter.WriteElementString(strITRFormName & "SecCode", "5ADii")
            objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", "30")
            objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", 0)
            objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", 0)
            objXMLWriter.WriteEndElement()
        End If

        'Others
        For iCntr1 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Any row not marked by the fixed sections and with non-zero tax gets its own entry
            ' here; unmarked rows with zero tax are skipped. For example, a row with tax 3000
            ' whose label matches no fixed section is written here once.
            If Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 3).Value) <> 0 And sprIncChargebleIT3_Sheet1.Cells(iCntr1, 5).Text = "" Then
                objXMLWriter.WriteStartElement(strITRFormName & "SplCodeRateTax")
                objXMLWriter.WriteElementString(strITRFormName & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 0).Text))
                objXMLWriter.WriteElementString(strITRFormName & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 1).Value) * 100)
                objXMLWriter.WriteElementString(strITRFormName & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 2).Value))
                objXMLWriter.WriteElementString(strITRFormName & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(iCntr1, 3).Value))
                objXMLWriter.WriteEndElement()
            End If
        Next


        'End Schedule SI

        sprIncChargebleIT3_Sheet1.Columns.Count = 5
        'Total 
        objXMLWriter.WriteElementString(strITRFormName & "TotSplRateIncTax", Val(txtSITAXTotal.Text))
        ' Just before this close, the grid is set back to five columns, which drops the column-5
        ' markers, so the next export starts with no rows marked. The total tax line comes from a
        ' text box.
        objXMLWriter.WriteEndElement() 'close SI


        'Schedule EI 
        objXMLWriter.WriteStartElement(strITRFormName & "ScheduleEI")
        ' Exempt income amounts are written in a fixed order from text boxes, with no condition
        ' except the one below.
        objXMLWriter.WriteElementString(strITRFormName & "InterestInc", Val(txtInterestExmptIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "DividendInc", Val(txtDividendExmptIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "LTCGWhereSTTPaid", Val(txtLTCGExmptIncome.Text))

        objXMLWriter.WriteElementString(strITRFormName & "GrossAgriRecpt", Val(txtNetAgriIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "ExpIncAgri", Val(txtExpenditureIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "UnabAgriLossPrev8", Val(txtUnabsorbedAgriIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "NetAgriIncOrOthrIncRule7", Val(txtGrossAgri.Text))
        ' ShareOfProfitFirmAOP is written only when strAY is exactly "2015-16"; every other year
        ' omits it.
        If strAY = "2015-16" Then
            objXMLWriter.WriteElementString(strITRFormName & "ShareOfProfitFirmAOP", Val(txtShareProfitFirm.Text))

        End If
        objXMLWriter.WriteElementString(strITRFormName & "Others", Val(txtOtherExemptIncome.Text))
        objXMLWriter.WriteElementString(strITRFormName & "TotalExemptInc", Val(txtISchEITotal.Text))

        objXMLWriter.WriteEndElement() 'close EI

        ' flag1 records whether a category search found any row, blnCont1 holds the business PAN
        ' text being grouped, and c1 is the row index of the inner scans.
        Dim flag1 As Short
        Dim blnCont1 As String
        Dim c1 As Integer

        'Schedule PTI
        If sprPTI_Sheet1.NonEmptyRowCount > 0 And strAY >= "2016-17" Then
            ' Pass-through rows are grouped by business PAN, with column 6 used as a written
            ' marker. Each unmarked row starts a SchedulePTIDtls block, and scans from that row
            ' downward collect every row with the same PAN under its category. For example, rows
            ' A/House Property, A/Short Term Capital Gain and B/House Property give two blocks: A
            ' with both amounts and B with one.
            flag1 = 0
            If sprPTI_Sheet1.NonEmptyRowCount > 0 And strAY >= "2016-17" Then
                blnCont1 = ""
                objXMLWriter.WriteStartElement(strITRFormName & "SchedulePTI")
                For iCntr1 = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
                    ' The trimmed PAN of the current row becomes the key that all inner scans
                    ' compare against.
                    blnCont1 = Trim(sprPTI_Sheet1.Cells(iCntr1, 1).Text)
                    ' Rows already marked by an earlier block's scans are skipped here, so a
                    ' marked row does not start another block.
                    If sprPTI_Sheet1.Cells(iCntr1, 6).Text = "" Then
                        objXMLWriter.WriteStartElement(strITRFormName & "SchedulePTIDtls")
                        objXMLWriter.WriteElementString(strITRFormName & "BusinessName", sprPTI_Sheet1.Cells(iCntr1, 0).Text)
                        objXMLWriter.WriteElementString(strITRFormName & "BusinessPAN", sprPTI_Sheet1.Cells(iCntr1, 1).Text)
                        'IncFromHP
                        flag1 = 0
                        ' Scans start at the current row, not at row 0. Every match is marked and
                        ' written, so two House Property rows for one PAN give two IncFromHP
                        ' elements.
                        For c1 = iCntr1 To sprPTI_Sheet1.NonEmptyRowCount - 1
                            If blnCont1 = sprPTI_Sheet1.Cells(c1, 1).Text And sprPTI_Sheet1.Cells(c1, 2).Text = "House Property" Then
                                sprPTI_Sheet1.Cells(c1, 6).Text = "a"
                                flag1 = 1

                                objXMLWriter.WriteStartElement(strITRFormName & "IncFromHP")
                                objXMLWriter.WriteElementString(strITRFormName & "AmountOfInc", Val(sprPTI_Sheet1.Cells(c1, 4).Value))
                                objXMLWriter.WriteElementString(strITRFormName & "TDSAmount", Val(sprPTI_Sheet1.Cells(c1, 5).Value))
                                objXMLWriter.WriteEndElement()
                            End If
                        Next
                        ' With no House Property row for this PAN, an IncFromHP with zero amount
                        ' and zero TDS is still written. The short-term, long-term, Sec23FBB and
                        ' other-source searches follow the same pattern.
                        If flag1 = 0 Then
                            objXMLWriter.WriteStartElement(strITRFormName & "IncFromHP")
                            objXMLWriter.WriteElementString(strITRFormName & "AmountOfInc", 0)
                            objXMLWriter.WriteElementString(strITRFormName & "TDSAmount", 0)
                            objXMLWriter.WriteEndElement()
                        End If

                        'CapitalGainsPTI
                        flag1 = 0
                        ' CapitalGainsPTI wraps both the short-term and long-term searches and is
                        ' closed after the long-term default.
                        objXMLWriter.WriteStartElement(strITRFormName & "CapitalGainsPTI")
                        'Short term
                        For c1 = iCntr1 To sprPTI_Sheet1.NonEmptyRowCount - 1
                            If blnCont1 = sprPTI_Sheet1.Cells(c1, 1).Text And sprPTI_Sheet1.Cells(c1, 2).Text = "Short Term Capital Gain" Then
                                sprPTI_Sheet1.Cells(c1, 6).Text = "a"
                                flag1 = 1
                                objXMLWriter.WriteStartElement(strITRFormName & "ShortTermCG")
                                objXMLWriter.WriteElementString(strITRFormName & "AmountOfInc", Val(sprPTI_Sheet1.Cells(c1, 4).Value))
                                objXMLWriter.WriteElementString(strITRFormName & "TDSAmount", Val(sprPTI_Sheet1.Cells(c1, 5).Value))
                                objXMLWriter.WriteEndElement()
                            End If
                        Next
                        If flag1 = 0 Then
                            objXMLWriter.WriteStartElement(strITRFormName & "ShortTermCG")
                            objXMLWriter.WriteElementString(strITRFormName & "AmountOfInc", 0)
                            objXMLWriter.WriteElementString(strITRFormName & "TDSAmount", 0)
                            objXMLWriter.WriteEndElement()
                        End If
                        flag1 = 0
                        'LongTerm
                        For c1 = iCntr1 To sprPTI_Sheet1.NonEmptyRowCount - 1
                            If blnCont1 = sprPTI_Sheet1.Cells(c1, 1).Text And sprPTI_Sheet1.Cells(c1, 2).Text = "Long Term Capital Gain" Then
                                sprPTI_Sheet1.Cells(c1, 6).Text = "a"
                                flag1 = 1
                                objXMLWriter.WriteStartElement(strITRFormName & "LongTermCG")
                                objXMLWriter.WriteElementString(strITRFormName & "AmountOfInc", Val(sprPTI_Sheet1.Cells(c1, 4).Value))
                                objXMLWriter.WriteElementString(strITRFormName & "TDSAmount", Val(sprPTI_Sheet1.Cells(c1, 5).Value))
                                objXMLWriter.WriteEndElement()
                            End If
                        Next
                        If flag1 = 0 Then
                            objXMLWriter.WriteStartElement(strITRFormName & "LongTermCG")
                            objXMLWriter.WriteElementString(strITRFormName & "AmountOfInc", 0)
                            objXMLWriter.WriteElementString(strITRFormName & "TDSAmount", 0)
                            objXMLWriter.WriteEndElement()
                        End If
                        'End CapitalGain
                        objXMLWriter.WriteEndElement()


                        ' IncClmdPTI holds the Sec23FBB entry and any section B and C exemption
                        ' rows.
                        objXMLWriter.WriteStartElement(strITRFormName & "IncClmdPTI")

                        'Sec23FBB
                        flag1 = 0
                        For c1 = iCntr1 To sprPTI_Sheet1.NonEmptyRowCount - 1
                            If blnCont1 = sprPTI_Sheet1.Cells(c1, 1).Text And sprPTI_Sheet1.Cells(c1, 2).Text = "Sec23FBB" Then
                                sprPTI_Sheet1.Cells(c1, 6).Text = "a"
                                flag1 = 1

                                objXMLWriter.WriteStartElement(strITRFormName & "Sec23FBB")
                                objXMLWriter.WriteElementString(strITRFormName & "AmountOfInc", Val(sprPTI_Sheet1.Cells(c1, 4).Value))
                                objXMLWriter.WriteElementString(strITRFormName & "TDSAmount", Val(sprPTI_Sheet1.Cells(c1, 5).Value))
                                objXMLWriter.WriteEndElement()
                            End If
                        Next
                        If flag1 = 0 Then
                            objXMLWriter.WriteStartElement(strITRFormName & "Sec23FBB")
                            objXMLWriter.WriteElementString(strITRFormName & "AmountOfInc", 0)
                            objXMLWriter.WriteElementString(strITRFormName & "TDSAmount", 0)
                            objXMLWriter.WriteEndElement()
                        End If

                        'SectionBIncomeExmptDetails 
                        For c1 = iCntr1 To sprPTI_Sheet1.NonEmptyRowCount - 1
                            ' Unlike the other categories, the section B and C searches have no
                            ' zero default, so nothing is written when no row matches. Column 3
                            ' supplies the section code for each matched row.
                            If blnCont1 = sprPTI_Sheet1.Cells(c1, 1).Text And sprPTI_Sheet1.Cells(c1, 2).Text = "SectionBIncomeExmptDetails" Then
                                sprPTI_Sheet1.Cells(c1, 6).Text = "a"
                                objXMLWriter.WriteStartElement(strITRFormName & "SecBIncExmptDtl")
                                objXMLWriter.WriteElementString(strITRFormName & "SectionCode", sprPTI_Sheet1.Cells(c1, 3).Text)
                                objXMLWriter.WriteStartElement(strITRFormName & "SecBCIncExmptDtl")
                                objXMLWriter.WriteElementString(strITRFormName & "AmountOfInc", Val(sprPTI_Sheet1.Cells(c1, 4).Value))
                                objXMLWriter.WriteElementString(strITRFormName & "TDSAmount", Val(sprPTI_Sheet1.Cells(c1, 5).Value))
                                objXMLWriter.WriteEndElement()
                                objXMLWriter.WriteEndElement()
                            End If
                        Next

                        'SectionCIncomeExmptDetails
                        For c1 = iCntr1 To sprPTI_Sheet1.NonEmptyRowCount - 1
                            If blnCont1 = sprPTI_Sheet1.Cells(c1, 1).Text And sprPTI_Sheet1.Cells(c1, 2).Text = "SectionCIncomeExmptDetails" Then
                                sprPTI_Sheet1.Cells(c1, 6).Text = "a"
                                objXMLWriter.WriteStartElement(strITRFormName & "SecCIncExmptDtl")
                                objXMLWriter.WriteElementString(strITRFormName & "SectionCode", sprPTI_Sheet1.Cells(c1, 3).Text)
                                objXMLWriter.WriteStartElement(strITRFormName & "SecBCIncExmptDtl")
                                objXMLWriter.WriteElementString(strITRFormName & "AmountOfInc", Val(sprPTI_Sheet1.Cells(c1, 4).Value))
                                objXMLWriter.WriteElementString(strITRFormName & "TDSAmount", Val(sprPTI_Sheet1.Cells(c1, 5).Value))
                                objXMLWriter.WriteEndElement()
                                objXMLWriter.WriteEndElement()
                            End If
                        Next
                        ' Closing IncClmdPTI here places IncOthSrc after it within the same
                        ' business block.
                        objXMLWriter.WriteEndElement() 'close IncClmdPTI

                        'OtherSource
                        flag1 = 0
                        For c1 = iCntr1 To sprPTI_Sheet1.NonEmptyRowCount - 1

                            If blnCont1 = sprPTI_Sheet1.Cells(c1, 1).Text And sprPTI_Sheet1.Cells(c1, 2).Text = "Other Sources" Then
                                sprPTI_Sheet1.Cells(c1, 6).Text = "a"
                                flag1 = 1

                                objXMLWriter.WriteStartElement(strITRFormName & "IncOthSrc")
                                objXMLWriter.WriteElementString(strITRFormName & "AmountOfInc", Val(sprPTI_Sheet1.Cells(c1, 4).Value))
                                objXMLWriter.WriteElementString(strITRFormName & "TDSAmount", Val(sprPTI_Sheet1.Cells(c1, 5).Value))
                                objXMLWriter.WriteEndElement()
                            End If
                        Next
                        If flag1 = 0 Then
                            objXMLWriter.WriteStartElement(strITRFormName & "IncOthSrc")
                            objXMLWriter.WriteElementString(strITRFormName & "AmountOfInc", 0)
                            objXMLWriter.WriteElementString(strITRFormName & "TDSAmount", 0)
                            objXMLWriter.WriteEndElement()
                        End If
                        ' Ends this business's block. The outer loop then moves on and skips the
                        ' rows marked by the scans above.
                        objXMLWriter.WriteEndElement() 'close schedulePTIDTLS
                    End If

                Next
                objXMLWriter.WriteEndElement() 'close PTI
            End If

        End If

        ' Clears the column-6 markers on every filled row so that a later export groups from
        ' scratch. This runs whether or not the schedule was written.
        For iCntr1 = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            sprPTI_Sheet1.Cells(iCntr1, 6).Text = ""
        Next iCntr1

        'Schedule IT
        If sprAdvanceTax_Sheet1.NonEmptyRowCount > 0 Then
            ' Tax payments produce one TaxPayment per filled row, followed by the total from a
            ' text box.
            objXMLWriter.WriteStartElement(strITRFormName & "ScheduleIT")
            For iCntr1 = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                objXMLWriter.WriteStartElement(strITRFormName & "TaxPayment")
                ' PaymentType is written only when blnSaveReturn is True; the dialog export leaves
                ' it out.
                If blnSaveReturn = True Then
                    objXMLWriter.WriteElementString(strITRFormName & "PaymentType", sprAdvanceTax_Sheet1.Cells(iCntr1, 0).Text)
                End If
                objXMLWriter.WriteElementString(strITRFormName & "BSRCode", sprAdvanceTax_Sheet1.Cells(iCntr1, 1).Text)
                ' The deposit date is reformatted when IsDate accepts it and is omitted otherwise,
                ' with no default.
                If IsDate(sprAdvanceTax_Sheet1.Cells(iCntr1, 2).Text) Then
                    objXMLWriter.WriteElementString(strITRFormName & "DateDep", Format(CDate(sprAdvanceTax_Sheet1.Cells(iCntr1, 2).Text), "yyyy-MM-dd"))
                End If


                objXMLWriter.WriteElementString(strITRFormName & "SrlNoOfChaln", sprAdvanceTax_Sheet1.Cells(iCntr1, 3).Text)
                objXMLWriter.WriteElementString(strITRFormName & "Amt", Val(sprAdvanceTax_Sheet1.Cells(iCntr1, 4).Value))
                objXMLWriter.WriteEndElement()
            Next
            objXMLWriter.WriteElementString(strITRFormName & "TotalTaxPayments", Val(txtTotalAdvanceTax.Text))
            objXMLWriter.WriteEndElement()
        End If

        'Schedule TDS
        If sprTDS16_Sheet1.NonEmptyRowCount > 0 Then
            ' Each salary TDS row gives a deductor block with TAN and name, followed by the income
            ' and TDS amounts from columns 2 and 3.
            objXMLWriter.WriteStartElement(strITRFormName & "ScheduleTDS1")
            For iCntr1 = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
                objXMLWriter.WriteStartElement(strITRFormName & "TDSonSalary")
                objXMLWriter.WriteStartElement(strITRFormName & "EmployerOrDeductorOrCollectDetl")
                objXMLWriter.WriteElementString(strITRFormName & "TAN", sprTDS16_Sheet1.Cells(iCntr1, 0).Text)
                objXMLWriter.WriteElementString(strITRFormName & "EmployerOrDeductorOrCollecterName", sprTDS16_Sheet1.Cells(iCntr1, 1).Text)
                objXMLWriter.WriteEndElement()
                objXMLWriter.WriteElementString(strITRFormName & "IncChrgSal", Val(sprTDS16_Sheet1.Cells(iCntr1, 2).Value))
                objXMLWriter.WriteElementString(strITRFormName & "TotalTDSSal", Val(sprTDS16_Sheet1.Cells(iCntr1, 3).Value))
                objXMLWriter.WriteEndElement()
            Next
            objXMLWriter.WriteElementString(strITRFormName & "TotalTDSonSalaries", Val(txtTotalTDS16.Text))
            objXMLWriter.WriteEndElement()
        End If

        'Schedule TDS
        If sprTDS16A_Sheet1.NonEmptyRowCount > 0 Then
            ' Non-salary TDS rows use the same layout as the ScheduleTDS3 rows below, except that
            ' the deductor is identified by TAN here and by PAN there.
            objXMLWriter.WriteStartElement(strITRFormName & "ScheduleTDS2")
            For iCntr1 = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
                objXMLWriter.WriteStartElement(strITRFormName & "TDSonOthThanSal")
                objXMLWriter.WriteStartElement(strITRFormName & "EmployerOrDeductorOrCollectDetl")
                objXMLWriter.WriteElementString(strITRFormName & "TAN", sprTDS16A_Sheet1.Cells(iCntr1, 0).Text)
                objXMLWriter.WriteElementString(strITRFormName & "EmployerOrDeductorOrCollecterName", sprTDS16A_Sheet1.Cells(iCntr1, 1).Text)
                objXMLWriter.WriteEndElement()
                ' The certificate number and the spouse amount are optional: blank cells leave
                ' those elements out.
                If sprTDS16A_Sheet1.Cells(iCntr1, 2).Text <> vbNullString Then
                    objXMLWriter.WriteElementString(strITRFormName & "UniqueTDSCerNo", sprTDS16A_Sheet1.Cells(iCntr1, 2).Text)
                End If
                If sprTDS16A_Sheet1.Cells(iCntr1, 3).Text = "" Then
                    ' A blank deduction year defaults to one less than the first four digits of
                    ' strAY, so "2017-18" gives 2016. A filled cell is written as its value,
                    ' without Val.
                    objXMLWriter.WriteElementString(strITRFormName & "DeductedYr", Val(Microsoft.VisualBasic.Left(strAY, 4)) - 1)

                Else
                    objXMLWriter.WriteElementString(strITRFormName & "DeductedYr", sprTDS16A_Sheet1.Cells(iCntr1, 3).Value)
                End If
                objXMLWriter.WriteElementString(strITRFormName & "BroughtFwdTDSAmt", Val(sprTDS16A_Sheet1.Cells(iCntr1, 4).Value))
                objXMLWriter.WriteElementString(strITRFormName & "TotTDSOnAmtPaidCY", Val(sprTDS16A_Sheet1.Cells(iCntr1, 5).Value))
                objXMLWriter.WriteElementString(strITRFormName & "AmtClaimedOnOwnHands", Val(sprTDS16A_Sheet1.Cells(iCntr1, 6).Value))
                If sprTDS16A_Sheet1.Cells(iCntr1, 7).Text <> vbNullString Then
                    objXMLWriter.WriteElementString(strITRFormName & "AmtClaimedBySpouse", Val(sprTDS16A_Sheet1.Cells(iCntr1, 7).Value))
                End If
                objXMLWriter.WriteElementString(strITRFormName & "AmtCarriedFwd", Val(sprTDS16A_Sheet1.Cells(iCntr1, 8).Value))
                objXMLWriter.WriteEndElement()
            Next
            objXMLWriter.WriteElementString(strITRFormName & "TotalTDSonOthThanSals", Val(txtTDS16A.Text))
            objXMLWriter.WriteEndElement()
        End If

        'TDS 26QB
        If sprTDS26QB_Sheet1.NonEmptyRowCount > 0 Then
            ' This schedule is written only when the grid has rows, and its total comes from
            ' txtSellerTDS.
            objXMLWriter.WriteStartElement(strITRFormName & "ScheduleTDS3")
            For iCntr1 = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                objXMLWriter.WriteStartElement(strITRFormName & "TDS3onOthThanSal")
                objXMLWriter.WriteStartElement(strITRFormName & "EmployerOrDeductorOrCollectDetlTds3")
                objXMLWriter.WriteElementString(strITRFormName & "PAN", sprTDS26QB_Sheet1.Cells(iCntr1, 0).Text)
                objXMLWriter.WriteElementString(strITRFormName & "EmployerOrDeductorOrCollecterName", sprTDS26QB_Sheet1.Cells(iCntr1, 1).Text)
                objXMLWriter.WriteEndElement()
                If sprTDS26QB_Sheet1.Cells(iCntr1, 2).Text <> vbNullString Then
                    objXMLWriter.WriteElementString(strITRFormName & "UniqueTDSCerNo", sprTDS26QB_Sheet1.Cells(iCntr1, 2).Text)
                End If
                If sprTDS26QB_Sheet1.Cells(iCntr1, 3).Text = "" Then
                    objXMLWriter.WriteElementString(strITRFormName & "DeductedYr", Val(Microsoft.VisualBasic.Left(strAY, 4)) - 1)

                Else
                    objXMLWriter.WriteElementString(strITRFormName & "DeductedYr", sprTDS26QB_Sheet1.Cells(iCntr1, 3).Value)
                End If
                objXMLWriter.WriteElementString(strITRFormName & "BroughtFwdTDSAmt", Val(sprTDS26QB_Sheet1.Cells(iCntr1, 4).Value))
                objXMLWriter.WriteElementString(strITRFormName & "TotTDSOnAmtPaidCY", Val(sprTDS26QB_Sheet1.Cells(iCntr1, 5).Value))
                objXMLWriter.WriteElementString(strITRFormName & "AmtClaimedOnOwnHands", Val(sprTDS26QB_Sheet1.Cells(iCntr1, 6).Value))
                If sprTDS26QB_Sheet1.Cells(iCntr1, 7).Text <> vbNullString Then
                    objXMLWriter.WriteElementString(strITRFormName & "AmtClaimedBySpouse", Val(sprTDS26QB_Sheet1.Cells(iCntr1, 7).Value))
                End If
                objXMLWriter.WriteElementString(strITRFormName & "AmtCarriedFwd", Val(sprTDS26QB_Sheet1.Cells(iCntr1, 8).Value))
                objXMLWriter.WriteEndElement()
            Next
            objXMLWriter.WriteElementString(strITRFormName & "TotalTDS3OnOthThanSal", Val(txtSellerTDS.Text))
            objXMLWriter.WriteEndElement()
        End If

        'Schedule TCS
        If sprTCS_Sheet1.NonEmptyRowCount > 0 Then

            ' Each TCS row writes deductor details and three amounts. Unlike the TDS schedules,
            ' the spouse amount is always written, as 0 when blank.
            objXMLWriter.WriteStartElement(strITRFormName & "ScheduleTCS")
            For iCntr1 = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                objXMLWriter.WriteStartElement(strITRFormName & "TCS")
                objXMLWriter.WriteStartElement(strITRFormName & "EmployerOrDeductorOrCollectDetl")
                objXMLWriter.WriteElementString(strITRFormName & "TAN", sprTCS_Sheet1.Cells(iCntr1, 0).Text)
                objXMLWriter.WriteElementString(strITRFormName & "EmployerOrDeductorOrCollecterName", sprTCS_Sheet1.Cells(iCntr1, 1).Text)
                objXMLWriter.WriteEndElement()
                objXMLWriter.WriteElementString(strITRFormName & "TotalTCS", Val(sprTCS_Sheet1.Cells(iCntr1, 2).Value))
                objXMLWriter.WriteElementString(strITRFormName & "AmtTCSClaimedThisYear", Val(sprTCS_Sheet1.Cells(iCntr1, 3).Value))
                objXMLWriter.WriteElementString(strITRFormName & "AmtClaimedBySpouse", Val(sprTCS_Sheet1.Cells(iCntr1, 4).Value))
                objXMLWriter.WriteEndElement()
            Next
            objXMLWriter.WriteElementString(strITRFormName & "TotalSchTCS", Val(txtTotalTCS.Text))
            objXMLWriter.WriteEndElement()
        End If

        ' The last helper writes while the ITR2 element is still open, so its output comes just
        ' before the close below.
        GenerateScheduleFSITRFA5A(objXMLWriter, strITRFormName)

        ' This closes ITR2FORM:ITR2. The root ITRETURN:ITR is still open and is closed by
        ' WriteEndDocument, which ends every element left open.
        objXMLWriter.WriteEndElement() 'End Form ITR-2
        objXMLWriter.WriteEndDocument()
        ' Close flushes the writer and releases the file before the file is passed on by path.
        objXMLWriter.Close()
        ' Only the dialog route triggers the conversion, using the filePath set when the user
        ' chose the file. With blnSaveReturn True, the method ends after writing the XML.
        If blnSaveReturn = False Then

            TPITRMod1.ConvertXmlToString(filePath)

        End If


    End Sub

End Class
