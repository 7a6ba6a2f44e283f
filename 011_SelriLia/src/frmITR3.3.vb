' Builds the ITR-3 return as an indented UTF-8 XML file from the values held in this form's text
' boxes, combo boxes and spreadsheet grids. GenerateXML opens an XmlTextWriter and writes the
' root, creation info and form header. It then writes Part A, Part B totals, verification and each
' schedule in a fixed order. Part A and several schedules come from sibling methods such as
' GeneratePartA_GEN1, GenerateScheduleCGFor23 and GenerateScheduleFSITRFA5A, which receive the
' same writer and the "ITRForm:" prefix so their elements land at the right point in the stream.
' The form-level flag blnSaveReturn chooses between writing silently to a given path and asking
' through a save dialog; in the dialog case the form field filePath carries the chosen path to
' TPITRMod1.ConvertXmlToString once the writer is closed. While Schedule SI and Schedule PTI are
' built, temporary marker text is written into grid cells, and the method removes it before it
' returns.
Imports System.Xml

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form
#Region "Generate XML"

    ''' <summary>
    ''' Writes the whole return in one forward pass, so nesting depends only on matching
    ''' WriteStartElement and WriteEndElement pairs. Any element added later must go between the
    ''' correct pair, or every element after it shifts to a different parent. strFileName is read
    ''' only when blnSaveReturn is True; otherwise the path comes from the save dialog. Cancelling
    ''' that dialog returns before any file is created or any grid is touched.
    ''' </summary>
    Private Sub GenerateXML(ByVal strFileName As String)
        ' i and j are reused as loop counters by schedule after schedule. Every loop sets them
        ' again at its start, so no value carries from one schedule to the next.
        Dim i, j As Integer
        Dim strXmlCreator As String
        Dim strApplicationVer As String
        Dim exXMlWriter As XmlTextWriter
        ' Records whether the current Schedule SI section label was found in the grid. It starts
        ' False, and it is set back to False before each later section search, so one section's
        ' match cannot suppress another section's placeholder.
        Dim blnsp As Boolean
        Dim objSave As System.Windows.Forms.SaveFileDialog
        ' Every element name below is built by putting this prefix in front of the local name, so
        ' content elements all use the ITRForm prefix declared on the root. The same string is
        ' passed to the helper methods so that they build their names the same way.
        strXmlCreator = "ITRForm:"
        strApplicationVer = Application.ProductVersion.ToString
        ' blnSaveReturn is form-level state set outside this method. True writes straight to
        ' strFileName without asking the user. False shows a save dialog and later runs
        ' ConvertXmlToString on the chosen file. The flag also decides whether Schedule IT rows
        ' carry a PaymentType element.
        If blnSaveReturn = True Then
            ' UTF8Encoding(False) produces UTF-8 without a byte-order mark, so the file starts
            ' directly with the XML declaration.
            exXMlWriter = New XmlTextWriter(strFileName, New System.Text.UTF8Encoding(False))
        Else
            objSave = New System.Windows.Forms.SaveFileDialog
            objSave.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
            objSave.FilterIndex = 0
            ' The suggested file name is the PAN followed by a code and the first four characters
            ' of the assessment-year text. With ERI checked and an assessment year of 2016-17, the
            ' name becomes PAN_ITR-3_2016_N_0001. The ERI check is tested first and wins over the
            ' form type.
            If chkERI.Checked = True Then
                objSave.FileName = Me.txtPAN.Text & "_ITR-3_" & Microsoft.VisualBasic.Left(Me.txtAY.Text, 4) & "_N_0001"
            ElseIf cboFormType.SelectedIndex = 1 Then
                objSave.FileName = Me.txtPAN.Text & "3R" & Microsoft.VisualBasic.Left(Me.txtAY.Text, 4)
            ElseIf cboFormType.SelectedIndex = 2 Then
                objSave.FileName = Me.txtPAN.Text & "3I" & Microsoft.VisualBasic.Left(Me.txtAY.Text, 4)
            ElseIf cboFormType.SelectedIndex = 3 Then
                objSave.FileName = Me.txtPAN.Text & "3D" & Microsoft.VisualBasic.Left(Me.txtAY.Text, 4)
            Else
                objSave.FileName = Me.txtPAN.Text & "3" & Microsoft.VisualBasic.Left(Me.txtAY.Text, 4)
            End If
            ' Cancel leaves the method before filePath is changed or a writer is opened; any other
            ' dialog result goes on to create the file.
            If objSave.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' The path is kept in a form field rather than a local so that the same path can be
            ' passed to ConvertXmlToString after the writer is closed at the end of this method.
            filePath = objSave.FileName
            exXMlWriter = New XmlTextWriter(objSave.FileName, New System.Text.UTF8Encoding(False))
        End If
        ' Indented formatting adds line breaks and indentation between elements only; element text
        ' is written unchanged.
        exXMlWriter.Formatting = Formatting.Indented
        ' Emits the XML declaration. Every element below is written in sequence after it, so the
        ' order of calls in this method is the order of the file.
        exXMlWriter.WriteStartDocument()
        ' This is the root element. The prefixed names here and below are written as given, and
        ' the xmlns attributes that follow declare ITRETURN, ITRForm, ITR3FORM and xsi on this
        ' root, so every prefix used later resolves against the root.
        exXMlWriter.WriteStartElement("ITRETURN:ITR")
        ' Only an assessment year stored exactly as 2016-17 points to the ITRMain16 schema; every
        ' other value, including later years, falls to ITRMain15. The CreationInfo identifiers
        ' below are chosen by the same exact comparison, so the two choices must be kept in step
        ' when a year is added.
        If TPITRMod1.strAY = "2016-17" Then
            exXMlWriter.WriteAttributeString("xsi:schemaLocation", "http://incometaxindiaefiling.gov.in/main ITRMain16.xsd")
        Else
            exXMlWriter.WriteAttributeString("xsi:schemaLocation", "http://incometaxindiaefiling.gov.in/main ITRMain15.xsd")
        End If
        exXMlWriter.WriteAttributeString("xmlns:ITRETURN", "http://incometaxindiaefiling.gov.in/main")
        exXMlWriter.WriteAttributeString("xmlns:ITRForm", "http://incometaxindiaefiling.gov.in/master")
        'Changes in Version 1.1
        exXMlWriter.WriteAttributeString("xmlns:ITR3FORM", "http://incometaxindiaefiling.gov.in/ITR3")
        exXMlWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        ' ITR3FORM:ITR3 wraps all remaining content. It stays open until the WriteEndElement just
        ' before WriteEndDocument closes the document.
        exXMlWriter.WriteStartElement("ITR3FORM:ITR3")
        ' CreationInfo groups the software version, the creator identifiers, the creation date,
        ' the intermediary city and the digest, in that order.
        exXMlWriter.WriteStartElement(strXmlCreator & "CreationInfo")
        ' The version comes from the running application's product version, not from anything on
        ' the form, so it changes only when the build's version changes.
        exXMlWriter.WriteElementString(strXmlCreator & "SWVersionNo", Application.ProductVersion.ToString)
        ' The identifier pair is chosen by the same exact 2016-17 test used for the schema
        ' location. Both elements always receive the same value.
        If TPITRMod1.strAY = "2016-17" Then
            exXMlWriter.WriteElementString(strXmlCreator & "SWCreatedBy", "SW10000554")
            exXMlWriter.WriteElementString(strXmlCreator & "XMLCreatedBy", "SW10000554")
        Else
            exXMlWriter.WriteElementString(strXmlCreator & "SWCreatedBy", "SW10000155")
            exXMlWriter.WriteElementString(strXmlCreator & "XMLCreatedBy", "SW10000155")
        End If
        ' The creation date is the machine's current date. The explicit yyyy-MM-dd pattern gives,
        ' for example, 2016-07-31 whatever the regional date settings are.
        exXMlWriter.WriteElementString(strXmlCreator & "XMLCreationDate", Format(Now, "yyyy-MM-dd"))
        ' A non-empty city is trimmed before it is written. An empty box still produces an empty
        ' IntermediaryCity element, so the element is present in every file.
        If Me.txtIntermediaryCity.Text <> "" Then
            exXMlWriter.WriteElementString(strXmlCreator & "IntermediaryCity", Trim(Me.txtIntermediaryCity.Text))
        Else
            exXMlWriter.WriteElementString(strXmlCreator & "IntermediaryCity", "")
        End If
        ' Digest is written as a literal hyphen. Nothing in this method computes a value over the
        ' document content.
        exXMlWriter.WriteElementString(strXmlCreator & "Digest", "-")
        exXMlWriter.WriteEndElement()
        ' Form_ITR3 holds fixed text for the form name, description, schema version and form
        ' version. Only the assessment year comes from the form.
        exXMlWriter.WriteStartElement(strXmlCreator & "Form_ITR3")
        exXMlWriter.WriteElementString(strXmlCreator & "FormName", "ITR-3")
        exXMlWriter.WriteElementString(strXmlCreator & "Description", "For Indls and HUFs partners in firms and not having any proprietorship")
        ' Only the first four characters of the assessment-year box are kept, so 2016-17 is
        ' written as 2016.
        exXMlWriter.WriteElementString(strXmlCreator & "AssessmentYear", Microsoft.VisualBasic.Left(Me.txtAY.Text, 4))
        exXMlWriter.WriteElementString(strXmlCreator & "SchemaVer", "Ver1.0")
        'Changes in Version 1.1
        exXMlWriter.WriteElementString(strXmlCreator & "FormVer", "Ver1.1")
        'End of Changes in Version 1.1
        exXMlWriter.WriteEndElement()
        ' GeneratePartA_GEN1 writes Part A general information here, between the form header and
        ' PartB-TI, using the same open writer. Moving this call moves those elements in the
        ' output.
        GeneratePartA_GEN1(exXMlWriter, strXmlCreator)
        ' PartB-TI copies totals already shown in text boxes; nothing is recomputed here, so the
        ' file holds whatever the boxes contain at the moment of saving. Val takes the leading
        ' number of each box and gives 0 for blank text, so empty amounts are written as 0 rather
        ' than left out.
        exXMlWriter.WriteStartElement(strXmlCreator & "PartB-TI")
        exXMlWriter.WriteElementString(strXmlCreator & "Salaries", Val(Me.txtSalIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "IncomeFromHP", Val(Me.txtHPIncome.Text))
        ' ProfBusGain carries a single total from the business income box and no breakdown.
        exXMlWriter.WriteStartElement(strXmlCreator & "ProfBusGain")
        exXMlWriter.WriteElementString(strXmlCreator & "TotProfBusGain", Val(Me.txtBPIncome.Text))
        exXMlWriter.WriteEndElement()
        ' CapGain nests a ShortTerm and a LongTerm block, each ending with its own total, followed
        ' by TotalCapGains. The writer does not check that the parts add up to the totals.
        exXMlWriter.WriteStartElement(strXmlCreator & "CapGain")
        exXMlWriter.WriteStartElement(strXmlCreator & "ShortTerm")
        exXMlWriter.WriteElementString(strXmlCreator & "ShortTerm15Per", Val(Me.txtSTCG15Per.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "ShortTerm30Per", Val(Me.txtSTCG30Per.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "ShortTermAppRate", Val(Me.txtSTCGAppRate.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotalShortTerm", Val(Me.txtTotalSTCG.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteStartElement(strXmlCreator & "LongTerm")
        exXMlWriter.WriteElementString(strXmlCreator & "LongTerm10Per", Val(Me.txtLTCG10Per.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "LongTerm20Per", Val(Me.txtLTCG20Per.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotalLongTerm", Val(Me.txtLTCG.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "TotalCapGains", Val(Me.txtCGIncome.Text))
        exXMlWriter.WriteEndElement()
        ' IncFromOS holds other-source income, income charged at special rates and race-horse
        ' income, followed by their total, all taken from text boxes.
        exXMlWriter.WriteStartElement(strXmlCreator & "IncFromOS")
        exXMlWriter.WriteElementString(strXmlCreator & "OtherSrcThanOwnRaceHorse", Val(Me.txtOtherIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "IncChargblSplRate", Val(Me.txtIncSplRate.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "FromOwnRaceHorse", Val(Me.txtRaceHorseIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotIncFromOS", Val(Me.txtTotalOtherSourceIncome.Text))
        exXMlWriter.WriteEndElement()
        ' The remaining PartB-TI elements are flat siblings in schedule order: total, current-year
        ' loss, balance after set-off, brought-forward losses set off, gross total income,
        ' deductions, total income and aggregate income.
        exXMlWriter.WriteElementString(strXmlCreator & "TotalTI", Val(Me.txtTotal.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "CurrentYearLoss", Val(Me.txtLossesOfCurrentYear.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "BalanceAfterSetoffLosses", Val(Me.txtBalanceAftSetOff.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "BroughtFwdLossesSetoff", Val(Me.txtBfLossesSetOff.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "GrossTotalIncome", Val(Me.txtGrossTotalIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "IncChargeTaxSplRate111A112", Val(Me.txtSplIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "DeductionsUnderScheduleVIA", Val(Me.txtDeductionChapVIA.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotalIncome", Val(Me.txtBalanceTotalIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "IncChargeableTaxSplRates", Val(Me.txtSchSITotalIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "NetAgricultureIncomeOrOtherIncomeForRate", Val(Me.txtAgriIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "AggregateIncome", Val(Me.txtAggregateIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "LossesOfCurrentYearCarriedFwd", Val(Me.txtLossesOfCrYear.Text))
        exXMlWriter.WriteEndElement()
        ' PartB_TTI holds the tax-liability computation, taxes paid, the refund with bank details
        ' and the foreign-asset flag. It closes only after AssetOutIndiaFlag, so all four sit
        ' inside it.
        exXMlWriter.WriteStartElement(strXmlCreator & "PartB_TTI")
        ' ComputationOfTaxLiability contains TaxPayableOnTI, the rebate, surcharge, cess, reliefs
        ' and interest. It closes after AggregateTaxInterestLiability.
        exXMlWriter.WriteStartElement(strXmlCreator & "ComputationOfTaxLiability")
        exXMlWriter.WriteStartElement(strXmlCreator & "TaxPayableOnTI")
        exXMlWriter.WriteElementString(strXmlCreator & "TaxAtNormalRatesOnAggrInc", Val(Me.txtNormalRateTax.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TaxAtSpecialRates", Val(Me.txtSplRateTax.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "RebateOnAgriInc", Val(Me.txtRebate.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TaxPayableOnTotInc", Val(Me.txtTaxPayableOnTotalIncome.Text))
        exXMlWriter.WriteEndElement()
        ' Rebate, tax after rebate, surcharge, cess and gross liability are written between
        ' TaxPayableOnTI and TaxRelief, in the order the schema element names give.
        exXMlWriter.WriteElementString(strXmlCreator & "Rebate87A", Val(Me.txtRebate87A.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TaxPayableOnRebate", Val(Me.txtTaxPybleOnRebate.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "SurchargeOnAboveCrore", Val(Me.txtSurcharge.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "EducationCess", Val(Me.txtEduCess.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "GrossTaxLiability", Val(Me.txtGrossTaxLiability.Text))
        ' TaxRelief nests the three relief sections and their total. NetTaxLiability follows
        ' outside that block.
        exXMlWriter.WriteStartElement(strXmlCreator & "TaxRelief")
        exXMlWriter.WriteElementString(strXmlCreator & "Section89", Val(Me.txtRelief89.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "Section90", Val(Me.txtRelief90.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "Section91", Val(Me.txtRelief91.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotTaxRelief", Val(Me.txtTotalRelief.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "NetTaxLiability", Val(Me.txtNetTaxLiability.Text))
        ' IntrstPay nests the three interest amounts and their total, each taken from its own text
        ' box.
        exXMlWriter.WriteStartElement(strXmlCreator & "IntrstPay")
        exXMlWriter.WriteElementString(strXmlCreator & "IntrstPayUs234A", Val(Me.txtInt234A.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "IntrstPayUs234B", Val(Me.txtInt234B.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "IntrstPayUs234C", Val(Me.txtInt234C.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotalIntrstPay", Val(Me.txtTotalInterest.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "AggregateTaxInterestLiability", Val(Me.txtAggregateLiability.Text))
        exXMlWriter.WriteEndElement()
        ' TaxPaid wraps the TaxesPaid breakdown and BalTaxPayable. The balance sits outside the
        ' inner block.
        exXMlWriter.WriteStartElement(strXmlCreator & "TaxPaid")
        exXMlWriter.WriteStartElement(strXmlCreator & "TaxesPaid")
        exXMlWriter.WriteElementString(strXmlCreator & "AdvanceTax", Val(Me.txtAdvTaxPaid.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TDS", Val(Me.txtTDSPaid.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TCS", Val(Me.txtTCSPaid.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "SelfAssessmentTax", Val(Me.txtSATaxPaid.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotalTaxesPaid", Val(Me.txtTotalTaxesPaid.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "BalTaxPayable", Val(Me.txtTaxPayable.Text))
        exXMlWriter.WriteEndElement()
        ' Refund holds RefundDue and BankAccountDtls. BankAccountDtls in turn holds the primary
        ' bank, one element per additional bank row, and the account count.
        exXMlWriter.WriteStartElement(strXmlCreator & "Refund")
        exXMlWriter.WriteElementString(strXmlCreator & "RefundDue", Val(Me.txtRefund.Text))
        exXMlWriter.WriteStartElement(strXmlCreator & "BankAccountDtls")
        exXMlWriter.WriteStartElement(strXmlCreator & "PriBankDetails")
        ' The IFSC is upper-cased before writing, for example sbin0001234 becomes SBIN0001234. The
        ' bank name and account number are written as typed.
        exXMlWriter.WriteElementString(strXmlCreator & "IFSCCode", UCase(Me.txtIFSC.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "BankName", Me.txtBankName.Text)
        exXMlWriter.WriteElementString(strXmlCreator & "BankAccountNo", Me.txtBankAcNumber.Text)
        ' Only the exact text Current maps to CUR. Every other value, including a blank selection,
        ' is written as SAV.
        If Me.cboAccType.Text = "Current" Then
            exXMlWriter.WriteElementString(strXmlCreator & "BankAccountType", "CUR")
        Else
            exXMlWriter.WriteElementString(strXmlCreator & "BankAccountType", "SAV")
        End If
        exXMlWriter.WriteEndElement()
        ' Grid rows 0 to NonEmptyRowCount - 1 each become one AddtnlBankDetails element. Columns 0
        ' to 3 hold IFSC, bank name, account number and type, with the same upper-casing and
        ' CUR/SAV mapping as the primary account.
        For i = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            exXMlWriter.WriteStartElement(strXmlCreator & "AddtnlBankDetails")
            exXMlWriter.WriteElementString(strXmlCreator & "IFSCCode", UCase(sprSchBA_Sheet1.Cells(i, 0).Text))

            exXMlWriter.WriteElementString(strXmlCreator & "BankName", sprSchBA_Sheet1.Cells(i, 1).Text)
            exXMlWriter.WriteElementString(strXmlCreator & "BankAccountNo", sprSchBA_Sheet1.Cells(i, 2).Text)
            If sprSchBA_Sheet1.Cells(i, 3).Text = "Current" Then
                exXMlWriter.WriteElementString(strXmlCreator & "BankAccountType", "CUR")
            Else
                exXMlWriter.WriteElementString(strXmlCreator & "BankAccountType", "SAV")
            End If
            exXMlWriter.WriteEndElement()
        Next i
        ' The account count is read from its own text box and is not derived from the number of
        ' grid rows written above.
        exXMlWriter.WriteElementString(strXmlCreator & "BankAccounts", Val(Me.txtNoofBankAcc.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteEndElement()
        ' The flag is YES only for the exact text Yes; anything else, including a blank selection,
        ' gives NO.
        If Me.cboYNOutsideIndia.Text = "Yes" Then
            exXMlWriter.WriteElementString(strXmlCreator & "AssetOutIndiaFlag", "YES")
        Else
            exXMlWriter.WriteElementString(strXmlCreator & "AssetOutIndiaFlag", "NO")
        End If
        exXMlWriter.WriteEndElement()
        ' Verification holds the declaration with name, father's name and PAN, followed by the
        ' place and the date.
        exXMlWriter.WriteStartElement(strXmlCreator & "Verification")
        exXMlWriter.WriteStartElement(strXmlCreator & "Declaration")
        exXMlWriter.WriteElementString(strXmlCreator & "AssesseeVerName", Me.txtFullName.Text)
        exXMlWriter.WriteElementString(strXmlCreator & "FatherName", Me.txtFatherName.Text)
        exXMlWriter.WriteElementString(strXmlCreator & "AssesseeVerPAN", Me.txtVerificationPAN.Text)
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "Place", Me.txtFormPlace.Text)
        ' If the masked date box does not hold a parsable date, for example while it still shows
        ' an empty mask, the current date is written instead, so Date is never left out.
        If IsDate(Me.mskFormDate.Text) Then
            exXMlWriter.WriteElementString(strXmlCreator & "Date", Format(CDate(Me.mskFormDate.Text), "yyyy-MM-dd"))
        Else
            exXMlWriter.WriteElementString(strXmlCreator & "Date", Format(Date.Now, "yyyy-MM-dd"))
        End If
        exXMlWriter.WriteEndElement()
        ' TaxReturnPreparer is written only when an identification number is entered. The name and
        ' amount are then written even if blank, with the amount as 0.
        If Me.txtTRPIDNo.Text <> "" Then
            exXMlWriter.WriteStartElement(strXmlCreator & "TaxReturnPreparer")
            exXMlWriter.WriteElementString(strXmlCreator & "IdentificationNoOfTRP", txtTRPIDNo.Text)
            exXMlWriter.WriteElementString(strXmlCreator & "NameOfTRP", txtTRPName.Text)
            exXMlWriter.WriteElementString(strXmlCreator & "ReImbFrmGov", Val(txtTRPAmount.Text))
            exXMlWriter.WriteEndElement()
        End If

        '-------------------------------------------------------------------------------
        '                       SCHEDULES
        '-------------------------------------------------------------------------------

        If sprSalary_Sheet1.NonEmptyRowCount > 0 Then
            ' Schedule S appears only when the salary grid has data. Each row becomes one Salaries
            ' element; columns 0 to 5 give employer name, optional PAN and address, and columns 6
            ' to 15 the salary figures in schedule order.
            exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleS")
            For i = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
                exXMlWriter.WriteStartElement(strXmlCreator & "Salaries")
                exXMlWriter.WriteElementString(strXmlCreator & "NameOfEmployer", sprSalary_Sheet1.Cells(i, 0).Text)
                ' The employer PAN element is left out when the cell is blank, rather than written
                ' empty.
                If sprSalary_Sheet1.Cells(i, 1).Text <> "" Then exXMlWriter.WriteElementString(strXmlCreator & "PANofEmployer", sprSalary_Sheet1.Cells(i, 1).Text)
                exXMlWriter.WriteStartElement(strXmlCreator & "AddressDetail")
                exXMlWriter.WriteElementString(strXmlCreator & "AddrDetail", sprSalary_Sheet1.Cells(i, 2).Text)
                exXMlWriter.WriteElementString(strXmlCreator & "CityOrTownOrDistrict", sprSalary_Sheet1.Cells(i, 3).Text)
                ' EncodeState converts the state text in the cell into the value written as
                ' StateCode. House-property addresses below use it the same way.
                exXMlWriter.WriteElementString(strXmlCreator & "StateCode", EncodeState(sprSalary_Sheet1.Cells(i, 4).Text))
                exXMlWriter.WriteElementString(strXmlCreator & "PinCode", sprSalary_Sheet1.Cells(i, 5).Text)
                exXMlWriter.WriteEndElement()
                ' Columns 6 to 15 go into the Salarys block in a fixed order, from gross salary to
                ' income from salary. Each cell passes through Val, so a blank cell is written as
                ' 0.
                exXMlWriter.WriteStartElement(strXmlCreator & "Salarys")
                exXMlWriter.WriteElementString(strXmlCreator & "Salary", Val(sprSalary_Sheet1.Cells(i, 6).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "ExemptUSection10Travel", Val(sprSalary_Sheet1.Cells(i, 7).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "ExemptUSection10NonMonetary", Val(sprSalary_Sheet1.Cells(i, 8).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "ExemptUSection10HouseRent", Val(sprSalary_Sheet1.Cells(i, 9).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "ExemptUSection10Oth", Val(sprSalary_Sheet1.Cells(i, 10).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "AllowancesNotExempt", Val(sprSalary_Sheet1.Cells(i, 11).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "ValueOfPerquisites", Val(sprSalary_Sheet1.Cells(i, 12).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "ProfitsinLieuOfSalary", Val(sprSalary_Sheet1.Cells(i, 13).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "DeductionUnderSection16", Val(sprSalary_Sheet1.Cells(i, 14).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "IncomeFromSalary", Val(sprSalary_Sheet1.Cells(i, 15).Value))
                exXMlWriter.WriteEndElement()
                exXMlWriter.WriteEndElement()
            Next i
            ' The salary total is read from txtSalaryIncome, not summed from the rows written
            ' above.
            exXMlWriter.WriteElementString(strXmlCreator & "TotIncUnderHeadSalaries", Val(Me.txtSalaryIncome.Text))
            exXMlWriter.WriteEndElement()
        End If
        '---Property Details
        If Me.txtHousePropIncome.Text <> "" Then
            ' Schedule HP is written when txtHousePropIncome holds any text, even 0. In this grid
            ' each column from 1 onward is one property and each row is a field: rows 0 to 3 hold
            ' the address, row 4 the co-owned flag, row 5 the share, row 6 the occupancy, and rows
            ' 9 to 18 the rent computation.
            exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleHP")
            For i = 1 To sprHouseProperty_Sheet1.ColumnCount - 1
                ' A property column is written if its address, city or state text is present, or
                ' if its annual letable value, unrealised rent, local taxes or interest on
                ' borrowed capital is non-zero. A column with only a PIN, a share or computed rows
                ' filled is skipped.
                If sprHouseProperty_Sheet1.Cells(0, i).Text <> "" _
                Or sprHouseProperty_Sheet1.Cells(1, i).Text <> "" _
                Or sprHouseProperty_Sheet1.Cells(2, i).Text <> "" _
                Or Val(sprHouseProperty_Sheet1.Cells(9, i).Value) <> 0 _
                Or Val(sprHouseProperty_Sheet1.Cells(10, i).Value) <> 0 _
                Or Val(sprHouseProperty_Sheet1.Cells(11, i).Value) <> 0 _
                Or Val(sprHouseProperty_Sheet1.Cells(16, i).Value) <> 0 Then
                    exXMlWriter.WriteStartElement(strXmlCreator & "PropertyDetails")
                    ' HPSNo is the grid column number, not a running count. If column 1 is empty
                    ' and column 2 is filled, the first property written carries HPSNo 2. Co-owner
                    ' and tenant rows link to a property through this same number.
                    exXMlWriter.WriteElementString(strXmlCreator & "HPSNo", i.ToString)
                    exXMlWriter.WriteStartElement(strXmlCreator & "AddressDetail")
                    exXMlWriter.WriteElementString(strXmlCreator & "AddrDetail", sprHouseProperty_Sheet1.Cells(0, i).Text)
                    exXMlWriter.WriteElementString(strXmlCreator & "CityOrTownOrDistrict", sprHouseProperty_Sheet1.Cells(1, i).Text)
                    exXMlWriter.WriteElementString(strXmlCreator & "StateCode", EncodeState(sprHouseProperty_Sheet1.Cells(2, i).Text))
                    exXMlWriter.WriteElementString(strXmlCreator & "PinCode", sprHouseProperty_Sheet1.Cells(3, i).Text)
                    exXMlWriter.WriteEndElement()

                    ' The co-owned flag is YES when the cell's value compares equal to True, and
                    ' NO otherwise.
                    If sprHouseProperty_Sheet1.Cells(4, i).Value = "True" Then
                        exXMlWriter.WriteElementString(strXmlCreator & "PropCoOwnedFlg", "YES")
                    Else
                        exXMlWriter.WriteElementString(strXmlCreator & "PropCoOwnedFlg", "NO")
                    End If
                    ' Share cells hold a fraction and are written as a percentage: 0.5 becomes 50.
                    ' The same times-100 conversion is used for co-owner shares, firm profit
                    ' shares and special-rate percentages.
                    exXMlWriter.WriteElementString(strXmlCreator & "AsseseeShareProperty", Val(sprHouseProperty_Sheet1.Cells(5, i).Value) * 100)
                    ' Co-owner rows are matched to the property by their first cell. That cell
                    ' must hold a number, because CDbl raises an exception on text such as an
                    ' empty string. A row with 2 there is listed under the property in column 2.
                    If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                        For j = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            If CDbl(sprITR2CoOwnerProp_Sheet1.Cells(j, 0).Text) = i Then
                                exXMlWriter.WriteStartElement(strXmlCreator & "CoOwners")
                                ' CoOwnersSNo writes the same first cell that was used for
                                ' matching, so each co-owner of a property carries the property's
                                ' number.
                                exXMlWriter.WriteElementString(strXmlCreator & "CoOwnersSNo", sprITR2CoOwnerProp_Sheet1.Cells(j, 0).Value)
                                exXMlWriter.WriteElementString(strXmlCreator & "NameCoOwner", sprITR2CoOwnerProp_Sheet1.Cells(j, 1).Text)
                                exXMlWriter.WriteElementString(strXmlCreator & "PAN_CoOwner", sprITR2CoOwnerProp_Sheet1.Cells(j, 2).Text)
                                exXMlWriter.WriteElementString(strXmlCreator & "PercentShareProperty", Val(sprITR2CoOwnerProp_Sheet1.Cells(j, 3).Value) * 100)
                                exXMlWriter.WriteEndElement()
                            End If
                        Next j
                    End If
                    ' Self-Occupied maps to N and Deemed let out to D. Any other text, including
                    ' blank, maps to Y; both texts must match exactly.
                    If sprHouseProperty_Sheet1.Cells(6, i).Text = "Self-Occupied" Then
                        exXMlWriter.WriteElementString(strXmlCreator & "ifLetOut", "N")
                    ElseIf sprHouseProperty_Sheet1.Cells(6, i).Text = "Deemed let out" Then
                        exXMlWriter.WriteElementString(strXmlCreator & "ifLetOut", "D")
                    Else
                        exXMlWriter.WriteElementString(strXmlCreator & "ifLetOut", "Y")
                    End If
                    ' intSno numbers tenants within one property. It is reset to 0 for each
                    ' property and increased after each matching tenant, so the first tenant of
                    ' every property gets TenantSNo 1.
                    Dim intSno As Short
                    If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                        intSno = 0
                        For j = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                            ' Tenant rows are matched by their numeric first cell in the same way
                            ' as co-owners, and the same exception applies to non-numeric text.
                            If CDbl(sprTenantDetails_Sheet1.Cells(j, 0).Text) = i Then
                                exXMlWriter.WriteStartElement(strXmlCreator & "TenantDetails")
                                exXMlWriter.WriteElementString(strXmlCreator & "TenantSNo", (intSno + 1).ToString)
                                exXMlWriter.WriteElementString(strXmlCreator & "NameofTenant", sprTenantDetails_Sheet1.Cells(j, 1).Text)
                                ' The tenant PAN is written only when the cell text is exactly 10
                                ' characters long. Any other length is left out without notice.
                                If Len(sprTenantDetails_Sheet1.Cells(j, 2).Text) = 10 Then exXMlWriter.WriteElementString(strXmlCreator & "PANofTenant", sprTenantDetails_Sheet1.Cells(j, 2).Text)
                                intSno = intSno + 1
                                exXMlWriter.WriteEndElement()

                            End If
                        Next j
                    End If
                    ' Rentdetails copies rows 9 to 18 of the property column in order, from annual
                    ' letable value to income from the property. Each cell passes through Val, so
                    ' blanks are written as 0.
                    exXMlWriter.WriteStartElement(strXmlCreator & "Rentdetails")
                    exXMlWriter.WriteElementString(strXmlCreator & "AnnualLetableValue", Val(sprHouseProperty_Sheet1.Cells(9, i).Value))
                    exXMlWriter.WriteElementString(strXmlCreator & "RentNotRealized", Val(sprHouseProperty_Sheet1.Cells(10, i).Value))
                    exXMlWriter.WriteElementString(strXmlCreator & "LocalTaxes", Val(sprHouseProperty_Sheet1.Cells(11, i).Value))
                    exXMlWriter.WriteElementString(strXmlCreator & "TotalUnrealizedAndTax", Val(sprHouseProperty_Sheet1.Cells(12, i).Value))
                    exXMlWriter.WriteElementString(strXmlCreator & "BalanceALV", Val(sprHouseProperty_Sheet1.Cells(13, i).Value))
                    exXMlWriter.WriteElementString(strXmlCreator & "AnnualOfPropOwned", Val(sprHouseProperty_Sheet1.Cells(14, i).Value))
                    exXMlWriter.WriteElementString(strXmlCreator & "ThirtyPercentOfBalance", Val(sprHouseProperty_Sheet1.Cells(15, i).Value))
                    exXMlWriter.WriteElementString(strXmlCreator & "IntOnBorwCap", Val(sprHouseProperty_Sheet1.Cells(16, i).Value))
                    exXMlWriter.WriteElementString(strXmlCreator & "TotalDeduct", Val(sprHouseProperty_Sheet1.Cells(17, i).Value))
                    exXMlWriter.WriteElementString(strXmlCreator & "IncomeOfHP", Val(sprHouseProperty_Sheet1.Cells(18, i).Value))
                    exXMlWriter.WriteEndElement()
                    exXMlWriter.WriteEndElement()
                End If
            Next i
            ' Three totals follow the property list inside ScheduleHP: rent of earlier years,
            ' arrears of rent and the total chargeable income, all from text boxes.
            exXMlWriter.WriteElementString(strXmlCreator & "RentOfEarlierYrSec25AandAA", Val(Me.txtRentEarlierYear.Text))
            exXMlWriter.WriteElementString(strXmlCreator & "RentArearsSec25BAfter30pcDeduct", Val(Me.txtArrearsOfRent.Text))
            exXMlWriter.WriteElementString(strXmlCreator & "TotalIncomeChargeableUnHP", Val(Me.txtHousePropIncome.Text))
            exXMlWriter.WriteEndElement()
        End If
        '-------------------------------------------------------------------------------
        '                       SCHEDULES
        '-------------------------------------------------------------------------------
        exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleIF")
        ' Schedule IF is written on every save, with no firm elements when the grid is empty,
        ' followed by its two totals. Each row gives the trimmed firm name, the PAN, an audit flag
        ' that is Y only for exactly Y, an optional section 92E flag, the profit share percent
        ' derived from a fraction, the share amount and the capital balance.
        For i = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1
            exXMlWriter.WriteStartElement(strXmlCreator & "PartnerFirmDetails")
            exXMlWriter.WriteElementString(strXmlCreator & "FirmName", Trim(sprSchIFPartenerDetail_Sheet1.Cells(i, 0).Text))
            exXMlWriter.WriteElementString(strXmlCreator & "FirmPAN", sprSchIFPartenerDetail_Sheet1.Cells(i, 1).Text)
            If sprSchIFPartenerDetail_Sheet1.Cells(i, 2).Text = "Y" Then
                exXMlWriter.WriteElementString(strXmlCreator & "IsLiableToAudit", "Y")
            Else
                exXMlWriter.WriteElementString(strXmlCreator & "IsLiableToAudit", "N")
            End If
            ' The 92E flag is written only when strAY compares at or after 2016-17 as text. With
            ' year strings of this fixed form, 2017-18 passes and 2015-16 does not.
            If TPITRMod1.strAY >= "2016-17" Then
                If sprSchIFPartenerDetail_Sheet1.Cells(i, 3).Text = "Y" Then
                    exXMlWriter.WriteElementString(strXmlCreator & "Sec92EFirmFlag", "Y")
                Else
                    exXMlWriter.WriteElementString(strXmlCreator & "Sec92EFirmFlag", "N")
                End If
            End If
            ' A profit share entered as 0.25 is written as 25, using the same fraction-to-percent
            ' conversion as the property shares.
            exXMlWriter.WriteElementString(strXmlCreator & "ProfitSharePercent", Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 4).Value) * 100)
            exXMlWriter.WriteElementString(strXmlCreator & "ProfitShareAmt", Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 5).Value))
            exXMlWriter.WriteElementString(strXmlCreator & "FirmCapBalOn31Mar", Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 6).Value))
            exXMlWriter.WriteEndElement()
        Next i
        exXMlWriter.WriteElementString(strXmlCreator & "TotalProfitShareAmt", Val(Me.txtTotalAmtOfShare.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotalFirmCapBalOn31Mar", Val(Me.txtCapitalBalance.Text))
        exXMlWriter.WriteEndElement()  'Schedule IF
        exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleBPA")
        ' Schedule BPA is written on every save. Each partner-income row is written from columns 0
        ' to 5: PAN, remuneration, interest on capital, total, expenses and net income.
        For i = 0 To sprDetailsofInvfrmPartener_Sheet1.NonEmptyRowCount - 1
            exXMlWriter.WriteStartElement(strXmlCreator & "PartnerFirmIncomes")
            exXMlWriter.WriteElementString(strXmlCreator & "FirmPAN", sprDetailsofInvfrmPartener_Sheet1.Cells(i, 0).Text)
            exXMlWriter.WriteElementString(strXmlCreator & "FirmSalBonComRen", Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 1).Value))
            exXMlWriter.WriteElementString(strXmlCreator & "IntFirmCap", Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 2).Value))
            exXMlWriter.WriteElementString(strXmlCreator & "TotalIncome", Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 3).Value))
            exXMlWriter.WriteElementString(strXmlCreator & "Expenses", Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 4).Value))
            exXMlWriter.WriteElementString(strXmlCreator & "NetIncome", Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 5).Value))
            exXMlWriter.WriteEndElement()
        Next i
        '***TOTAL
        exXMlWriter.WriteStartElement(strXmlCreator & "Total")
        ' The Total block reads the five aggregates from text boxes rather than summing the rows
        ' above. The 35AC deduction and the net business income follow it inside ScheduleBPA.
        exXMlWriter.WriteElementString(strXmlCreator & "AggreFirmSalBonComRen", Val(Me.txtTotalRemuneration.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "AggreIntFirmCap", Val(Me.txtTotalInterestReceived.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "AggreTotalIncome", Val(Me.txtTotalFirmIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "AggreExpensesTotal", Val(Me.txtTotalExpenses.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "AggreNetIncome", Val(Me.txtNetFirmIncome.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "DeductSchemeUs35AC", Val(Me.txtDeduction35AC.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "NetIncFrmBus", Val(Me.txtNetTotalFromBP.Text))

        exXMlWriter.WriteEndElement() 'Schedule BPA
        '-------------------------------------------------------------------------------
        '                       SCHEDULES
        '-------------------------------------------------------------------------------

        Call GenerateScheduleCGFor23(exXMlWriter, strXmlCreator)
        ' Schedules CG and OS come from helper methods that write to the same writer. They must
        ' run here, after BPA and before CYLA, for their elements to appear in this order.
        Call GenerateScheduleOS(exXMlWriter, strXmlCreator)

        ' Lists the heads of income in the order of the set-off grids' rows. Each string becomes
        ' an element name, so changing a spelling changes the element written.
        Dim strCYLA() As String = {"Salary", "HP", "BusProfExclSpecProf", "STCG15Per", "STCG30Per", "STCGAppRate", "LTCG10Per", "LTCG20Per", "OthSrcExclRaceHorse", "OthSrcRaceHorse"}
        ' CYLA rows are offset by one: array entry k is read from grid row k + 1, so Salary comes
        ' from row 1 and the last head from row 10. Row 0 of the same grid supplies the
        ' current-year loss totals, row 11 the amounts set off and row 12 the losses remaining,
        ' each from columns 2 to 4.
        exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleCYLA")
        ' i runs from 1 to the array length, which is 10, and strCYLA(i - 1) picks the head. This
        ' gives the one-row offset between array and grid.
        For i = 1 To strCYLA.Length
            exXMlWriter.WriteStartElement(strXmlCreator & strCYLA(i - 1))
            exXMlWriter.WriteStartElement(strXmlCreator & "IncCYLA")
            ' Columns 1 to 5 give income under the head, the three kinds of loss set off against
            ' it, and the income left after set-off.
            exXMlWriter.WriteElementString(strXmlCreator & "IncOfCurYrUnderThatHead", Val(sprCurrYearSetoff_Sheet1.Cells(i, 1).Value))
            exXMlWriter.WriteElementString(strXmlCreator & "HPlossCurYrSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(i, 2).Value))
            exXMlWriter.WriteElementString(strXmlCreator & "BusLossSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(i, 3).Value))
            exXMlWriter.WriteElementString(strXmlCreator & "OthSrcLossNoRaceHorseSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(i, 4).Value))
            exXMlWriter.WriteElementString(strXmlCreator & "IncOfCurYrAfterSetOff", Val(sprCurrYearSetoff_Sheet1.Cells(i, 5).Value))
            exXMlWriter.WriteEndElement()
            exXMlWriter.WriteEndElement()
        Next i
        exXMlWriter.WriteStartElement(strXmlCreator & "TotalCurYr")
        exXMlWriter.WriteElementString(strXmlCreator & "TotHPlossCurYr", Val(sprCurrYearSetoff_Sheet1.Cells(0, 2).Value))
        exXMlWriter.WriteElementString(strXmlCreator & "TotBusLoss", Val(sprCurrYearSetoff_Sheet1.Cells(0, 3).Value))
        exXMlWriter.WriteElementString(strXmlCreator & "TotOthSrcLossNoRaceHorse", Val(sprCurrYearSetoff_Sheet1.Cells(0, 4).Value))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteStartElement(strXmlCreator & "TotalLossSetOff")
        exXMlWriter.WriteElementString(strXmlCreator & "TotHPlossCurYrSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value))
        exXMlWriter.WriteElementString(strXmlCreator & "TotBusLossSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value))
        exXMlWriter.WriteElementString(strXmlCreator & "TotOthSrcLossNoRaceHorseSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(11, 4).Value))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteStartElement(strXmlCreator & "LossRemAftSetOff")
        exXMlWriter.WriteElementString(strXmlCreator & "BalHPlossCurYrAftSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(12, 2).Value))
        exXMlWriter.WriteElementString(strXmlCreator & "BalBusLossAftSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(12, 3).Value))
        exXMlWriter.WriteElementString(strXmlCreator & "BalOthSrcLossNoRaceHorseAftSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(12, 4).Value))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteEndElement()  'CYLA
        ' BFLA reads another grid without an offset: entry k is row k, so the heads occupy rows 0
        ' to 9. Row 10, column 2 holds the total brought-forward loss set off, and row 11, column
        ' 3 the income left after both set-offs.
        exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleBFLA")
        For i = 0 To strCYLA.Length - 1
            exXMlWriter.WriteStartElement(strXmlCreator & strCYLA(i))
            exXMlWriter.WriteStartElement(strXmlCreator & "IncBFLA")
            ' Columns 1 to 3 give income after CYLA, brought-forward loss set off under the same
            ' head, and income after that set-off.
            exXMlWriter.WriteElementString(strXmlCreator & "IncOfCurYrUndHeadFromCYLA", Val(sprSetoffBfLosses_Sheet1.Cells(i, 1).Value))
            exXMlWriter.WriteElementString(strXmlCreator & "BFlossPrevYrUndSameHeadSetoff", Val(sprSetoffBfLosses_Sheet1.Cells(i, 2).Value))
            exXMlWriter.WriteElementString(strXmlCreator & "IncOfCurYrAfterSetOffBFLosses", Val(sprSetoffBfLosses_Sheet1.Cells(i, 3).Value))
            exXMlWriter.WriteEndElement()
            exXMlWriter.WriteEndElement()
        Next i
        exXMlWriter.WriteStartElement(strXmlCreator & "TotalBFLossSetOff")
        exXMlWriter.WriteElementString(strXmlCreator & "TotBFLossSetoff", Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "IncomeOfCurrYrAftCYLABFLA", Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value))
        exXMlWriter.WriteEndElement()  'Schedule BFLA
        '***************************************************
        'generate CFL from here 
        GenerateScheduleCFL(exXMlWriter, strXmlCreator)
        '*******************************************************
        ' Input 80C Deduction Detail
        '------------------------------------------------------------------------------

        If sprDeduction_Sheet1.NonEmptyRowCount > 0 Then GenerateScheduleVIA(exXMlWriter, strXmlCreator)
        '------------------------------------------------------------------------------
        'GENERATE SCHEDULE 80G
        '------------------------------------------------------------------------------
        If Val(Me.txtTotalDonations.Text) > 0 Or Val(Me.txtTotalElgDonation.Text) > 0 Then GenerateSchedule80G(exXMlWriter, strXmlCreator)
        '------------------------------------------------------------------------------
        ' Schedule SPI
        '------------------------------------------------------------------------------
        If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
            ' Schedule SPI appears only when the minor-income grid has rows. Each row gives the
            ' person's name, optional PAN, relationship, nature of income and amount included.
            exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleSPI")
            For i = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
                exXMlWriter.WriteStartElement(strXmlCreator & "SpecifiedPerson")
                exXMlWriter.WriteElementString(strXmlCreator & "SpecifiedPersonName", sprMinorIncome_Sheet1.Cells(i, 0).Text)
                ' The PAN element is left out for a blank cell rather than written empty.
                If sprMinorIncome_Sheet1.Cells(i, 1).Text <> "" Then exXMlWriter.WriteElementString(strXmlCreator & "PANofSpecPerson", sprMinorIncome_Sheet1.Cells(i, 1).Text)
                exXMlWriter.WriteElementString(strXmlCreator & "ReltnShip", sprMinorIncome_Sheet1.Cells(i, 2).Text)
                exXMlWriter.WriteElementString(strXmlCreator & "NatureOfInc", sprMinorIncome_Sheet1.Cells(i, 3).Text)
                exXMlWriter.WriteElementString(strXmlCreator & "AmtIncluded", Val(sprMinorIncome_Sheet1.Cells(i, 4).Value))
                exXMlWriter.WriteEndElement()
            Next i
            exXMlWriter.WriteEndElement()
        End If
        'SPECIAL RATE INCOME SCHEDULE
        sprIncChargebleIT3_Sheet1.Columns.Count = 5
        ' Schedule SI first writes seven fixed sections in a set order, each found by scanning the
        ' grid for an exact label in column 0. Only the first matching row is used; it is written
        ' and marked Y in the extra fifth column added just above. When a label is absent, a
        ' placeholder with the listed code, a fixed rate and zero income and tax is written
        ' instead, so those seven entries are present on every save.
        exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleSI")
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' The label must match character for character. Text that differs in spacing or case
            ' is not found here and falls to the final loop below.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111 - Tax on accumulated balance of recognised PF" Then
                exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
                ' GetOSSectionCode turns the row's label into the value written as SecCode. The
                ' rate cell is a fraction, so 0.3 is written as 30.
                exXMlWriter.WriteElementString(strXmlCreator & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                exXMlWriter.WriteEndElement()
                ' The Y mark in column 4 keeps this row from being written a second time by the
                ' final loop.
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = "Y"
                blnsp = True
                Exit For
            End If
        Next i
        ' No row carried this label, so a zero entry with a fixed code and rate is written in its
        ' place.
        If blnsp = False Then
            exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
            exXMlWriter.WriteElementString(strXmlCreator & "SecCode", "1")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", "1")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", 0)
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", 0)
            exXMlWriter.WriteEndElement()
        End If
        ' blnsp is cleared before each section search so that the result of one section does not
        ' affect the next.
        blnsp = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "DTAA - Double Taxation Avoidance Agreement" Then
                exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
                exXMlWriter.WriteElementString(strXmlCreator & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                exXMlWriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = "Y"
                blnsp = True
                Exit For
            End If
        Next i
        If blnsp = False Then
            exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
            exXMlWriter.WriteElementString(strXmlCreator & "SecCode", "DTAAOS")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", "1")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", 0)
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", 0)
            exXMlWriter.WriteEndElement()
        End If
        blnsp = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111A (STCG on shares where STT paid)" Then
                exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
                exXMlWriter.WriteElementString(strXmlCreator & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                exXMlWriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = "Y"
                blnsp = True
                Exit For
            End If
        Next i
        If blnsp = False Then
            exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
            exXMlWriter.WriteElementString(strXmlCreator & "SecCode", "1A")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", "15")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", 0)
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", 0)
            exXMlWriter.WriteEndElement()
        End If
        blnsp = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 (LTCG on others)" Then
                exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
                exXMlWriter.WriteElementString(strXmlCreator & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                exXMlWriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = "Y"
                blnsp = True
                Exit For
            End If
        Next i
        If blnsp = False Then
            exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
            exXMlWriter.WriteElementString(strXmlCreator & "SecCode", "21")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", "20")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", 0)
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", 0)
            exXMlWriter.WriteEndElement()
        End If
        blnsp = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)" Then
                exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
                exXMlWriter.WriteElementString(strXmlCreator & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = "Y"
                exXMlWriter.WriteEndElement()
                blnsp = True
                Exit For
            End If
        Next i
        If blnsp = False Then
            exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
            exXMlWriter.WriteElementString(strXmlCreator & "SecCode", "22")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", "10")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", 0)
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", 0)
            exXMlWriter.WriteEndElement()
        End If
        blnsp = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)" Then
                exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
                exXMlWriter.WriteElementString(strXmlCreator & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                exXMlWriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = "Y"
                blnsp = True
                Exit For
            End If
        Next i
        If blnsp = False Then
            exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
            exXMlWriter.WriteElementString(strXmlCreator & "SecCode", "21ciii")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", "10")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", 0)
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", 0)
            exXMlWriter.WriteEndElement()
        End If
        blnsp = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)" Then
                exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
                exXMlWriter.WriteElementString(strXmlCreator & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                exXMlWriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = "Y"
                blnsp = True
                Exit For
            End If
        Next i
        If blnsp = False Then
            exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
            exXMlWriter.WriteElementString(strXmlCreator & "SecCode", "5BB")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", "30")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", 0)
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", 0)
            exXMlWriter.WriteEndElement()
        End If
        blnsp = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115AD(1)(ii) -STCG (other than on equity share or equity oriented mutual fund referred to in section 111A) by an FII" Then
                exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
                exXMlWriter.WriteElementString(strXmlCreator & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                exXMlWriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = "Y"
                blnsp = True
                Exit For
            End If
        Next i
        If blnsp = False Then
            exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
            exXMlWriter.WriteElementString(strXmlCreator & "SecCode", "5ADii")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", "30")
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", 0)
            exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", 0)
            exXMlWriter.WriteEndElement()
        End If
        ' After the fixed sections, each other row with non-zero tax and no Y mark is written.
        ' Rows already written above are not repeated, and rows with zero tax are dropped; for
        ' example, another section's row with tax 500 is written here, one with tax 0 is not.
        For j = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If Val(sprIncChargebleIT3_Sheet1.Cells(j, 3).Value) <> 0 And sprIncChargebleIT3_Sheet1.Cells(j, 4).Text = "" Then
                exXMlWriter.WriteStartElement(strXmlCreator & "SplCodeRateTax")
                exXMlWriter.WriteElementString(strXmlCreator & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(j, 0).Text))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(j, 1).Value) * 100)
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(j, 2).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(j, 3).Value))
                exXMlWriter.WriteEndElement()
            End If
        Next j
        ' Returns the grid to its four columns, taking away the column that held the Y marks.
        sprIncChargebleIT3_Sheet1.Columns.Count = 4
        ' The SI tax total comes from txtSITAXTotal and is not summed from the entries written
        ' above.
        exXMlWriter.WriteElementString(strXmlCreator & "TotSplRateIncTax", Val(Me.txtSITAXTotal.Text))
        exXMlWriter.WriteEndElement()

        'Input Schedule EI

        exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleEI")
        ' Schedule EI is written on every save, with every amount passed through Val, so blank
        ' boxes give 0.
        exXMlWriter.WriteElementString(strXmlCreator & "InterestInc", Val(txtInterestExmptIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "DividendInc", Val(txtDividendExmptIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "LTCGWhereSTTPaid", Val(txtLTCGExmptIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "GrossAgriRecpt", Val(txtNetAgriIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "ExpIncAgri", Val(txtExpenditureIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "UnabAgriLossPrev8", Val(txtUnabsorbedAgriIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "NetAgriIncOrOthrIncRule7", Val(txtGrossAgri.Text))
        ' ShareOfProfitFirmAOP is written only when strAY is exactly 2015-16. For every other year
        ' the element is left out.
        If TPITRMod1.strAY = "2015-16" Then exXMlWriter.WriteElementString(strXmlCreator & "ShareOfProfitFirmAOP", Val(txtShareProfitFirm.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "Others", Val(txtOtherExemptIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotalExemptInc", Val(txtISchEITotal.Text))
        exXMlWriter.WriteEndElement()
        '--Schedule PTI
        If sprPTI_Sheet1.NonEmptyRowCount > 0 And TPITRMod1.strAY >= "2016-17" Then
            ' flag records whether the current category found at least one row for the current
            ' PAN.
            Dim flag As Short = 0
            If sprPTI_Sheet1.NonEmptyRowCount > 0 And TPITRMod1.strAY >= "2016-17" Then    'Write Partners Income
                Dim strPan As String = ""
                ' Schedule PTI groups the pass-through grid by business PAN in column 1. The outer
                ' loop starts a group at each row whose column 6 is still blank. Each inner loop
                ' scans from that row downward, writes every row that has the same PAN and the
                ' required category in column 2, and puts a in column 6, so later outer passes
                ' skip rows already written; each group therefore appears once, at its first row.
                exXMlWriter.WriteStartElement(strXmlCreator & "SchedulePTI")
                For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
                    ' strPan is the trimmed PAN of the group's first row. The inner loops compare
                    ' it with each row's column 1 text as it stands.
                    strPan = Trim(sprPTI_Sheet1.Cells(i, 1).Text)
                    If sprPTI_Sheet1.Cells(i, 6).Text = "" Then
                        exXMlWriter.WriteStartElement(strXmlCreator & "SchedulePTIDtls")
                        exXMlWriter.WriteElementString(strXmlCreator & "BusinessName", sprPTI_Sheet1.Cells(i, 0).Text)   'FIRM Name
                        exXMlWriter.WriteElementString(strXmlCreator & "BusinessPAN", sprPTI_Sheet1.Cells(i, 1).Text)
                        ' When no row for this PAN has the category, a zero entry is written
                        ' instead. House property, short-term and long-term gains, Sec23FBB and
                        ' other sources each therefore appear once per group even without data.
                        flag = 0
                        For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                            If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "House Property" Then
                                sprPTI_Sheet1.Cells(j, 6).Text = "a"
                                flag = 1
                                exXMlWriter.WriteStartElement(strXmlCreator & "IncFromHP")
                                exXMlWriter.WriteElementString(strXmlCreator & "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                                exXMlWriter.WriteElementString(strXmlCreator & "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                                exXMlWriter.WriteEndElement()
                            End If

                        Next j
                        If flag = 0 Then
                            exXMlWriter.WriteStartElement(strXmlCreator & "IncFromHP")
                            exXMlWriter.WriteElementString(strXmlCreator & "AmountOfInc", 0)
                            exXMlWriter.WriteElementString(strXmlCreator & "TDSAmount", 0)
                            exXMlWriter.WriteEndElement()
                        End If
                        flag = 0
                        ' CapitalGainsPTI wraps the ShortTermCG and LongTermCG entries and closes
                        ' after LongTermCG.
                        exXMlWriter.WriteStartElement(strXmlCreator & "CapitalGainsPTI")
                        For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                            If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "Short Term Capital Gain" Then
                                sprPTI_Sheet1.Cells(j, 6).Text = "a"
                                flag = 1
                                exXMlWriter.WriteStartElement(strXmlCreator & "ShortTermCG")
                                exXMlWriter.WriteElementString(strXmlCreator & "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                                exXMlWriter.WriteElementString(strXmlCreator & "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                                exXMlWriter.WriteEndElement()
                            End If

                        Next j
                        If flag = 0 Then
                            exXMlWriter.WriteStartElement(strXmlCreator & "ShortTermCG")
                            exXMlWriter.WriteElementString(strXmlCreator & "AmountOfInc", 0)
                            exXMlWriter.WriteElementString(strXmlCreator & "TDSAmount", 0)
                            exXMlWriter.WriteEndElement()
                        End If
                        flag = 0
                        For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                            If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "Long Term Capital Gain" Then
                                sprPTI_Sheet1.Cells(j, 6).Text = "a"
                                flag = 1
                                exXMlWriter.WriteStartElement(strXmlCreator & "LongTermCG")
                                exXMlWriter.WriteElementString(strXmlCreator & "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                                exXMlWriter.WriteElementString(strXmlCreator & "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                                exXMlWriter.WriteEndElement()
                            End If

                        Next j
                        If flag = 0 Then
                            exXMlWriter.WriteStartElement(strXmlCreator & "LongTermCG")
                            exXMlWriter.WriteElementString(strXmlCreator & "AmountOfInc", 0)
                            exXMlWriter.WriteElementString(strXmlCreator & "TDSAmount", 0)
                            exXMlWriter.WriteEndElement()
                        End If
                        exXMlWriter.WriteEndElement()
                        ' IncClmdPTI wraps Sec23FBB and the Section B and C exemption details and
                        ' closes after them. The B and C details have no zero placeholder, appear
                        ' once per matching row, and carry the section code from column 3.
                        exXMlWriter.WriteStartElement(strXmlCreator & "IncClmdPTI")

                        flag = 0
                        For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                            If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "Sec23FBB" Then
                                sprPTI_Sheet1.Cells(j, 6).Text = "a"
                                flag = 1
                                exXMlWriter.WriteStartElement(strXmlCreator & "Sec23FBB")
                                exXMlWriter.WriteElementString(strXmlCreator & "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                                exXMlWriter.WriteElementString(strXmlCreator & "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                                exXMlWriter.WriteEndElement()
                            End If

                        Next j
                        If flag = 0 Then
                            exXMlWriter.WriteStartElement(strXmlCreator & "Sec23FBB")
                            exXMlWriter.WriteElementString(strXmlCreator & "AmountOfInc", 0)
                            exXMlWriter.WriteElementString(strXmlCreator & "TDSAmount", 0)
                            exXMlWriter.WriteEndElement()
                        End If
                        For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                            If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "SectionBIncomeExmptDetails" Then
                                sprPTI_Sheet1.Cells(j, 6).Text = "a"
                                exXMlWriter.WriteStartElement(strXmlCreator & "SecBIncExmptDtl")
                                exXMlWriter.WriteElementString(strXmlCreator & "SectionCode", sprPTI_Sheet1.Cells(j, 3).Text)
                                exXMlWriter.WriteStartElement(strXmlCreator & "SecBCIncExmptDtl")
                                exXMlWriter.WriteElementString(strXmlCreator & "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                                exXMlWriter.WriteElementString(strXmlCreator & "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                                exXMlWriter.WriteEndElement()
                                exXMlWriter.WriteEndElement()
                            End If

                        Next j
                        For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                            If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "SectionCIncomeExmptDetails" Then
                                sprPTI_Sheet1.Cells(j, 6).Text = "a"
                                exXMlWriter.WriteStartElement(strXmlCreator & "SecCIncExmptDtl")
                                exXMlWriter.WriteElementString(strXmlCreator & "SectionCode", sprPTI_Sheet1.Cells(j, 3).Text)
                                exXMlWriter.WriteStartElement(strXmlCreator & "SecBCIncExmptDtl")
                                exXMlWriter.WriteElementString(strXmlCreator & "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                                exXMlWriter.WriteElementString(strXmlCreator & "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                                exXMlWriter.WriteEndElement()
                                exXMlWriter.WriteEndElement()
                            End If

                        Next j
                        exXMlWriter.WriteEndElement()


                        ' Other-source income follows IncClmdPTI inside SchedulePTIDtls and has
                        ' the same zero placeholder.
                        flag = 0
                        ' Other Sources
                        For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                            If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "Other Sources" Then
                                sprPTI_Sheet1.Cells(j, 6).Text = "a"
                                flag = 1
                                exXMlWriter.WriteStartElement(strXmlCreator & "IncOthSrc")
                                exXMlWriter.WriteElementString(strXmlCreator & "AmountOfInc", Val(sprPTI_Sheet1.Cells(j, 4).Value))
                                exXMlWriter.WriteElementString(strXmlCreator & "TDSAmount", Val(sprPTI_Sheet1.Cells(j, 5).Value))
                                exXMlWriter.WriteEndElement()
                            End If

                        Next j
                        If flag = 0 Then
                            exXMlWriter.WriteStartElement(strXmlCreator & "IncOthSrc")
                            exXMlWriter.WriteElementString(strXmlCreator & "AmountOfInc", 0)
                            exXMlWriter.WriteElementString(strXmlCreator & "TDSAmount", 0)
                            exXMlWriter.WriteEndElement()
                        End If

                        exXMlWriter.WriteEndElement()  'SchedulePTIdtls
                    End If
                Next i
                exXMlWriter.WriteEndElement()     'SchedulePTI
            End If

        End If
        ' Clears the a marks from column 6 of every row, whether or not PTI was written, so the
        ' next save starts with all rows unmarked.
        For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            sprPTI_Sheet1.Cells(i, 6).Text = ""
        Next i
        '******************
        'Write Schedule IT
        '******************
        If sprAdvanceTax_Sheet1.NonEmptyRowCount > 0 Then
            ' Schedule IT appears only when the advance-tax grid has rows. Each row gives BSR
            ' code, deposit date, challan number and amount from columns 1 to 4.
            exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleIT")
            For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                exXMlWriter.WriteStartElement(strXmlCreator & "TaxPayment")
                ' PaymentType from column 0 is written only in blnSaveReturn mode; the
                ' dialog-driven save leaves it out.
                If blnSaveReturn = True Then
                    exXMlWriter.WriteElementString(strXmlCreator & "PaymentType", sprAdvanceTax_Sheet1.Cells(i, 0).Text)
                End If
                exXMlWriter.WriteElementString(strXmlCreator & "BSRCode", sprAdvanceTax_Sheet1.Cells(i, 1).Text)
                ' DateDep is written only when the cell holds a valid date, formatted yyyy-MM-dd.
                ' Blank or unparsable dates leave the element out.
                If IsDate(sprAdvanceTax_Sheet1.Cells(i, 2).Text) Then exXMlWriter.WriteElementString(strXmlCreator & "DateDep", Format(CDate(sprAdvanceTax_Sheet1.Cells(i, 2).Text), "yyyy-MM-dd"))
                exXMlWriter.WriteElementString(strXmlCreator & "SrlNoOfChaln", sprAdvanceTax_Sheet1.Cells(i, 3).Text)
                exXMlWriter.WriteElementString(strXmlCreator & "Amt", Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value))
                exXMlWriter.WriteEndElement()
            Next i
            exXMlWriter.WriteElementString(strXmlCreator & "TotalTaxPayments", Val(Me.txtTotalAdvanceTax.Text))
            exXMlWriter.WriteEndElement() 'schedule-IT
        End If
        '*********************
        ''Start of Schedule TDS1
        '******************
        If sprTDS16_Sheet1.NonEmptyRowCount > 0 Then
            ' Schedule TDS1 writes one element per salary TDS row: TAN and employer name nested in
            ' a detail block, then income and TDS. The total comes from a text box.
            exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleTDS1")
            For i = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
                exXMlWriter.WriteStartElement(strXmlCreator & "TDSonSalary")
                exXMlWriter.WriteStartElement(strXmlCreator & "EmployerOrDeductorOrCollectDetl")
                exXMlWriter.WriteElementString(strXmlCreator & "TAN", sprTDS16_Sheet1.Cells(i, 0).Text)
                exXMlWriter.WriteElementString(strXmlCreator & "EmployerOrDeductorOrCollecterName", sprTDS16_Sheet1.Cells(i, 1).Text)
                exXMlWriter.WriteEndElement()
                exXMlWriter.WriteElementString(strXmlCreator & "IncChrgSal", Val(sprTDS16_Sheet1.Cells(i, 2).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "TotalTDSSal", Val(sprTDS16_Sheet1.Cells(i, 3).Value))
                exXMlWriter.WriteEndElement()
            Next i
            exXMlWriter.WriteElementString(strXmlCreator & "TotalTDSonSalaries", Val(Me.txtTotalTDS16.Text))
            exXMlWriter.WriteEndElement() 'TDS1
        End If
        '*********************
        ''Start of Schedule TDS2
        '******************
        If sprTDS16A_Sheet1.NonEmptyRowCount > 0 Then
            exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleTDS2")
            For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
                exXMlWriter.WriteStartElement(strXmlCreator & "TDSonOthThanSal")
                exXMlWriter.WriteStartElement(strXmlCreator & "EmployerOrDeductorOrCollectDetl")
                exXMlWriter.WriteElementString(strXmlCreator & "TAN", sprTDS16A_Sheet1.Cells(i, 0).Text)
                exXMlWriter.WriteElementString(strXmlCreator & "EmployerOrDeductorOrCollecterName", sprTDS16A_Sheet1.Cells(i, 1).Text)
                exXMlWriter.WriteEndElement()
                ' The certificate number is written only when the cell is non-empty.
                If sprTDS16A_Sheet1.Cells(i, 2).Text <> vbNullString Then
                    exXMlWriter.WriteElementString(strXmlCreator & "UniqueTDSCerNo", sprTDS16A_Sheet1.Cells(i, 2).Text)
                End If
                If sprTDS16A_Sheet1.Cells(i, 3).Text = "" Then
                    ' A blank deduction year defaults to one less than the first four digits of
                    ' the assessment year: with strAY 2016-17, Val("2016") - 1 gives 2015.
                    exXMlWriter.WriteElementString(strXmlCreator & "DeductedYr", Val(Microsoft.VisualBasic.Left(strAY, 4)) - 1)
                Else
                    exXMlWriter.WriteElementString(strXmlCreator & "DeductedYr", CStr(sprTDS16A_Sheet1.Cells(i, 3).Value))
                End If
                exXMlWriter.WriteElementString(strXmlCreator & "BroughtFwdTDSAmt", Val(sprTDS16A_Sheet1.Cells(i, 4).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "TotTDSOnAmtPaidCY", Val(sprTDS16A_Sheet1.Cells(i, 5).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "AmtClaimedOnOwnHands", Val(sprTDS16A_Sheet1.Cells(i, 6).Value))
                ' The spouse amount is written only when its cell is non-empty; the amount carried
                ' forward is always written.
                If sprTDS16A_Sheet1.Cells(i, 7).Text <> vbNullString Then exXMlWriter.WriteElementString(strXmlCreator & "AmtClaimedBySpouse", Val(sprTDS16A_Sheet1.Cells(i, 7).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "AmtCarriedFwd", Val(sprTDS16A_Sheet1.Cells(i, 8).Value))
                exXMlWriter.WriteEndElement()
            Next i
            exXMlWriter.WriteElementString(strXmlCreator & "TotalTDSonOthThanSals", Val(Me.txtTDS16A.Text))

            exXMlWriter.WriteEndElement() 'TDS2
        End If
        '****************
        'Start of Schedule TDS3
        '**********************
        If sprTDS26QB_Sheet1.NonEmptyRowCount > 0 Then
            ' Schedule TDS3 follows the same layout as TDS2 but identifies the deductor by PAN in
            ' a differently named detail block. It uses the same defaults for the deduction year
            ' and the spouse amount.
            exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleTDS3")
            For i = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                exXMlWriter.WriteStartElement(strXmlCreator & "TDS3onOthThanSal")
                exXMlWriter.WriteStartElement(strXmlCreator & "EmployerOrDeductorOrCollectDetlTds3")
                exXMlWriter.WriteElementString(strXmlCreator & "PAN", sprTDS26QB_Sheet1.Cells(i, 0).Text)
                exXMlWriter.WriteElementString(strXmlCreator & "EmployerOrDeductorOrCollecterName", sprTDS26QB_Sheet1.Cells(i, 1).Text)
                exXMlWriter.WriteEndElement()
                If sprTDS26QB_Sheet1.Cells(i, 2).Text <> vbNullString Then
                    exXMlWriter.WriteElementString(strXmlCreator & "UniqueTDSCerNo", sprTDS26QB_Sheet1.Cells(i, 2).Text)
                End If
                If sprTDS26QB_Sheet1.Cells(i, 3).Text = "" Then
                    exXMlWriter.WriteElementString(strXmlCreator & "DeductedYr", Val(Microsoft.VisualBasic.Left(strAY, 4)) - 1)
                Else
                    exXMlWriter.WriteElementString(strXmlCreator & "DeductedYr", CStr(sprTDS26QB_Sheet1.Cells(i, 3).Value))
                End If
                exXMlWriter.WriteElementString(strXmlCreator & "BroughtFwdTDSAmt", Val(sprTDS26QB_Sheet1.Cells(i, 4).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "TotTDSOnAmtPaidCY", Val(sprTDS26QB_Sheet1.Cells(i, 5).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "AmtClaimedOnOwnHands", Val(sprTDS26QB_Sheet1.Cells(i, 6).Value))
                If sprTDS26QB_Sheet1.Cells(i, 7).Text <> vbNullString Then exXMlWriter.WriteElementString(strXmlCreator & "AmtClaimedBySpouse", Val(sprTDS26QB_Sheet1.Cells(i, 7).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "AmtCarriedFwd", Val(sprTDS26QB_Sheet1.Cells(i, 8).Value))
                exXMlWriter.WriteEndElement()
            Next i
            exXMlWriter.WriteElementString(strXmlCreator & "TotalTDS3OnOthThanSal", Val(Me.txtSellerTDS.Text))
            exXMlWriter.WriteEndElement() 'TDS3
        End If
        '*********************
        ''Start of Schedule TCS
        '******************
        If sprTCS_Sheet1.NonEmptyRowCount > 0 Then
            ' Schedule TCS writes one element per collector row: TAN and name, total collected,
            ' amount claimed this year and amount claimed by spouse. The total comes from
            ' txtTotalTCS.
            exXMlWriter.WriteStartElement(strXmlCreator & "ScheduleTCS")
            For i = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                exXMlWriter.WriteStartElement(strXmlCreator & "TCS")
                exXMlWriter.WriteStartElement(strXmlCreator & "EmployerOrDeductorOrCollectDetl")
                exXMlWriter.WriteElementString(strXmlCreator & "TAN", sprTCS_Sheet1.Cells(i, 0).Text)
                exXMlWriter.WriteElementString(strXmlCreator & "EmployerOrDeductorOrCollecterName", sprTCS_Sheet1.Cells(i, 1).Text)
                exXMlWriter.WriteEndElement()
                exXMlWriter.WriteElementString(strXmlCreator & "TotalTCS", Val(sprTCS_Sheet1.Cells(i, 2).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "AmtTCSClaimedThisYear", Val(sprTCS_Sheet1.Cells(i, 3).Value))
                exXMlWriter.WriteElementString(strXmlCreator & "AmtClaimedBySpouse", Val(sprTCS_Sheet1.Cells(i, 4).Value))
                exXMlWriter.WriteEndElement()
            Next i
            exXMlWriter.WriteElementString(strXmlCreator & "TotalSchTCS", Val(Me.txtTotalTCS.Text))
            exXMlWriter.WriteEndElement() 'TCS
        End If
        ' GenerateScheduleFSITRFA5A writes the last group of schedules with the same writer. It
        ' must run before the wrapper element is closed so that its output stays inside
        ' ITR3FORM:ITR3.
        Call GenerateScheduleFSITRFA5A(exXMlWriter, strXmlCreator)

        '-------------------------------
        ' Close the XMLtextWriter stream
        '-------------------------------
        exXMlWriter.WriteEndElement()
        ' The WriteEndElement just above closes ITR3FORM:ITR3, and WriteEndDocument then closes
        ' the root element, which is still open.
        exXMlWriter.WriteEndDocument()
        ' Closing flushes the writer's buffer to the file and releases it. This must happen before
        ' ConvertXmlToString reads the same file.
        exXMlWriter.Close()
        ' Only the dialog path runs ConvertXmlToString, passing the filePath set earlier in this
        ' call. In silent mode the file at strFileName is left as written.
        If blnSaveReturn = False Then
            Call TPITRMod1.ConvertXmlToString(filePath)
        End If
    End Sub


#End Region

End Class
