' Builds an ITR-2 return as an indented UTF-8 XML file from the form's text boxes and grid sheets,
' writing each section in a fixed order. Some schedules come from helper methods that receive the
' same open writer and the same element-name prefix, so the order of calls here decides their
' place in the output. Data flows one way, from the controls to the writer. The exceptions are the
' Schedule SI and Schedule PTI grids, which get temporary marker values that are removed again
' before the method ends. The shared flag blnSaveReturn switches between a save mode, which adds a
' few extra elements, and a mode that records filePath and passes the finished file to
' ConvertXmlToString.
Imports System.Data.OleDb
Imports System.Xml
Imports ElvaTec
Imports NorraVio.TPITRMod1
Imports System.Text
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the complete return to strFileName in a single forward pass and returns nothing.
    ''' Nesting is expressed only by the order of WriteStartElement and WriteEndElement calls, so
    ''' every start added or removed needs its matching end at the same depth, or every later
    ''' element shifts into the wrong parent.
    ''' </summary>
    Private Sub GenerateXML2018(ByVal strFileName As String)
        ' i and j are loop counters reused by many loops below. Each For resets them, so no value
        ' carries from one section to the next.
        Dim i, j As Integer
        ' Prefix placed in front of almost every element name. Only the root and the ITR2 wrapper
        ' use other prefixes, and the helper methods receive this same string so their elements
        ' share it.
        Dim str As String = "ITRForm:"
        Dim xmlWrite As XmlTextWriter
        ' Reused as a "found" flag, first in the other-allowance search under Schedule S and then
        ' in every Schedule SI label search. It is reset to False before each search so that an
        ' earlier match cannot suppress a later placeholder.
        Dim flagXML As Boolean = False
        ' Both branches open the same writer over the same path. The only difference is that the
        ' non-save branch stores the path in filePath, which is read again after the file is
        ' closed. UTF8Encoding(False) writes the file without a byte order mark.
        If blnSaveReturn = True Then
            xmlWrite = New XmlTextWriter(strFileName, New UTF8Encoding(False))
        Else
            filePath = strFileName
            xmlWrite = New XmlTextWriter(strFileName, New UTF8Encoding(False))
        End If

        ' Indented formatting only changes whitespace between elements, not the values written.
        xmlWrite.Formatting = Formatting.Indented
        ' Writes the XML declaration. WriteEndDocument at the end closes whatever is still open,
        ' which includes the root element started next.
        xmlWrite.WriteStartDocument()

        ' The root carries the namespace declarations for every prefix used below (ITRETURN,
        ' ITRForm, ITR2FORM, xsi). Element names are written as prefixed strings, so they only
        ' bind correctly while these attributes stay on the root.
        xmlWrite.WriteStartElement("ITRETURN:ITR")
        xmlWrite.WriteAttributeString("xmlns:ITRETURN", "http://incometaxindiaefiling.gov.in/main")
        xmlWrite.WriteAttributeString("xmlns:ITRForm", "http://incometaxindiaefiling.gov.in/master")
        xmlWrite.WriteAttributeString("xmlns:ITR2FORM", "http://incometaxindiaefiling.gov.in/ITR2")
        xmlWrite.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")

        ' Wrapper for all form content. It stays open until just before WriteEndDocument, so every
        ' schedule below, including those written by helpers, lands inside it.
        xmlWrite.WriteStartElement("ITR2FORM:ITR2")
        xmlWrite.WriteStartElement(str & "CreationInfo")
        ' Version comes from the running application's ProductVersion, so the value changes with
        ' each build of the program.
        xmlWrite.WriteElementString(str & "SWVersionNo", Application.ProductVersion.ToString())
        xmlWrite.WriteElementString(str & "SWCreatedBy", "SW00000000")
        xmlWrite.WriteElementString(str & "XMLCreatedBy", "SW00000000")
        ' Creation date is the current local date as a four-digit year, two-digit month and
        ' two-digit day joined by hyphens.
        xmlWrite.WriteElementString(str & "XMLCreationDate", Format(Now, "yyyy-MM-dd"))
        ' IntermediaryCity is always emitted. It holds the trimmed text when the box is filled,
        ' and an empty element otherwise.
        If txtIntermediaryCity.Text <> "" Then
            xmlWrite.WriteElementString(str & "IntermediaryCity", Trim(txtIntermediaryCity.Text))
        Else
            xmlWrite.WriteElementString(str & "IntermediaryCity", "")
        End If
        xmlWrite.WriteElementString(str & "Digest", "-")
        xmlWrite.WriteEndElement()

        ' Form_ITR2 holds fixed form identity text plus the assessment year, and is closed before
        ' the Part A helper runs.
        xmlWrite.WriteStartElement(str & "Form_ITR2")
        xmlWrite.WriteElementString(str & "FormName", "ITR-2")
        xmlWrite.WriteElementString(str & "Description", "For Individuals and HUFs not having income from profits and gains of business or profession")
        ' Only the first four characters of txtAY are kept. Text shorter than four characters is
        ' passed through whole.
        xmlWrite.WriteElementString(str & "AssessmentYear", Microsoft.VisualBasic.Left(txtAY.Text, 4))
        xmlWrite.WriteElementString(str & "SchemaVer", "Ver1.2")
        xmlWrite.WriteElementString(str & "FormVer", "Ver1.0")
        xmlWrite.WriteEndElement()

        ' Helper writes the next section with the same writer and prefix. It must run after
        ' Form_ITR2 is closed and before Part B-TI starts, or its elements would be nested or
        ' ordered differently.
        GeneratePartA_GEN1(xmlWrite, str)

        '------------Part B-TI----------------------
        xmlWrite.WriteStartElement(str + "PartB-TI")
        ' Part B-TI figures are copied from summary text boxes and are not recomputed here. Val
        ' turns blank text into 0, reads only the leading number of mixed text and returns 0 for
        ' non-numeric text. VB then converts the Double to the string the writer needs, so 1500 is
        ' written as "1500".
        xmlWrite.WriteElementString(str + "Salaries", Val(txtSalIncome.Text))
        xmlWrite.WriteElementString(str + "IncomeFromHP", Val(txtHPIncome.Text))

        ' CapGain holds a ShortTerm block and a LongTerm block, then TotalCapGains. Each inner
        ' block is closed before the next opens, so the total sits directly under CapGain.
        xmlWrite.WriteStartElement(str + "CapGain")
        xmlWrite.WriteStartElement(str + "ShortTerm")
        xmlWrite.WriteElementString(str + "ShortTerm15Per", Val(txtSTCG15Per.Text))
        xmlWrite.WriteElementString(str + "ShortTerm30Per", Val(txtSTCG30Per.Text))
        xmlWrite.WriteElementString(str + "ShortTermAppRate", Val(txtSTCGAppRate.Text))
        xmlWrite.WriteElementString(str + "ShortTermSplRateDTAA", Val(txtSTCGSpecialRateDTAA.Text))
        xmlWrite.WriteElementString(str + "TotalShortTerm", Val(txtTotalSTCG.Text))
        xmlWrite.WriteEndElement()

        xmlWrite.WriteStartElement(str + "LongTerm")
        xmlWrite.WriteElementString(str + "LongTerm10Per", Val(txtLTCG10Per.Text))
        xmlWrite.WriteElementString(str + "LongTerm20Per", Val(txtLTCG20Per.Text))
        xmlWrite.WriteElementString(str + "LongTermSplRateDTAA", Val(txtLTCGSpecialRateDTAA.Text))
        xmlWrite.WriteElementString(str + "TotalLongTerm", Val(txtLTCG.Text))
        xmlWrite.WriteEndElement()

        ' The total is taken from txtCGIncome rather than summed from the lines above. It matches
        ' them only as far as the form keeps those boxes consistent.
        xmlWrite.WriteElementString(str + "TotalCapGains", Val(txtCGIncome.Text))
        xmlWrite.WriteEndElement()

        ' IncFromOS groups the other-source lines and their total. TotIncFromOS is again read from
        ' its own box, not added up here.
        xmlWrite.WriteStartElement(str + "IncFromOS")
        xmlWrite.WriteElementString(str + "OtherSrcThanOwnRaceHorse", Val(txtOtherIncome.Text))
        xmlWrite.WriteElementString(str + "IncChargblSplRate", Val(txtIncSplRate.Text))
        xmlWrite.WriteElementString(str + "FromOwnRaceHorse", Val(txtRaceHorseIncome.Text))
        xmlWrite.WriteElementString(str + "TotIncFromOS", Val(txtTotalOtherSourceIncome.Text))
        xmlWrite.WriteEndElement()

        ' The remaining Part B-TI lines follow in this order directly under PartB-TI. Element
        ' order is part of the output, so new lines must be inserted at the matching position.
        xmlWrite.WriteElementString(str + "TotalTI", Val(txtTotal.Text))
        xmlWrite.WriteElementString(str + "CurrentYearLoss", Val(txtLossesOfCurrentYear.Text))
        xmlWrite.WriteElementString(str + "BalanceAfterSetoffLosses", Val(txtBalanceAftSetOff.Text))
        xmlWrite.WriteElementString(str + "BroughtFwdLossesSetoff", Val(txtBfLossesSetOff.Text))
        xmlWrite.WriteElementString(str + "GrossTotalIncome", Val(txtGrossTotalIncome.Text))
        xmlWrite.WriteElementString(str + "IncChargeTaxSplRate111A112", Val(txtSplIncome.Text))
        xmlWrite.WriteElementString(str + "DeductionsUnderScheduleVIA", Val(txtDeductionChapVIA.Text))
        xmlWrite.WriteElementString(str + "TotalIncome", Val(txtBalanceTotalIncome.Text))
        xmlWrite.WriteElementString(str + "IncChargeableTaxSplRates", Val(txtSchSITotalIncome.Text))
        xmlWrite.WriteElementString(str + "NetAgricultureIncomeOrOtherIncomeForRate", Val(txtAgriIncome.Text))
        xmlWrite.WriteElementString(str + "AggregateIncome", Val(txtAggregateIncome.Text))
        xmlWrite.WriteElementString(str + "LossesOfCurrentYearCarriedFwd", Val(txtLossesOfCrYear.Text))

        ' Closes PartB-TI. Element names are emitted verbatim, so spellings such as the hyphen
        ' here and the underscore in the next section must be kept exactly as written.
        xmlWrite.WriteEndElement()
        '------------Part B-TTI----------------------
        xmlWrite.WriteStartElement(str + "PartB_TTI")
        ' ComputationOfTaxLiability wraps TaxPayableOnTI, the rebate and surcharge lines,
        ' TaxRelief, IntrstPay and the aggregate liability, and is closed before TaxPaid begins.
        xmlWrite.WriteStartElement(str + "ComputationOfTaxLiability")
        xmlWrite.WriteStartElement(str + "TaxPayableOnTI")
        xmlWrite.WriteElementString(str + "TaxAtNormalRatesOnAggrInc", Val(txtNormalRateTax.Text))
        xmlWrite.WriteElementString(str + "TaxAtSpecialRates", Val(txtSplRateTax.Text))
        xmlWrite.WriteElementString(str + "RebateOnAgriInc", Val(txtRebate.Text))
        xmlWrite.WriteElementString(str + "TaxPayableOnTotInc", Val(txtTaxPayableOnTotalIncome.Text))
        xmlWrite.WriteEndElement()

        ' These lines sit directly under ComputationOfTaxLiability, after TaxPayableOnTI has been
        ' closed.
        xmlWrite.WriteElementString(str + "Rebate87A", Val(txtRebate87A.Text))
        xmlWrite.WriteElementString(str + "TaxPayableOnRebate", Val(txtTaxPybleOnRebate.Text))
        xmlWrite.WriteElementString(str + "Surcharge25ofSI", Val(txtSurcharge25per.Text))
        xmlWrite.WriteElementString(str + "SurchargeOnAboveCrore", Val(txtSurcharge.Text))
        xmlWrite.WriteElementString(str + "TotalSurcharge", Val(txtTotSurcharge.Text))
        xmlWrite.WriteElementString(str + "EducationCess", Val(txtEduCess.Text))
        xmlWrite.WriteElementString(str + "GrossTaxLiability", Val(txtGrossTaxLiability.Text))

        ' TaxRelief groups the three relief amounts and their total. The total comes from
        ' txtTotalRelief and is not summed here.
        xmlWrite.WriteStartElement(str + "TaxRelief")
        xmlWrite.WriteElementString(str + "Section89", Val(txtRelief89.Text))
        xmlWrite.WriteElementString(str + "Section90", Val(txtRelief90.Text))
        xmlWrite.WriteElementString(str + "Section91", Val(txtRelief91.Text))
        xmlWrite.WriteElementString(str + "TotTaxRelief", Val(txtTotalRelief.Text))
        xmlWrite.WriteEndElement()

        xmlWrite.WriteElementString(str + "NetTaxLiability", Val(txtNetTaxLiability.Text))

        ' IntrstPay holds the three interest amounts, the late filing fee and their total, each
        ' taken from its own text box.
        xmlWrite.WriteStartElement(str + "IntrstPay")
        xmlWrite.WriteElementString(str + "IntrstPayUs234A", Val(txtInt234A.Text))
        xmlWrite.WriteElementString(str + "IntrstPayUs234B", Val(txtInt234B.Text))
        xmlWrite.WriteElementString(str + "IntrstPayUs234C", Val(txtInt234C.Text))
        xmlWrite.WriteElementString(str + "LateFilingFee234F", Val(txtInt234F.Text))
        xmlWrite.WriteElementString(str + "TotalIntrstPay", Val(txtTotalInterest.Text))
        xmlWrite.WriteEndElement()

        xmlWrite.WriteElementString(str + "AggregateTaxInterestLiability", Val(txtAggregateLiability.Text))
        ' Closes ComputationOfTaxLiability. PartB_TTI stays open for TaxPaid, Refund and
        ' AssetOutIndiaFlag.
        xmlWrite.WriteEndElement()

        '------------Part B-Tax Paid----------------------
        xmlWrite.WriteStartElement(str + "TaxPaid")
        ' TaxesPaid lists the four payment kinds and their total. BalTaxPayable is written after
        ' TaxesPaid closes, as a sibling inside TaxPaid.
        xmlWrite.WriteStartElement(str + "TaxesPaid")
        xmlWrite.WriteElementString(str + "AdvanceTax", Val(txtAdvTaxPaid.Text))
        xmlWrite.WriteElementString(str + "TDS", Val(txtTDSPaid.Text))
        xmlWrite.WriteElementString(str + "TCS", Val(txtTCSPaid.Text))
        xmlWrite.WriteElementString(str + "SelfAssessmentTax", Val(txtSATaxPaid.Text))
        xmlWrite.WriteElementString(str + "TotalTaxesPaid", Val(txtTotalTaxesPaid.Text))
        xmlWrite.WriteEndElement()
        xmlWrite.WriteElementString(str + "BalTaxPayable", Val(txtTaxPayable.Text))
        xmlWrite.WriteEndElement()

        '------------Refund----------------------
        xmlWrite.WriteStartElement(str + "Refund")
        ' RefundDue is written before the bank details, inside Refund.
        xmlWrite.WriteElementString(str + "RefundDue", Val(txtRefund.Text))
        xmlWrite.WriteStartElement(str + "BankAccountDtls")
        ' The flag is "N" only when the combo text is exactly "No". A blank or any other selection
        ' gives "Y".
        xmlWrite.WriteElementString(str + "BankDtlsFlag", If(cboBankFlag.Text = "No", "N", "Y"))

        'Primary Bank
        If txtIFSC.Text <> "" Or Me.txtBankAcNumber.Text <> "" Or cboBankFlag.Text <> "No" Then
            ' Primary bank details are written when the IFSC or account number is filled, or
            ' whenever the flag combo is anything other than "No". So a blank combo also produces
            ' this element, even with empty fields. The IFSC is upper-cased.
            xmlWrite.WriteStartElement(str + "PriBankDetails")
            xmlWrite.WriteElementString(str + "IFSCCode", UCase(txtIFSC.Text.Trim))
            xmlWrite.WriteElementString(str + "BankName", Trim(txtBankName.Text.Trim))
            xmlWrite.WriteElementString(str + "BankAccountNo", Trim(txtBankAcNumber.Text.Trim))
            xmlWrite.WriteEndElement()
        End If

        ' One AddtnlBankDetails element per row, from index 0 to NonEmptyRowCount - 1. Columns 0,
        ' 1 and 2 hold IFSC, bank name and account number, and only the IFSC is upper-cased.
        For i = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            xmlWrite.WriteStartElement(str + "AddtnlBankDetails")
            xmlWrite.WriteElementString(str + "IFSCCode", UCase(sprSchBA_Sheet1.Cells(i, 0).Text))
            xmlWrite.WriteElementString(str + "BankName", Trim(sprSchBA_Sheet1.Cells(i, 1).Text))
            xmlWrite.WriteElementString(str + "BankAccountNo", Trim(sprSchBA_Sheet1.Cells(i, 2).Text))
            xmlWrite.WriteEndElement()
        Next

        'Foreign Bank
        For i = 0 To sprBankForeign_Sheet1.NonEmptyRowCount - 1
            ' Foreign bank cells are written as raw text without trimming, one element per row.
            xmlWrite.WriteStartElement(str + "ForeignBankDetails")
            xmlWrite.WriteElementString(str + "SWIFTCode", sprBankForeign_Sheet1.Cells(i, 0).Text)
            xmlWrite.WriteElementString(str + "BankName", sprBankForeign_Sheet1.Cells(i, 1).Text)
            xmlWrite.WriteElementString(str + "IBAN", sprBankForeign_Sheet1.Cells(i, 2).Text)
            ' The country code is the piece after the first hyphen, so "ABC-12" gives "12".
            ' Split(...)(1) keeps only the second piece, so "A-B-C" gives "B". Text with no hyphen
            ' gives an empty element.
            If sprBankForeign_Sheet1.Cells(i, 3).Text.Contains("-") Then
                xmlWrite.WriteElementString(str + "CountryCode", Split(sprBankForeign_Sheet1.Cells(i, 3).Text, "-")(1))
            Else
                xmlWrite.WriteElementString(str + "CountryCode", "")
            End If
            xmlWrite.WriteEndElement()
        Next

        ' First end closes BankAccountDtls, second closes Refund. The asset flag below therefore
        ' belongs to PartB_TTI.
        xmlWrite.WriteEndElement()
        xmlWrite.WriteEndElement()

        ' YES only when the combo text is exactly "Yes". Anything else, including blank, writes
        ' NO.
        If cboYNOutsideIndia.Text = "Yes" Then
            xmlWrite.WriteElementString(str + "AssetOutIndiaFlag", "YES")
        Else
            xmlWrite.WriteElementString(str + "AssetOutIndiaFlag", "NO")
        End If

        ' Closes PartB_TTI, which was opened before ComputationOfTaxLiability.
        xmlWrite.WriteEndElement()
        '------------Verification----------------------
        xmlWrite.WriteStartElement(str + "Verification")
        ' The declaration writes the trimmed name, father's name and verification PAN as entered,
        ' with no format checks.
        xmlWrite.WriteStartElement(str + "Declaration")
        xmlWrite.WriteElementString(str + "AssesseeVerName", txtFullName.Text.Trim)
        xmlWrite.WriteElementString(str + "FatherName", txtFatherName.Text.Trim)
        xmlWrite.WriteElementString(str + "AssesseeVerPAN", txtVerificationPAN.Text.Trim)
        xmlWrite.WriteEndElement()

        ' Capacity is the text before the first hyphen, so "X-Label" gives "X". A combo without a
        ' hyphen gives an empty element.
        If cboCapacity.Text.Contains("-") Then
            xmlWrite.WriteElementString(str + "Capacity", cboCapacity.Text.Split("-"c)(0))
        Else
            xmlWrite.WriteElementString(str + "Capacity", "")
        End If
        xmlWrite.WriteElementString(str + "Place", txtFormPlace.Text.Trim)
        ' IsDate guards the CDate conversion. An unparseable or blank date falls back to the
        ' current date instead of raising an exception.
        If IsDate(mskFormDate.Text) = True Then
            xmlWrite.WriteElementString(str + "Date", Format(CDate(mskFormDate.Text), "yyyy-MM-dd"))
        Else
            xmlWrite.WriteElementString(str + "Date", Format(Date.Now, "yyyy-MM-dd"))
        End If
        xmlWrite.WriteEndElement()


        ' The preparer block is written only when the preparer ID box is non-empty. Name and
        ' amount are then written even if they are blank (the amount as 0).
        If txtTRPIDNo.Text <> "" Then
            xmlWrite.WriteStartElement(str + "TaxReturnPreparer")
            xmlWrite.WriteElementString(str + "IdentificationNoOfTRP", txtTRPIDNo.Text.Trim)
            xmlWrite.WriteElementString(str + "NameOfTRP", txtTRPName.Text.Trim)
            xmlWrite.WriteElementString(str + "ReImbFrmGov", Val(txtTRPAmount.Text))
            xmlWrite.WriteEndElement()
        End If

        '------------Schedule S----------------------
        If sprSalary_Sheet1.NonEmptyRowCount > 0 Then
            ' ScheduleS is written only when the salary grid has rows. Each row becomes one
            ' Salaries element, and TotIncUnderHeadSalaries follows after all of them.
            xmlWrite.WriteStartElement(str + "ScheduleS")
            For i = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
                xmlWrite.WriteStartElement(str + "Salaries")
                xmlWrite.WriteElementString(str + "NameOfEmployer", sprSalary_Sheet1.Cells(i, 0).Text.Trim)
                ' Employer PAN is optional and is omitted for a blank cell rather than written
                ' empty.
                If sprSalary_Sheet1.Cells(i, 1).Text <> "" Then xmlWrite.WriteElementString(str + "PANofEmployer", sprSalary_Sheet1.Cells(i, 1).Text.Trim)

                xmlWrite.WriteStartElement(str + "AddressDetail")
                xmlWrite.WriteElementString(str + "AddrDetail", sprSalary_Sheet1.Cells(i, 2).Text.Trim)
                xmlWrite.WriteElementString(str + "CityOrTownOrDistrict", sprSalary_Sheet1.Cells(i, 3).Text.Trim)

                ' EncodeState turns the state text into the code written here. The same text
                ' chooses the tag below: exactly "State outside India" gives ZipCode, anything
                ' else gives PinCode, with the value from column 5 in both cases.
                xmlWrite.WriteElementString(str + "StateCode", EncodeState(sprSalary_Sheet1.Cells(i, 4).Text.Trim))
                If sprSalary_Sheet1.Cells(i, 4).Text.Trim = "State outside India" Then
                    xmlWrite.WriteElementString(str + "ZipCode", sprSalary_Sheet1.Cells(i, 5).Text.Trim)
                Else
                    xmlWrite.WriteElementString(str + "PinCode", sprSalary_Sheet1.Cells(i, 5).Text.Trim)
                End If
                xmlWrite.WriteEndElement()

                ' Salarys is not filled in grid column order. Columns 6 and 12–16 come first, then
                ' the exemption columns 7–9, so changing the grid layout means remapping these
                ' indexes.
                xmlWrite.WriteStartElement(str + "Salarys")
                xmlWrite.WriteElementString(str + "Salary", Val(sprSalary_Sheet1.Cells(i, 6).Value))
                xmlWrite.WriteElementString(str + "AllowancesNotExempt", Val(sprSalary_Sheet1.Cells(i, 12).Value))
                xmlWrite.WriteElementString(str + "ValueOfPerquisites", Val(sprSalary_Sheet1.Cells(i, 13).Value))
                xmlWrite.WriteElementString(str + "ProfitsinLieuOfSalary", Val(sprSalary_Sheet1.Cells(i, 14).Value))
                xmlWrite.WriteElementString(str + "DeductionUnderSection16", Val(sprSalary_Sheet1.Cells(i, 15).Value))
                xmlWrite.WriteElementString(str + "IncomeFromSalary", Val(sprSalary_Sheet1.Cells(i, 16).Value))
                xmlWrite.WriteElementString(str + "ExemptUSection10Travel", Val(sprSalary_Sheet1.Cells(i, 7).Value))
                xmlWrite.WriteElementString(str + "ExemptUSection10NonMonetary", Val(sprSalary_Sheet1.Cells(i, 8).Value))
                xmlWrite.WriteElementString(str + "ExemptUSection10HouseRent", Val(sprSalary_Sheet1.Cells(i, 9).Value))

                ' First pass only checks whether any other-allowance row belongs to this employer.
                ' Column 0 holds a 1-based employer number, so salary row index 0 matches
                ' allowance rows holding 1. The OtherAllowances wrapper is opened only when a
                ' match exists, which keeps empty wrappers out of the file.
                flagXML = False
                For j = 0 To sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                    If sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value = i + 1 Then
                        flagXML = True
                        Exit For
                    End If
                Next
                If flagXML = True Then
                    xmlWrite.WriteStartElement(str + "OtherAllowances")
                    Dim sum As Double = 0
                    ' Second pass writes every matching allowance row, so one employer can have
                    ' several OthersIncDtls entries, followed by a single total.
                    For k = 0 To sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        If sprOtherAllowanceDetails_Sheet1.Cells(k, 0).Value = i + 1 Then
                            xmlWrite.WriteStartElement(str + "OthersIncDtls")
                            ' When the description starts with "Sec", the cell's value itself is
                            ' written as NatureDesc. Any other description is written as "OTH".
                            If sprOtherAllowanceDetails_Sheet1.Cells(k, 1).Text.StartsWith("Sec") Then
                                xmlWrite.WriteElementString(str + "NatureDesc", sprOtherAllowanceDetails_Sheet1.Cells(k, 1).Value)
                            Else
                                xmlWrite.WriteElementString(str + "NatureDesc", "OTH")
                            End If

                            ' The free-text nature comes from column 3 and defaults to "Other
                            ' Allowances" when blank. It is written for section-coded rows too.
                            If sprOtherAllowanceDetails_Sheet1.Cells(k, 3).Text <> "" Then
                                xmlWrite.WriteElementString(str + "OthNatOfInc", sprOtherAllowanceDetails_Sheet1.Cells(k, 3).Text)
                            Else
                                xmlWrite.WriteElementString(str + "OthNatOfInc", "Other Allowances")
                            End If
                            xmlWrite.WriteElementString(str + "OthAmount", Val(sprOtherAllowanceDetails_Sheet1.Cells(k, 2).Value))
                            ' The running sum uses the same Val of column 2 as the amount just
                            ' written, so the total always equals the listed amounts. For example,
                            ' 1200 and 800 give an OthersIncTotal of 2000.
                            sum += Val(sprOtherAllowanceDetails_Sheet1.Cells(k, 2).Value)
                            xmlWrite.WriteEndElement()
                        End If
                    Next
                    xmlWrite.WriteElementString(str + "OthersIncTotal", sum)
                    xmlWrite.WriteEndElement()
                End If

                ' First end closes Salarys (including any OtherAllowances), second closes this
                ' employer's Salaries element.
                xmlWrite.WriteEndElement()
                xmlWrite.WriteEndElement()
            Next
            ' The head total is read from txtSalaryIncome, a different box from txtSalIncome used
            ' in Part B-TI.
            xmlWrite.WriteElementString(str + "TotIncUnderHeadSalaries", Val(txtSalaryIncome.Text))
            xmlWrite.WriteEndElement()
        End If

        '--------------Schedule HP------------------
        Dim y As Integer
        ' ScheduleHP is written whenever the house property total box has any text, so an entry of
        ' "0" still produces the schedule.
        If txtHousePropIncome.Text <> "" Then
            xmlWrite.WriteStartElement(str + "ScheduleHP")

            ' Properties are grid columns starting at 1, and column 0 is never read. The column
            ' index is written as HPSNo, so if only columns 1 and 3 qualify, the serials are 1 and
            ' 3 with no renumbering.
            For i = 1 To sprHouseProperty_Sheet1.ColumnCount - 1
                ' A column counts as a property if any address cell (rows 0–2) has text, or if the
                ' letable value, unrealised rent, local taxes or interest (rows 9, 10, 11, 16) is
                ' non-zero. Otherwise it is skipped entirely.
                If sprHouseProperty_Sheet1.Cells(0, i).Text <> "" Or sprHouseProperty_Sheet1.Cells(1, i).Text <> "" Or sprHouseProperty_Sheet1.Cells(2, i).Text <> "" _
                    Or Val(sprHouseProperty_Sheet1.Cells(9, i).Value) <> 0 Or Val(sprHouseProperty_Sheet1.Cells(10, i).Value) <> 0 Or Val(sprHouseProperty_Sheet1.Cells(11, i).Value) <> 0 _
                    Or Val(sprHouseProperty_Sheet1.Cells(16, i).Value) <> 0 Then
                    xmlWrite.WriteStartElement(str + "PropertyDetails")
                    xmlWrite.WriteElementString(str + "HPSNo", i.ToString())
                    xmlWrite.WriteStartElement(str + "AddressDetailWithZipCode")
                    xmlWrite.WriteElementString(str + "AddrDetail", sprHouseProperty_Sheet1.Cells(0, i).Text.Trim)
                    xmlWrite.WriteElementString(str + "CityOrTownOrDistrict", sprHouseProperty_Sheet1.Cells(1, i).Text.Trim)
                    ' For a property outside India, the country code comes from row 19 after its
                    ' first hyphen, trimmed, and a zip code from row 20 is added only when filled.
                    xmlWrite.WriteElementString(str + "StateCode", EncodeState(sprHouseProperty_Sheet1.Cells(2, i).Text))
                    If sprHouseProperty_Sheet1.Cells(2, i).Text = "State outside India" Then
                        If sprHouseProperty_Sheet1.Cells(19, i).Text.Contains("-") Then
                            xmlWrite.WriteElementString(str + "CountryCode", Trim(sprHouseProperty_Sheet1.Cells(19, i).Text.Split("-"c)(1)))
                        Else
                            xmlWrite.WriteElementString(str + "CountryCode", "")
                        End If
                        If sprHouseProperty_Sheet1.Cells(20, i).Text <> "" Then
                            xmlWrite.WriteElementString(str + "ZipCode", sprHouseProperty_Sheet1.Cells(20, i).Text)
                        End If
                    Else
                        ' Domestic properties always get the fixed country code 91, and a pin code
                        ' from row 3 only when that cell is non-empty.
                        xmlWrite.WriteElementString(str + "CountryCode", 91)
                        If sprHouseProperty_Sheet1.Cells(3, i).Text <> "" Then xmlWrite.WriteElementString(str + "PinCode", sprHouseProperty_Sheet1.Cells(3, i).Text)
                    End If
                    xmlWrite.WriteEndElement()

                    ' Co-ownership is read by comparing the cell's value with the string "True".
                    ' Any other value, including an empty cell, writes NO.
                    If sprHouseProperty_Sheet1.Cells(4, i).Value = "True" Then
                        xmlWrite.WriteElementString(str + "PropCoOwnedFlg", "YES")
                    Else
                        xmlWrite.WriteElementString(str + "PropCoOwnedFlg", "NO")
                    End If

                    ' Row 5 holds the owner's share as a fraction and is scaled to a percentage,
                    ' so 0.5 is written as 50.
                    xmlWrite.WriteElementString(str + "AsseseeShareProperty", Val(sprHouseProperty_Sheet1.Cells(5, i).Value) * 100)
                    ' Co-owner rows are linked to a property when their column 0 equals the
                    ' property's column index i. CoOwnersSNo repeats that column 0 value, so all
                    ' co-owners of one property carry the same number.
                    If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                        For y = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            If sprITR2CoOwnerProp_Sheet1.Cells(y, 0).Text = i Then
                                xmlWrite.WriteStartElement(str + "CoOwners")
                                xmlWrite.WriteElementString(str + "CoOwnersSNo", sprITR2CoOwnerProp_Sheet1.Cells(y, 0).Value)
                                xmlWrite.WriteElementString(str + "NameCoOwner", sprITR2CoOwnerProp_Sheet1.Cells(y, 1).Text.Trim)
                                xmlWrite.WriteElementString(str + "PAN_CoOwner", sprITR2CoOwnerProp_Sheet1.Cells(y, 2).Text.Trim)
                                xmlWrite.WriteElementString(str + "PercentShareProperty", Val(sprITR2CoOwnerProp_Sheet1.Cells(y, 3).Value))
                                xmlWrite.WriteEndElement()
                            End If
                        Next
                    End If

                    ' Usage text maps to the let-out code: exactly "Self-Occupied" gives N,
                    ' exactly "Deemed let out" gives D, and any other text, including blank, gives
                    ' Y.
                    If sprHouseProperty_Sheet1.Cells(6, i).Text = "Self-Occupied" Then
                        xmlWrite.WriteElementString(str + "ifLetOut", "N")
                    ElseIf sprHouseProperty_Sheet1.Cells(6, i).Text = "Deemed let out" Then
                        xmlWrite.WriteElementString(str + "ifLetOut", "D")
                    Else
                        xmlWrite.WriteElementString(str + "ifLetOut", "Y")
                    End If
                    ' Tenant rows are linked by column 0 in the same way as co-owners. The counter
                    ' l restarts at 0 for each property, so tenant serials run 1, 2, 3 within each
                    ' property.
                    If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                        Dim l As Int16 = 0

                        For y = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                            If sprTenantDetails_Sheet1.Cells(y, 0).Text = i Then
                                xmlWrite.WriteStartElement(str + "TenantDetails")
                                xmlWrite.WriteElementString(str + "TenantSNo", (l + 1).ToString())
                                xmlWrite.WriteElementString(str + "NameofTenant", sprTenantDetails_Sheet1.Cells(y, 1).Text.Trim)
                                ' A tenant PAN is written only when the untrimmed cell text is
                                ' exactly 10 characters long. Otherwise the element is left out.
                                If Len(sprTenantDetails_Sheet1.Cells(y, 2).Text) = 10 Then
                                    xmlWrite.WriteElementString(str + "PANofTenant", sprTenantDetails_Sheet1.Cells(y, 2).Text.Trim)
                                End If
                                l = l + 1
                                xmlWrite.WriteEndElement()
                            End If
                        Next
                    End If

                    ' Rent details copy rows 9 to 18 of the property column in order. The derived
                    ' rows (12, 13, 15, 17, 18) are taken as shown in the grid, not recalculated.
                    xmlWrite.WriteStartElement(str + "Rentdetails")
                    xmlWrite.WriteElementString(str + "AnnualLetableValue", Val(sprHouseProperty_Sheet1.Cells(9, i).Value))
                    xmlWrite.WriteElementString(str + "RentNotRealized", Val(sprHouseProperty_Sheet1.Cells(10, i).Value))
                    xmlWrite.WriteElementString(str + "LocalTaxes", Val(sprHouseProperty_Sheet1.Cells(11, i).Value))
                    xmlWrite.WriteElementString(str + "TotalUnrealizedAndTax", Val(sprHouseProperty_Sheet1.Cells(12, i).Value))
                    xmlWrite.WriteElementString(str + "BalanceALV", Val(sprHouseProperty_Sheet1.Cells(13, i).Value))
                    xmlWrite.WriteElementString(str + "AnnualOfPropOwned", Val(sprHouseProperty_Sheet1.Cells(14, i).Value))
                    xmlWrite.WriteElementString(str + "ThirtyPercentOfBalance", Val(sprHouseProperty_Sheet1.Cells(15, i).Value))
                    xmlWrite.WriteElementString(str + "IntOnBorwCap", Val(sprHouseProperty_Sheet1.Cells(16, i).Value))
                    xmlWrite.WriteElementString(str + "TotalDeduct", Val(sprHouseProperty_Sheet1.Cells(17, i).Value))
                    xmlWrite.WriteElementString(str + "IncomeOfHP", Val(sprHouseProperty_Sheet1.Cells(18, i).Value))
                    xmlWrite.WriteEndElement()

                    xmlWrite.WriteEndElement()
                End If
            Next

            ' Arrears of rent and the head total are written once after all properties, still
            ' inside ScheduleHP.
            xmlWrite.WriteElementString(str + "RentOfEarlierYrSec25AandAA", Val(txtArrearsOfRent.Text))
            xmlWrite.WriteElementString(str + "TotalIncomeChargeableUnHP", Val(txtHousePropIncome.Text))
            xmlWrite.WriteEndElement()
        End If

        ' Capital gains and other-sources schedules come from helpers using the same writer. They
        ' must stay between ScheduleHP and ScheduleCYLA to keep the section order.
        GenerateScheduleCGFor23(xmlWrite, str)

        '------------Schedule OS----------------------
        GenerateScheduleOS(xmlWrite, str)
        '--------- Schedule CYLA---------------------------------
        Dim cyla() As String = {"Salary", "HP", "STCG15Per", "STCG30Per", "STCGAppRate",
                                "LTCG10Per", "LTCG20Per", "OthSrcExclRaceHorse", "OthSrcRaceHorse"}

        ' ScheduleCYLA reads sprCurrYearSetoff by fixed positions. Rows 1–9 are the heads in cyla
        ' order, row 0 holds loss totals, row 10 holds set-off totals and row 11 holds remaining
        ' losses. Columns 1–4 are income, house-property loss set off, other-source loss set off,
        ' and income after set-off.
        xmlWrite.WriteStartElement(str + "ScheduleCYLA")
        ' i runs from 1 to 9, so cyla(i - 1) names the head while grid row i supplies its figures.
        ' This offset leaves row 0 free for the TotalCurYr values read after the loop.
        For i = 1 To cyla.Length
            ' The HP head omits column 2 (house-property loss set off against itself). It writes
            ' only income, other-source loss set off and the balance.
            If cyla(i - 1) = "HP" Then
                xmlWrite.WriteStartElement(str + cyla(i - 1))
                xmlWrite.WriteStartElement(str + "IncCYLA")
                xmlWrite.WriteElementString(str + "IncOfCurYrUnderThatHead", Val(sprCurrYearSetoff_Sheet1.Cells(i, 1).Value))
                xmlWrite.WriteElementString(str + "OthSrcLossNoRaceHorseSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(i, 3).Value))
                xmlWrite.WriteElementString(str + "IncOfCurYrAfterSetOff", Val(sprCurrYearSetoff_Sheet1.Cells(i, 4).Value))
                xmlWrite.WriteEndElement()
                xmlWrite.WriteEndElement()
            ElseIf cyla(i - 1) = "OthSrcExclRaceHorse" Then
                xmlWrite.WriteStartElement(str + cyla(i - 1))
                xmlWrite.WriteStartElement(str + "IncCYLA")
                xmlWrite.WriteElementString(str + "IncOfCurYrUnderThatHead", Val(sprCurrYearSetoff_Sheet1.Cells(i, 1).Value))
                xmlWrite.WriteElementString(str + "HPlossCurYrSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "IncOfCurYrAfterSetOff", Val(sprCurrYearSetoff_Sheet1.Cells(i, 4).Value))
                xmlWrite.WriteEndElement()
                xmlWrite.WriteEndElement()
            Else
                xmlWrite.WriteStartElement(str + cyla(i - 1))
                xmlWrite.WriteStartElement(str + "IncCYLA")
                xmlWrite.WriteElementString(str + "IncOfCurYrUnderThatHead", Val(sprCurrYearSetoff_Sheet1.Cells(i, 1).Value))
                xmlWrite.WriteElementString(str + "HPlossCurYrSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "OthSrcLossNoRaceHorseSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(i, 3).Value))
                xmlWrite.WriteElementString(str + "IncOfCurYrAfterSetOff", Val(sprCurrYearSetoff_Sheet1.Cells(i, 4).Value))
                xmlWrite.WriteEndElement()
                xmlWrite.WriteEndElement()
            End If
        Next
        ' TotalCurYr reads row 0, the row skipped by the loop above, for the two loss totals.
        xmlWrite.WriteStartElement(str + "TotalCurYr")
        xmlWrite.WriteElementString(str + "TotHPlossCurYr", Val(sprCurrYearSetoff_Sheet1.Cells(0, 2).Value))
        xmlWrite.WriteElementString(str + "TotOthSrcLossNoRaceHorse", Val(sprCurrYearSetoff_Sheet1.Cells(0, 3).Value))
        xmlWrite.WriteEndElement()

        ' Set-off totals come from row 10 and remaining losses from row 11, both in columns 2 and
        ' 3, before ScheduleCYLA is closed.
        xmlWrite.WriteStartElement(str + "TotalLossSetOff")
        xmlWrite.WriteElementString(str + "TotHPlossCurYrSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(10, 2).Value))
        xmlWrite.WriteElementString(str + "TotOthSrcLossNoRaceHorseSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(10, 3).Value))
        xmlWrite.WriteEndElement()

        xmlWrite.WriteStartElement(str + "LossRemAftSetOff")
        xmlWrite.WriteElementString(str + "BalHPlossCurYrAftSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value))
        xmlWrite.WriteElementString(str + "BalOthSrcLossNoRaceHorseAftSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value))
        xmlWrite.WriteEndElement()
        xmlWrite.WriteEndElement()

        '--------- Schedule BFLA--------------------------------
        Dim bfla() As String = {"Salary", "HP", "STCG15Per", "STCG30Per", "STCGAppRate",
                              "LTCG10Per", "LTCG20Per", "OthSrcExclRaceHorse", "OthSrcRaceHorse"}
        ' In ScheduleBFLA, grid rows 0–8 line up directly with bfla indexes 0–8, unlike CYLA's
        ' offset of one. Row 9 column 2 holds the total set off and row 10 column 3 the final
        ' income.
        xmlWrite.WriteStartElement(str + "ScheduleBFLA")
        For i = 0 To bfla.Length - 1
            ' Salary and OthSrcExclRaceHorse skip column 2, the brought-forward loss set off.
            ' Every other head writes columns 1, 2 and 3.
            If bfla(i) = "Salary" Or bfla(i) = "OthSrcExclRaceHorse" Then
                xmlWrite.WriteStartElement(str + bfla(i))
                xmlWrite.WriteStartElement(str + "IncBFLA")
                xmlWrite.WriteElementString(str + "IncOfCurYrUndHeadFromCYLA", Val(sprSetoffBfLosses_Sheet1.Cells(i, 1).Value))
                xmlWrite.WriteElementString(str + "IncOfCurYrAfterSetOffBFLosses", Val(sprSetoffBfLosses_Sheet1.Cells(i, 3).Value))
                xmlWrite.WriteEndElement()
                xmlWrite.WriteEndElement()
            Else
                xmlWrite.WriteStartElement(str + bfla(i))
                xmlWrite.WriteStartElement(str + "IncBFLA")
                xmlWrite.WriteElementString(str + "IncOfCurYrUndHeadFromCYLA", Val(sprSetoffBfLosses_Sheet1.Cells(i, 1).Value))
                xmlWrite.WriteElementString(str + "BFlossPrevYrUndSameHeadSetoff", Val(sprSetoffBfLosses_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "IncOfCurYrAfterSetOffBFLosses", Val(sprSetoffBfLosses_Sheet1.Cells(i, 3).Value))
                xmlWrite.WriteEndElement()
                xmlWrite.WriteEndElement()
            End If
        Next
        xmlWrite.WriteStartElement(str + "TotalBFLossSetOff")
        xmlWrite.WriteElementString(str + "TotBFLossSetoff", Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value))
        xmlWrite.WriteEndElement()
        xmlWrite.WriteElementString(str + "IncomeOfCurrYrAftCYLABFLA", Val(sprSetoffBfLosses_Sheet1.Cells(10, 3).Value))
        xmlWrite.WriteEndElement()

        ' The carried-forward loss schedule is always written. Schedule VI-A follows only when the
        ' total deduction is positive.
        GenerateScheduleCFL(xmlWrite, str)
        If Val(txtTotalDeduction.Text) > 0 Then GenerateScheduleVIA(xmlWrite, str)

        ' Schedule 80G is written when either the total donations or the eligible donations box
        ' holds a positive amount.
        If Val(txtTotalDonations.Text) > 0 Or Val(txtTotalElgDonation.Text) > 0 Then
            GenerateSchedule80G(xmlWrite, str)
        End If

        '------------Schedule SPI----------------------
        If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
            ' ScheduleSPI gets one SpecifiedPerson per grid row. The PAN is optional and omitted
            ' when blank, and the amount goes through Val.
            xmlWrite.WriteStartElement(str + "ScheduleSPI")
            For i = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
                xmlWrite.WriteStartElement(str + "SpecifiedPerson")
                xmlWrite.WriteElementString(str + "SpecifiedPersonName", sprMinorIncome_Sheet1.Cells(i, 0).Text.Trim)
                If sprMinorIncome_Sheet1.Cells(i, 1).Text <> "" Then xmlWrite.WriteElementString(str + "PANofSpecPerson", sprMinorIncome_Sheet1.Cells(i, 1).Text.Trim)
                xmlWrite.WriteElementString(str + "ReltnShip", sprMinorIncome_Sheet1.Cells(i, 2).Text.Trim)
                xmlWrite.WriteElementString(str + "NatureOfInc", sprMinorIncome_Sheet1.Cells(i, 3).Text.Trim)
                xmlWrite.WriteElementString(str + "AmtIncluded", Val(sprMinorIncome_Sheet1.Cells(i, 4).Value))
                xmlWrite.WriteEndElement()
            Next
            xmlWrite.WriteEndElement()
        End If
        '------------Schedule SI----------------------
        'Extra column marks the rows already written
        sprIncChargebleIT3_Sheet1.Columns.Count = 6
        ' Schedule SI first writes seven fixed categories in a set order. Each searches the grid
        ' for one exact label, writes the first matching row and marks it "Y" in the temporary
        ' sixth column. If no row matches, a placeholder with a fixed code, a fixed rate and zero
        ' amounts is written, so each of these categories appears once. Rows still unmarked are
        ' handled by the final loop.
        flagXML = False
        xmlWrite.WriteStartElement(str + "ScheduleSI")
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Matching is on the exact full label text, so any change to the labels offered in the
            ' grid must be mirrored here.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111 - Tax on accumulated balance of recognised PF" Then
                xmlWrite.WriteStartElement(str + "SplCodeRateTax")
                xmlWrite.WriteElementString(str + "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                ' Column 1 stores the rate as a fraction, so 0.15 is written as 15. The section
                ' code is derived from the label by GetOSSectionCode.
                xmlWrite.WriteElementString(str + "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                xmlWrite.WriteElementString(str + "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                ' SplTaxIncome is written only in save mode. Every placeholder below follows the
                ' same rule so both modes stay consistent.
                If blnSaveReturn = True Then
                    xmlWrite.WriteElementString(str + "SplTaxIncome", Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value))
                End If
                xmlWrite.WriteEndElement()
                ' The marker stops the catch-all loop below from writing this row a second time.
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                flagXML = True
                ' Exit For means only the first row with this label is used here. A second row
                ' with the same label stays unmarked.
                Exit For
            End If
        Next

        ' No row matched, so a zero-amount entry with a fixed code and rate is written for this
        ' category.
        If flagXML = False Then
            xmlWrite.WriteStartElement(str + "SplCodeRateTax")
            xmlWrite.WriteElementString(str + "SecCode", "1")
            xmlWrite.WriteElementString(str + "SplRatePercent", "1")
            xmlWrite.WriteElementString(str + "SplRateInc", 0)
            xmlWrite.WriteElementString(str + "SplRateIncTax", 0)
            If blnSaveReturn = True Then
                xmlWrite.WriteElementString(str + "SplTaxIncome", 0)
            End If
            xmlWrite.WriteEndElement()
        End If

        flagXML = False

        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Same search-or-placeholder pattern for the DTAA label. Its fallback uses the fixed
            ' code "DTAAOS".
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "DTAA - Double Taxation Avoidance Agreement" Then
                xmlWrite.WriteStartElement(str + "SplCodeRateTax")
                xmlWrite.WriteElementString(str + "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                xmlWrite.WriteElementString(str + "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                xmlWrite.WriteElementString(str + "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                If blnSaveReturn = True Then
                    xmlWrite.WriteElementString(str + "SplTaxIncome", Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value))
                End If
                xmlWrite.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                flagXML = True
                Exit For
            End If
        Next

        If flagXML = False Then
            xmlWrite.WriteStartElement(str + "SplCodeRateTax")
            xmlWrite.WriteElementString(str + "SecCode", "DTAAOS")
            xmlWrite.WriteElementString(str + "SplRatePercent", "1")
            xmlWrite.WriteElementString(str + "SplRateInc", 0)
            xmlWrite.WriteElementString(str + "SplRateIncTax", 0)
            If blnSaveReturn = True Then
                xmlWrite.WriteElementString(str + "SplTaxIncome", 0)
            End If
            xmlWrite.WriteEndElement()
        End If

        flagXML = False

        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Same pattern for the 111A label. Its fallback writes a rate of 15.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111A (STCG on shares where STT paid)" Then
                xmlWrite.WriteStartElement(str + "SplCodeRateTax")
                xmlWrite.WriteElementString(str + "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                xmlWrite.WriteElementString(str + "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                xmlWrite.WriteElementString(str + "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                If blnSaveReturn = True Then
                    xmlWrite.WriteElementString(str + "SplTaxIncome", Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value))
                End If
                xmlWrite.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                flagXML = True
                Exit For
            End If
        Next

        If flagXML = False Then
            xmlWrite.WriteStartElement(str + "SplCodeRateTax")
            xmlWrite.WriteElementString(str + "SecCode", "1A")
            xmlWrite.WriteElementString(str + "SplRatePercent", "15")
            xmlWrite.WriteElementString(str + "SplRateInc", 0)
            xmlWrite.WriteElementString(str + "SplRateIncTax", 0)
            If blnSaveReturn = True Then
                xmlWrite.WriteElementString(str + "SplTaxIncome", 0)
            End If
            xmlWrite.WriteEndElement()
        End If

        flagXML = False

        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Same pattern for the 112 label. Its fallback writes a rate of 20.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 (LTCG on others)" Then
                xmlWrite.WriteStartElement(str + "SplCodeRateTax")
                xmlWrite.WriteElementString(str + "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                xmlWrite.WriteElementString(str + "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                xmlWrite.WriteElementString(str + "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                If blnSaveReturn = True Then
                    xmlWrite.WriteElementString(str + "SplTaxIncome", Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value))
                End If
                xmlWrite.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                flagXML = True
                Exit For
            End If
        Next

        If flagXML = False Then
            xmlWrite.WriteStartElement(str + "SplCodeRateTax")
            xmlWrite.WriteElementString(str + "SecCode", "21")
            xmlWrite.WriteElementString(str + "SplRatePercent", "20")
            xmlWrite.WriteElementString(str + "SplRateInc", 0)
            xmlWrite.WriteElementString(str + "SplRateIncTax", 0)
            If blnSaveReturn = True Then
                xmlWrite.WriteElementString(str + "SplTaxIncome", 0)
            End If
            xmlWrite.WriteEndElement()
        End If

        flagXML = False

        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Same pattern for the 112 proviso label. Here the marker is set before the element is
            ' closed, which does not change the output.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)" Then
                xmlWrite.WriteStartElement(str + "SplCodeRateTax")
                xmlWrite.WriteElementString(str + "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                xmlWrite.WriteElementString(str + "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                xmlWrite.WriteElementString(str + "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                If blnSaveReturn = True Then
                    xmlWrite.WriteElementString(str + "SplTaxIncome", Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value))
                End If
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                xmlWrite.WriteEndElement()
                flagXML = True
                Exit For
            End If
        Next

        If flagXML = False Then
            xmlWrite.WriteStartElement(str + "SplCodeRateTax")
            xmlWrite.WriteElementString(str + "SecCode", "22")
            xmlWrite.WriteElementString(str + "SplRatePercent", "10")
            xmlWrite.WriteElementString(str + "SplRateInc", 0)
            xmlWrite.WriteElementString(str + "SplRateIncTax", 0)
            If blnSaveReturn = True Then
                xmlWrite.WriteElementString(str + "SplTaxIncome", 0)
            End If
            xmlWrite.WriteEndElement()
        End If

        flagXML = False

        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Same pattern for the 112(1)(c)(iii) label, with a fallback rate of 10.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)" Then
                xmlWrite.WriteStartElement(str + "SplCodeRateTax")
                xmlWrite.WriteElementString(str + "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                xmlWrite.WriteElementString(str + "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                xmlWrite.WriteElementString(str + "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                If blnSaveReturn = True Then
                    xmlWrite.WriteElementString(str + "SplTaxIncome", Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value))
                End If
                xmlWrite.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                flagXML = True
                Exit For
            End If
        Next

        If flagXML = False Then
            xmlWrite.WriteStartElement(str + "SplCodeRateTax")
            xmlWrite.WriteElementString(str + "SecCode", "21ciii")
            xmlWrite.WriteElementString(str + "SplRatePercent", "10")
            xmlWrite.WriteElementString(str + "SplRateInc", 0)
            xmlWrite.WriteElementString(str + "SplRateIncTax", 0)
            If blnSaveReturn = True Then
                xmlWrite.WriteElementString(str + "SplTaxIncome", 0)
            End If
            xmlWrite.WriteEndElement()
        End If

        flagXML = False

        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Same pattern for the 115BB label, with a fallback rate of 30.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)" Then
                xmlWrite.WriteStartElement(str + "SplCodeRateTax")
                xmlWrite.WriteElementString(str + "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                xmlWrite.WriteElementString(str + "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                xmlWrite.WriteElementString(str + "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                If blnSaveReturn = True Then
                    xmlWrite.WriteElementString(str + "SplTaxIncome", Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value))
                End If
                xmlWrite.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                flagXML = True
                Exit For
            End If
        Next

        If flagXML = False Then
            xmlWrite.WriteStartElement(str + "SplCodeRateTax")
            xmlWrite.WriteElementString(str + "SecCode", "5BB")
            xmlWrite.WriteElementString(str + "SplRatePercent", "30")
            xmlWrite.WriteElementString(str + "SplRateInc", 0)
            xmlWrite.WriteElementString(str + "SplRateIncTax", 0)
            If blnSaveReturn = True Then
                xmlWrite.WriteElementString(str + "SplTaxIncome", 0)
            End If
            xmlWrite.WriteEndElement()
        End If

        flagXML = False

        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Same pattern for the 115AD(1)(ii) label, with a fallback rate of 30.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115AD(1)(ii) -STCG (other than on equity share or equity oriented mutual fund referred to in section 111A) by an FII" Then
                xmlWrite.WriteStartElement(str + "SplCodeRateTax")
                xmlWrite.WriteElementString(str + "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                xmlWrite.WriteElementString(str + "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                xmlWrite.WriteElementString(str + "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                If blnSaveReturn = True Then
                    xmlWrite.WriteElementString(str + "SplTaxIncome", Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value))
                End If
                xmlWrite.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                flagXML = True
                Exit For
            End If
        Next

        If flagXML = False Then
            xmlWrite.WriteStartElement(str + "SplCodeRateTax")
            xmlWrite.WriteElementString(str + "SecCode", "5ADii")
            xmlWrite.WriteElementString(str + "SplRatePercent", "30")
            xmlWrite.WriteElementString(str + "SplRateInc", 0)
            xmlWrite.WriteElementString(str + "SplRateIncTax", 0)
            If blnSaveReturn = True Then
                xmlWrite.WriteElementString(str + "SplTaxIncome", 0)
            End If
            xmlWrite.WriteEndElement()
        End If

        ' Catch-all: any row not marked "Y" is written if its tax in column 3 is non-zero. This
        ' covers other labels and second rows with a fixed label. For example, an unmarked row
        ' with tax 500 is written, while an unmarked row with zero tax is dropped.
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value) <> 0 And sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "" Then
                xmlWrite.WriteStartElement(str + "SplCodeRateTax")
                xmlWrite.WriteElementString(str + "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                xmlWrite.WriteElementString(str + "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                xmlWrite.WriteElementString(str + "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                If blnSaveReturn = True Then
                    xmlWrite.WriteElementString(str + "SplTaxIncome", Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value))
                End If
                xmlWrite.WriteEndElement()
            End If
        Next

        ' Restores the five-column layout so the temporary marker column does not stay in the grid
        ' after the file is written.
        sprIncChargebleIT3_Sheet1.Columns.Count = 5
        ' The SI total comes from txtSITAXTotal, not from the rows written above, and closes
        ' ScheduleSI.
        xmlWrite.WriteElementString(str + "TotSplRateIncTax", Val(txtSITAXTotal.Text))

        xmlWrite.WriteEndElement()
        '------------Schedule EI----------------------
        xmlWrite.WriteStartElement(str + "ScheduleEI")
        ' Schedule EI copies the exempt-income boxes through Val, so blank boxes become 0.
        xmlWrite.WriteElementString(str + "InterestInc", Val(txtInterestExmptIncome.Text))
        xmlWrite.WriteElementString(str + "DividendInc", Val(txtDividendExmptIncome.Text))
        xmlWrite.WriteElementString(str + "LTCGWhereSTTPaid", Val(txtLTCGExmptIncome.Text))
        xmlWrite.WriteElementString(str + "GrossAgriRecpt", Val(txtNetAgriIncome.Text))
        xmlWrite.WriteElementString(str + "ExpIncAgri", Val(txtExpenditureIncome.Text))
        xmlWrite.WriteElementString(str + "UnabAgriLossPrev8", Val(txtUnabsorbedAgriIncome.Text))
        xmlWrite.WriteElementString(str + "NetAgriIncOrOthrIncRule7", Val(txtGrossAgri.Text))

        ' Other exempt details are written only when that grid has rows. The Others and
        ' TotalExemptInc lines after the block are always written.
        If sprOtherExemptDetails_Sheet1.NonEmptyRowCount > 0 Then
            xmlWrite.WriteStartElement(str + "OthersInc")
            For k = 0 To sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                xmlWrite.WriteStartElement(str + "OthersIncDtls")
                xmlWrite.WriteElementString(str + "OthNatOfInc", sprOtherExemptDetails_Sheet1.Cells(k, 0).Text.Trim)
                ' Amounts are rounded to whole numbers with Math.Round, which rounds halves to the
                ' even neighbour. So 1234.6 becomes 1235, while 2.5 becomes 2 and 3.5 becomes 4.
                xmlWrite.WriteElementString(str + "OthAmount", Math.Round(Val(sprOtherExemptDetails_Sheet1.Cells(k, 1).Value), 0))
                xmlWrite.WriteEndElement()
            Next
            xmlWrite.WriteEndElement()
        End If
        xmlWrite.WriteElementString(str + "Others", Val(txtOtherExemptIncome.Text))
        xmlWrite.WriteElementString(str + "TotalExemptInc", Val(txtISchEITotal.Text))

        xmlWrite.WriteEndElement()

        '------------Schedule PTI-----------------
        If sprPTI_Sheet1.NonEmptyRowCount > 0 Then
            ' Schedule PTI groups rows by the PAN in column 1. The first unprocessed row of each
            ' PAN opens a SchedulePTIDtls block, then forward scans collect that PAN's rows by
            ' category (column 2) and mark them "a" in column 6, so later rows with the same PAN
            ' are skipped by the outer loop.
            Dim flag As Int16 = 0, principalprpbusname As String = ""
            xmlWrite.WriteStartElement(str + "SchedulePTI")
            For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
                principalprpbusname = Trim(sprPTI_Sheet1.Cells(i, 1).Text)
                ' Rows already marked were consumed by an earlier group's scan and must not start
                ' a new block.
                If sprPTI_Sheet1.Cells(i, 6).Text = "" Then
                    xmlWrite.WriteStartElement(str + "SchedulePTIDtls")
                    xmlWrite.WriteElementString(str + "BusinessName", sprPTI_Sheet1.Cells(i, 0).Text.Trim)
                    xmlWrite.WriteElementString(str + "BusinessPAN", sprPTI_Sheet1.Cells(i, 1).Text)
                    flag = 0
                    ' The scans start at i because earlier rows with this PAN cannot exist
                    ' unprocessed: the first row of a PAN always opens its group.
                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If principalprpbusname = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "House Property" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            flag = 1
                            xmlWrite.WriteStartElement(str + "IncFromHP")
                            xmlWrite.WriteElementString(str + "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                            xmlWrite.WriteElementString(str + "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                            xmlWrite.WriteEndElement()
                        End If
                    Next
                    ' No house-property row for this PAN, so a zero entry keeps the element
                    ' present.
                    If flag = 0 Then
                        xmlWrite.WriteStartElement(str + "IncFromHP")
                        xmlWrite.WriteElementString(str + "AmountOfInc", 0)
                        xmlWrite.WriteElementString(str + "TDSAmount", 0)
                        xmlWrite.WriteEndElement()
                    End If
                    flag = 0
                    ' CapitalGainsPTI always holds a ShortTermCG and then a LongTermCG element,
                    ' using zero placeholders when the PAN has no such rows.
                    xmlWrite.WriteStartElement(str + "CapitalGainsPTI")
                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If principalprpbusname = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "Short Term Capital Gain" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            flag = 1
                            xmlWrite.WriteStartElement(str + "ShortTermCG")
                            xmlWrite.WriteElementString(str + "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                            xmlWrite.WriteElementString(str + "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                            xmlWrite.WriteEndElement()
                        End If
                    Next
                    If flag = 0 Then
                        xmlWrite.WriteStartElement(str + "ShortTermCG")
                        xmlWrite.WriteElementString(str + "AmountOfInc", 0)
                        xmlWrite.WriteElementString(str + "TDSAmount", 0)
                        xmlWrite.WriteEndElement()
                    End If

                    flag = 0
                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If principalprpbusname = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "Long Term Capital Gain" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            flag = 1
                            xmlWrite.WriteStartElement(str + "LongTermCG")
                            xmlWrite.WriteElementString(str + "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                            xmlWrite.WriteElementString(str + "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                            xmlWrite.WriteEndElement()
                        End If
                    Next
                    If flag = 0 Then
                        xmlWrite.WriteStartElement(str + "LongTermCG")
                        xmlWrite.WriteElementString(str + "AmountOfInc", 0)
                        xmlWrite.WriteElementString(str + "TDSAmount", 0)
                        xmlWrite.WriteEndElement()
                    End If
                    xmlWrite.WriteEndElement()

                    ' IncClmdPTI holds Sec23FBB (with a zero placeholder) followed by the optional
                    ' Section B and Section C exempt details.
                    xmlWrite.WriteStartElement(str + "IncClmdPTI")
                    flag = 0
                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If principalprpbusname = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "Sec23FBB" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            flag = 1
                            xmlWrite.WriteStartElement(str + "Sec23FBB")
                            xmlWrite.WriteElementString(str + "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                            xmlWrite.WriteElementString(str + "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                            xmlWrite.WriteEndElement()
                        End If
                    Next

                    If flag = 0 Then
                        xmlWrite.WriteStartElement(str + "Sec23FBB")
                        xmlWrite.WriteElementString(str + "AmountOfInc", 0)
                        xmlWrite.WriteElementString(str + "TDSAmount", 0)
                        xmlWrite.WriteEndElement()
                    End If

                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        ' Section B and Section C details get no placeholder. Each matching row
                        ' adds a block with its section code from column 3.
                        If principalprpbusname = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "SectionBIncomeExmptDetails" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            xmlWrite.WriteStartElement(str + "SecBIncExmptDtl")
                            xmlWrite.WriteElementString(str + "SectionCode", sprPTI_Sheet1.Cells(j, 3).Text)
                            xmlWrite.WriteStartElement(str + "SecBCIncExmptDtl")
                            xmlWrite.WriteElementString(str + "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                            xmlWrite.WriteElementString(str + "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                            xmlWrite.WriteEndElement()
                            xmlWrite.WriteEndElement()
                        End If
                    Next

                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If principalprpbusname = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "SectionCIncomeExmptDetails" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            xmlWrite.WriteStartElement(str + "SecCIncExmptDtl")
                            xmlWrite.WriteElementString(str + "SectionCode", sprPTI_Sheet1.Cells(j, 3).Text)
                            xmlWrite.WriteStartElement(str + "SecBCIncExmptDtl")
                            xmlWrite.WriteElementString(str + "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                            xmlWrite.WriteElementString(str + "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                            xmlWrite.WriteEndElement()
                            xmlWrite.WriteEndElement()
                        End If
                    Next
                    xmlWrite.WriteEndElement()

                    ' Other-sources income follows IncClmdPTI, with a zero placeholder when
                    ' absent, and then the PAN's block is closed.
                    flag = 0
                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If principalprpbusname = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "Other Sources" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            flag = 1
                            xmlWrite.WriteStartElement(str + "IncOthSrc")
                            xmlWrite.WriteElementString(str + "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                            xmlWrite.WriteElementString(str + "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                            xmlWrite.WriteEndElement()
                        End If
                    Next
                    If flag = 0 Then
                        xmlWrite.WriteStartElement(str + "IncOthSrc")
                        xmlWrite.WriteElementString(str + "AmountOfInc", 0)
                        xmlWrite.WriteElementString(str + "TDSAmount", 0)
                        xmlWrite.WriteEndElement()
                    End If
                    xmlWrite.WriteEndElement()
                End If
            Next
            xmlWrite.WriteEndElement()
        End If

        ' Clears every "a" marker so the grid is left as it was and a later run does not skip
        ' rows. This runs even when the PTI grid is empty, in which case it does nothing.
        For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            sprPTI_Sheet1.Cells(i, 6).Text = ""
        Next
        '------------Advance Tax Paid-----------------
        If sprAdvanceTax_Sheet1.NonEmptyRowCount > 0 Then
            ' ScheduleIT lists tax payment rows. PaymentType is included only in save mode, and
            ' DateDep is omitted entirely when the cell cannot be parsed as a date.
            xmlWrite.WriteStartElement(str + "ScheduleIT")
            For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                xmlWrite.WriteStartElement(str + "TaxPayment")
                If blnSaveReturn = True Then
                    xmlWrite.WriteElementString(str + "PaymentType", sprAdvanceTax_Sheet1.Cells(i, 0).Text)
                End If
                xmlWrite.WriteElementString(str + "BSRCode", sprAdvanceTax_Sheet1.Cells(i, 1).Text.Trim)
                If IsDate(sprAdvanceTax_Sheet1.Cells(i, 2).Text) Then
                    xmlWrite.WriteElementString(str + "DateDep", Format(CDate(sprAdvanceTax_Sheet1.Cells(i, 2).Text), "yyyy-MM-dd"))
                End If
                xmlWrite.WriteElementString(str + "SrlNoOfChaln", sprAdvanceTax_Sheet1.Cells(i, 3).Text.Trim)
                xmlWrite.WriteElementString(str + "Amt", Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value))
                xmlWrite.WriteEndElement()
            Next

            ' The payment total comes from txtTotalAdvanceTax rather than summing the Amt values
            ' above.
            xmlWrite.WriteElementString(str + "TotalTaxPayments", Val(txtTotalAdvanceTax.Text))
            xmlWrite.WriteEndElement()
        End If

        '------------TDS Schedule-----------------
        If sprTDS16_Sheet1.NonEmptyRowCount > 0 Then 'TDS 16-----------
            ' ScheduleTDS1 writes one TDSonSalary per row: TAN and name inside the deductor
            ' element, then income and TDS through Val.
            xmlWrite.WriteStartElement(str + "ScheduleTDS1")
            For i = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
                xmlWrite.WriteStartElement(str + "TDSonSalary")
                xmlWrite.WriteStartElement(str + "EmployerOrDeductorOrCollectDetl")
                xmlWrite.WriteElementString(str + "TAN", sprTDS16_Sheet1.Cells(i, 0).Text.Trim)
                xmlWrite.WriteElementString(str + "EmployerOrDeductorOrCollecterName", sprTDS16_Sheet1.Cells(i, 1).Text.Trim)
                xmlWrite.WriteEndElement()
                xmlWrite.WriteElementString(str + "IncChrgSal", Val(sprTDS16_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "TotalTDSSal", Val(sprTDS16_Sheet1.Cells(i, 3).Value))
                xmlWrite.WriteEndElement()
            Next
            xmlWrite.WriteElementString(str + "TotalTDSonSalaries", Val(txtTotalTDS16.Text))
            xmlWrite.WriteEndElement()
        End If

        If sprTDS16A_Sheet1.NonEmptyRowCount > 0 Then 'TDS 16A----------
            ' ScheduleTDS2 rows use columns 0–14. Most amounts are optional, while
            ' TaxClaimedOwnHands and AmtCarriedFwd are always written.
            xmlWrite.WriteStartElement(str + "ScheduleTDS2")
            For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
                xmlWrite.WriteStartElement(str + "TDSonOthThanSal")
                If sprTDS16A_Sheet1.Cells(i, 0).Text <> "" Then
                    ' Only the first character of the credit-name cell is written, so "S - Self"
                    ' gives "S".
                    xmlWrite.WriteElementString(str + "TDSCreditName", Microsoft.VisualBasic.Left(sprTDS16A_Sheet1.Cells(i, 0).Text, 1))
                Else
                    xmlWrite.WriteElementString(str + "TDSCreditName", "")
                End If
                xmlWrite.WriteStartElement(str + "EmployerOrDeductorOrCollectDetl")
                xmlWrite.WriteElementString(str + "TAN", sprTDS16A_Sheet1.Cells(i, 1).Text.Trim)
                xmlWrite.WriteElementString(str + "EmployerOrDeductorOrCollecterName", sprTDS16A_Sheet1.Cells(i, 2).Text.Trim)
                xmlWrite.WriteEndElement()

                ' In VB, comparing a string with Nothing treats Nothing as an empty string, so a
                ' blank certificate number cell omits the element.
                If sprTDS16A_Sheet1.Cells(i, 3).Text <> Nothing Then xmlWrite.WriteElementString(str + "UniqueTDSCerNo", sprTDS16A_Sheet1.Cells(i, 3).Text)


                ' The deduction year and brought-forward amount are written together, and only
                ' when the brought-forward amount in column 5 is non-zero.
                If Val(sprTDS16A_Sheet1.Cells(i, 5).Value) <> 0 Then
                    xmlWrite.WriteElementString(str + "DeductedYr", sprTDS16A_Sheet1.Cells(i, 4).Text)
                    xmlWrite.WriteElementString(str + "BroughtFwdTDSAmt", Val(sprTDS16A_Sheet1.Cells(i, 5).Value))
                End If

                xmlWrite.WriteStartElement(str + "TaxDeductCreditDtls")
                ' Deducted and claimed amounts are each omitted when zero, and spouse or
                ' other-person PANs when blank. TaxClaimedOwnHands is written even when zero.
                If Val(sprTDS16A_Sheet1.Cells(i, 6).Value) <> 0 Then xmlWrite.WriteElementString(str + "TaxDeductedOwnHands", Val(sprTDS16A_Sheet1.Cells(i, 6).Value))
                If Val(sprTDS16A_Sheet1.Cells(i, 7).Value) <> 0 Then xmlWrite.WriteElementString(str + "TaxDeductedIncome", Val(sprTDS16A_Sheet1.Cells(i, 7).Value))
                If Val(sprTDS16A_Sheet1.Cells(i, 8).Value) <> 0 Then xmlWrite.WriteElementString(str + "TaxDeductedTDS", Val(sprTDS16A_Sheet1.Cells(i, 8).Value))
                If sprTDS16A_Sheet1.Cells(i, 9).Text <> "" Then xmlWrite.WriteElementString(str + "TaxDeductedSpouseOthPrsnPAN", sprTDS16A_Sheet1.Cells(i, 9).Text)
                xmlWrite.WriteElementString(str + "TaxClaimedOwnHands", Val(sprTDS16A_Sheet1.Cells(i, 10).Value))
                If Val(sprTDS16A_Sheet1.Cells(i, 11).Value) <> 0 Then xmlWrite.WriteElementString(str + "TaxClaimedIncome", Val(sprTDS16A_Sheet1.Cells(i, 11).Value))
                If Val(sprTDS16A_Sheet1.Cells(i, 12).Value) <> 0 Then xmlWrite.WriteElementString(str + "TaxClaimedTDS", Val(sprTDS16A_Sheet1.Cells(i, 12).Value))
                If sprTDS16A_Sheet1.Cells(i, 13).Text <> "" Then xmlWrite.WriteElementString(str + "TaxClaimedSpouseOthPrsnPAN", sprTDS16A_Sheet1.Cells(i, 13).Text)
                xmlWrite.WriteEndElement()

                xmlWrite.WriteElementString(str + "AmtCarriedFwd", Val(sprTDS16A_Sheet1.Cells(i, 14).Value))
                xmlWrite.WriteEndElement()
            Next
            xmlWrite.WriteElementString(str + "TotalTDSonOthThanSals", Val(txtTDS16A.Text))
            xmlWrite.WriteEndElement()

        End If

        If sprTDS26QB_Sheet1.NonEmptyRowCount > 0 Then
            ' ScheduleTDS3 mirrors ScheduleTDS2 but identifies the deductor by PAN instead of TAN,
            ' inside a differently named element.
            xmlWrite.WriteStartElement(str + "ScheduleTDS3")
            For i = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                xmlWrite.WriteStartElement(str + "TDS3onOthThanSal")
                If sprTDS26QB_Sheet1.Cells(i, 0).Text <> "" Then
                    xmlWrite.WriteElementString(str + "TDSCreditName", Microsoft.VisualBasic.Left(sprTDS26QB_Sheet1.Cells(i, 0).Text, 1))
                Else
                    xmlWrite.WriteElementString(str + "TDSCreditName", "")
                End If
                xmlWrite.WriteStartElement(str + "EmployerOrDeductorOrCollectDetlTds3")
                xmlWrite.WriteElementString(str + "PAN", sprTDS26QB_Sheet1.Cells(i, 1).Text.Trim)
                xmlWrite.WriteElementString(str + "EmployerOrDeductorOrCollecterName", sprTDS26QB_Sheet1.Cells(i, 2).Text.Trim)
                xmlWrite.WriteEndElement()

                If sprTDS26QB_Sheet1.Cells(i, 3).Text <> Nothing Then xmlWrite.WriteElementString(str + "UniqueTDSCerNo", sprTDS26QB_Sheet1.Cells(i, 3).Text)

                If Val(sprTDS26QB_Sheet1.Cells(i, 5).Value) <> 0 Then
                    xmlWrite.WriteElementString(str + "DeductedYr", sprTDS26QB_Sheet1.Cells(i, 4).Text)
                    xmlWrite.WriteElementString(str + "BroughtFwdTDSAmt", Val(sprTDS26QB_Sheet1.Cells(i, 5).Value))
                End If

                xmlWrite.WriteStartElement(str + "TaxDeductCreditDtls")
                If Val(sprTDS26QB_Sheet1.Cells(i, 6).Value) <> 0 Then xmlWrite.WriteElementString(str + "TaxDeductedOwnHands", Val(sprTDS26QB_Sheet1.Cells(i, 6).Value))
                If Val(sprTDS26QB_Sheet1.Cells(i, 7).Value) <> 0 Then xmlWrite.WriteElementString(str + "TaxDeductedIncome", Val(sprTDS26QB_Sheet1.Cells(i, 7).Value))
                If Val(sprTDS26QB_Sheet1.Cells(i, 8).Value) <> 0 Then xmlWrite.WriteElementString(str + "TaxDeductedTDS", Val(sprTDS26QB_Sheet1.Cells(i, 8).Value))
                If sprTDS26QB_Sheet1.Cells(i, 9).Text <> "" Then xmlWrite.WriteElementString(str + "TaxDeductedSpouseOthPrsnPAN", sprTDS26QB_Sheet1.Cells(i, 9).Text)
                xmlWrite.WriteElementString(str + "TaxClaimedOwnHands", Val(sprTDS26QB_Sheet1.Cells(i, 10).Value))
                ' Here the claimed income is written only when positive, whereas the matching
                ' ScheduleTDS2 line writes any non-zero value.
                If Val(sprTDS26QB_Sheet1.Cells(i, 11).Value) > 0 Then xmlWrite.WriteElementString(str + "TaxClaimedIncome", Val(sprTDS26QB_Sheet1.Cells(i, 11).Value))
                If Val(sprTDS26QB_Sheet1.Cells(i, 12).Value) <> 0 Then xmlWrite.WriteElementString(str + "TaxClaimedTDS", Val(sprTDS26QB_Sheet1.Cells(i, 12).Value))
                If sprTDS26QB_Sheet1.Cells(i, 13).Text <> "" Then xmlWrite.WriteElementString(str + "TaxClaimedSpouseOthPrsnPAN", sprTDS26QB_Sheet1.Cells(i, 13).Text)
                xmlWrite.WriteEndElement()

                xmlWrite.WriteElementString(str + "AmtCarriedFwd", Val(sprTDS26QB_Sheet1.Cells(i, 14).Value))
                xmlWrite.WriteEndElement()
            Next
            xmlWrite.WriteElementString(str + "TotalTDS3OnOthThanSal", Val(txtSellerTDS.Text))
            xmlWrite.WriteEndElement()
        End If

        '-----------------------Schedule TCS-------------------
        If sprTCS_Sheet1.NonEmptyRowCount > 0 Then
            ' ScheduleTCS writes one TCS entry per row with collector details and three amounts,
            ' then the total from txtTotalTCS.
            xmlWrite.WriteStartElement(str + "ScheduleTCS")
            For i = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                xmlWrite.WriteStartElement(str + "TCS")
                xmlWrite.WriteStartElement(str + "EmployerOrDeductorOrCollectDetl")
                xmlWrite.WriteElementString(str + "TAN", sprTCS_Sheet1.Cells(i, 0).Text.Trim)
                xmlWrite.WriteElementString(str + "EmployerOrDeductorOrCollecterName", sprTCS_Sheet1.Cells(i, 1).Text.Trim)
                xmlWrite.WriteEndElement()
                xmlWrite.WriteElementString(str + "TotalTCS", Val(sprTCS_Sheet1.Cells(i, 2).Value))
                xmlWrite.WriteElementString(str + "AmtTCSClaimedThisYear", Val(sprTCS_Sheet1.Cells(i, 3).Value))
                xmlWrite.WriteElementString(str + "AmtClaimedBySpouse", Val(sprTCS_Sheet1.Cells(i, 4).Value))
                xmlWrite.WriteEndElement()
            Next
            xmlWrite.WriteElementString(str + "TotalSchTCS", Val(txtTotalTCS.Text))
            xmlWrite.WriteEndElement()
        End If
        ' The last helper writes its schedule while the ITR2 wrapper is still open, so it must
        ' stay before the end call that follows.
        GenerateScheduleFSITRFA5A(xmlWrite, str)
        ' Closes the ITR2 wrapper. WriteEndDocument then closes the root element that is still
        ' open.
        xmlWrite.WriteEndElement()
        xmlWrite.WriteEndDocument()
        ' Closing flushes the writer and releases the file, so the file is complete on disk before
        ' ConvertXmlToString receives its path.
        xmlWrite.Close()

        ' Outside save mode, the path stored at the start is passed with the argument 2 to
        ' ConvertXmlToString once writing has finished.
        If blnSaveReturn = False Then ConvertXmlToString(filePath, 2)
    End Sub

End Class
