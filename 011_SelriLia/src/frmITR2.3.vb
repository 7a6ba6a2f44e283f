' Builds the ITR-2 return as an indented XML file from this form's text boxes and grid sheets.
' GenerateXML either writes straight to the given path when blnSaveReturn is set, or first asks
' for a path with a save dialog. It then streams every section through one XmlTextWriter in a
' fixed order: creation info, form header, helper-written parts, verification, preparer, salary,
' house property, the set-off schedules, special-rate income, exempt income, pass-through income,
' tax payments, TDS and TCS, and a final helper. Each helper gets the same writer and "ITRForm:"
' prefix and must leave the element nesting balanced, because the two outer elements close only at
' the end. Some grids are marked while writing and cleared afterwards: a temporary sixth column on
' the special-rate sheet and column 6 of the pass-through sheet.
Option Strict Off
Option Explicit On

Imports word = Microsoft.Office.Interop.Word
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes the whole return in one pass, so sections appear in the order of the calls below.
    ''' Moving a block moves its section in the file. blnSaveReturn picks the output path: True
    ''' writes to strFileName with no dialog, and False asks the user and also records the chosen
    ''' path in the shared filePath field.
    ''' </summary>
    Private Sub GenerateXML(ByVal strFileName As String)
        ' Literal prefix put in front of almost every element name. It must stay equal to the
        ' xmlns:ITRForm declaration written on the root element below, or the names lose their
        ' namespace binding.
        Dim strPrefix As String = "ITRForm:"
        ' Despite the str prefix, this is the save dialog object. It is only shown on the
        ' interactive path.
        Dim strSaveFileName As New SaveFileDialog
        Dim strSWVersion As String
        strSWVersion = Application.ProductVersion.ToString
        Dim XMLText As System.Xml.XmlTextWriter
        ' The direct path skips the dialog and leaves filePath untouched. The dialog path at the
        ' end of the method is therefore the only one that calls ConvertXmlToString.
        ' UTF8Encoding(False) writes UTF-8 with no byte-order mark.
        If blnSaveReturn = True Then
            XMLText = New System.Xml.XmlTextWriter(strFileName, New System.Text.UTF8Encoding(False))
        Else
            strSaveFileName.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
            strSaveFileName.FilterIndex = 0
            If chkERI.Checked = True Then
                ' For the ERI option, the suggested name is the PAN text, "_ITR-2_", the first
                ' four characters of the assessment year, then "_N_0001". With txtAY "2016-17"
                ' that gives PAN & "_ITR-2_2016_N_0001".
                strSaveFileName.FileName = txtPAN.Text & "_ITR-2_" & Microsoft.VisualBasic.Left(txtAY.Text, 4) & "_N_0001"
            Else
                ' Otherwise the suggestion is the PAN followed by "2", an optional letter chosen
                ' by the form type index (1 gives R, 2 gives I, 3 gives D, any other index gives
                ' none), then the four-digit year. For example, index 2 with "2016-17" gives PAN &
                ' "2I2016".
                If cboFormType.SelectedIndex = 1 Then
                    strSaveFileName.FileName = txtPAN.Text & "2R" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
                ElseIf cboFormType.SelectedIndex = 2 Then
                    strSaveFileName.FileName = txtPAN.Text & "2I" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
                ElseIf cboFormType.SelectedIndex = 3 Then
                    strSaveFileName.FileName = txtPAN.Text & "2D" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
                Else
                    strSaveFileName.FileName = txtPAN.Text & "2" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
                End If
            End If
            ' Cancelling leaves before any writer exists, so no file is created and filePath keeps
            ' its earlier value.
            If strSaveFileName.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            ' Stored in the form-level filePath so the ConvertXmlToString call after the writer
            ' closes can reach the same file.
            filePath = strSaveFileName.FileName
            XMLText = New System.Xml.XmlTextWriter(strSaveFileName.FileName, New System.Text.UTF8Encoding(False))
        End If
        ' Indented formatting only changes whitespace. The element content is unaffected.
        XMLText.Formatting = Xml.Formatting.Indented
        XMLText.WriteStartDocument()

        ' The root element is opened here and closed only by the final WriteEndElement calls.
        ' Every section written in between, including the helpers, nests inside it.
        XMLText.WriteStartElement("ITRETURN:ITR")
        ' strAY is compared as text. For the "YYYY-YY" form this follows year order: "2015-16"
        ' sorts before "2016-17", so it takes the first branch, and "2016-17" or later takes the
        ' second. The same comparison gates the creation identifiers, SchedulePTI and ScheduleTCS.
        If strAY < "2016-17" Then
            XMLText.WriteAttributeString("xsi:schemaLocation", "http://incometaxindiaefiling.gov.in/main ITRMain15.xsd")
        Else
            XMLText.WriteAttributeString("xsi:schemaLocation", "http://incometaxindiaefiling.gov.in/main ITRMain16.xsd")
        End If
        ' The xmlns declarations are written as ordinary attributes. The prefixes used in element
        ' names ("ITRETURN:", "ITR2FORM:", "ITRForm:") are plain text in each name and only bind
        ' to a namespace because these declarations sit on the root.
        XMLText.WriteAttributeString("xmlns:ITRETURN", "http://incometaxindiaefiling.gov.in/main")
        XMLText.WriteAttributeString("xmlns:ITRForm", "http://incometaxindiaefiling.gov.in/master")
        XMLText.WriteAttributeString("xmlns:ITR2FORM", "http://incometaxindiaefiling.gov.in/ITR2")
        XMLText.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")

        ' The form element stays open until the second-to-last WriteEndElement. Everything from
        ' CreationInfo to the last schedule is its child.
        XMLText.WriteStartElement("ITR2FORM:ITR2")
        XMLText.WriteStartElement(strPrefix & "CreationInfo")
        ' The version comes from the running application's ProductVersion, read again here at
        ' write time.
        XMLText.WriteElementString(strPrefix & "SWVersionNo", Application.ProductVersion.ToString)

        If strAY < "2016-17" Then

            ' These identifier strings depend only on the assessment year test. The same value
            ' goes into both the software and XML creator elements.
            XMLText.WriteElementString(strPrefix & "SWCreatedBy", "SW10000155")
            XMLText.WriteElementString(strPrefix & "XMLCreatedBy", "SW10000155")
        Else
            XMLText.WriteElementString(strPrefix & "SWCreatedBy", "SW10000554")
            XMLText.WriteElementString(strPrefix & "XMLCreatedBy", "SW10000554")
        End If

        ' The creation date is the machine's current date in ISO "yyyy-MM-dd" form, for example
        ' 2016-07-31.
        XMLText.WriteElementString(strPrefix & "XMLCreationDate", Format(Now, "yyyy-MM-dd"))
        ' The IntermediaryCity element is always emitted. A blank box produces an empty element,
        ' while filled text is trimmed first.
        If txtIntermediaryCity.Text <> "" Then
            XMLText.WriteElementString(strPrefix & "IntermediaryCity", Trim(txtIntermediaryCity.Text))
        Else
            XMLText.WriteElementString(strPrefix & "IntermediaryCity", "")
        End If
        ' A constant "-" is written for Digest. Nothing in this method computes a value for it.
        XMLText.WriteElementString(strPrefix & "Digest", "-")
        XMLText.WriteEndElement()

        XMLText.WriteStartElement(strPrefix & "Form_ITR2")
        XMLText.WriteElementString(strPrefix & "FormName", "ITR-2")
        XMLText.WriteElementString(strPrefix & "Description", "For Indls and  HUFs not having Income from Business or Profession")
        ' Only the first four characters of the year box are used, so "2016-17" becomes "2016".
        ' The same slice is used in the suggested file name.
        XMLText.WriteElementString(strPrefix & "AssessmentYear", Microsoft.VisualBasic.Left(txtAY.Text, 4))
        XMLText.WriteElementString(strPrefix & "SchemaVer", "Ver1.0")
        XMLText.WriteElementString(strPrefix & "FormVer", "Ver1.1")
        XMLText.WriteEndElement()
        '<Filler Form>
        Call GeneratePartA_GEN1(XMLText, strPrefix)

        ' Each helper writes its section into the open form element through the same writer and
        ' prefix. Their call order decides where the section lands, so they must close every
        ' element they open.
        Call GeneratePartB_TI(XMLText, strPrefix)
        Call GeneratePartB_TTI(XMLText, strPrefix)
        '</Filler Form>
        '<Verification>
        XMLText.WriteStartElement(strPrefix & "Verification")
        ' Declaration is nested inside Verification, which opens on the line above. Place and Date
        ' are siblings of Declaration, still inside Verification.
        XMLText.WriteStartElement(strPrefix & "Declaration")
        XMLText.WriteElementString(strPrefix & "AssesseeVerName", Me.txtFullName.Text)
        XMLText.WriteElementString(strPrefix & "FatherName", Me.txtFatherName.Text)
        XMLText.WriteElementString(strPrefix & "AssesseeVerPAN", Me.txtVerificationPAN.Text)
        XMLText.WriteEndElement()
        XMLText.WriteElementString(strPrefix & "Place", Me.txtFormPlace.Text)

        ' An unparseable or blank masked date falls back to today's date, so the Date element is
        ' never empty.
        If IsDate(mskFormDate.Text) = True Then
            XMLText.WriteElementString(strPrefix & "Date", Format(CDate(mskFormDate.Text), "yyyy-MM-dd"))
        Else
            XMLText.WriteElementString(strPrefix & "Date", Format((Date.Now), "yyyy-MM-dd"))
        End If

        XMLText.WriteEndElement()
        '<Taxreturnpreparer>
        If txtTRPIDNo.Text <> "" Then
            XMLText.WriteStartElement(strPrefix & "TaxReturnPreparer")
            XMLText.WriteElementString(strPrefix & "IdentificationNoOfTRP", txtTRPIDNo.Text)
            XMLText.WriteElementString(strPrefix & "NameOfTRP", txtTRPName.Text)
            ' Val turns the text into a Double, and with Option Strict Off it is converted back to
            ' a string for WriteElementString. So "1500" is written as 1500, and blank or
            ' non-numeric text as 0.
            XMLText.WriteElementString(strPrefix & "ReImbFrmGov", Val(txtTRPAmount.Text))
            XMLText.WriteEndElement()
        End If
        '</Taxreturnpreparer>
        '<Salary>
        Dim blnEntryFound As Boolean
        Dim intCounter As Integer
        ' ScheduleS is written only when the salary grid has a non-empty row. Rows 0 to
        ' NonEmptyRowCount-1 become one Salaries element each.
        If Me.sprSalary_Sheet1.NonEmptyRowCount > 0 Then
            XMLText.WriteStartElement(strPrefix & "ScheduleS")

            For intRowNo = 0 To Me.sprSalary_Sheet1.NonEmptyRowCount - 1
                XMLText.WriteStartElement(strPrefix & "Salaries")
                ' Columns map to fields by position: 0 is the employer name, 1 the PAN, 2 to 5 the
                ' address, and 6 to 15 the amounts. Inserting or reordering grid columns shifts
                ' every field written here.
                XMLText.WriteElementString(strPrefix & "NameOfEmployer", Me.sprSalary_Sheet1.Cells(intRowNo, 0).Text)
                ' The employer PAN element is omitted, not left empty, when the cell is blank.
                If Me.sprSalary_Sheet1.Cells(intRowNo, 1).Text <> "" Then
                    XMLText.WriteElementString(strPrefix & "PANofEmployer", Me.sprSalary_Sheet1.Cells(intRowNo, 1).Text)
                End If
                XMLText.WriteStartElement(strPrefix & "AddressDetail")

                XMLText.WriteElementString(strPrefix & "AddrDetail", Me.sprSalary_Sheet1.Cells(intRowNo, 2).Text)
                XMLText.WriteElementString(strPrefix & "CityOrTownOrDistrict", Me.sprSalary_Sheet1.Cells(intRowNo, 3).Text)
                ' The state cell text is passed through EncodeState, and its result is written as
                ' StateCode.
                XMLText.WriteElementString(strPrefix & "StateCode", EncodeState(Me.sprSalary_Sheet1.Cells(intRowNo, 4).Text))
                XMLText.WriteElementString(strPrefix & "PinCode", Me.sprSalary_Sheet1.Cells(intRowNo, 5).Text)
                XMLText.WriteEndElement()
                ' Each amount is passed through Val, so an empty cell is written as 0 instead of
                ' an empty element.
                XMLText.WriteStartElement(strPrefix & "Salarys")
                XMLText.WriteElementString(strPrefix & "Salary", Val(sprSalary_Sheet1.Cells(intRowNo, 6).Value))
                XMLText.WriteElementString(strPrefix & "ExemptUSection10Travel", Val(sprSalary_Sheet1.Cells(intRowNo, 7).Value))
                XMLText.WriteElementString(strPrefix & "ExemptUSection10NonMonetary", Val(sprSalary_Sheet1.Cells(intRowNo, 8).Value))
                XMLText.WriteElementString(strPrefix & "ExemptUSection10HouseRent", Val(sprSalary_Sheet1.Cells(intRowNo, 9).Value))
                XMLText.WriteElementString(strPrefix & "ExemptUSection10Oth", Val(sprSalary_Sheet1.Cells(intRowNo, 10).Value))
                XMLText.WriteElementString(strPrefix & "AllowancesNotExempt", Val(sprSalary_Sheet1.Cells(intRowNo, 11).Value))
                XMLText.WriteElementString(strPrefix & "ValueOfPerquisites", Val(sprSalary_Sheet1.Cells(intRowNo, 12).Value))
                XMLText.WriteElementString(strPrefix & "ProfitsinLieuOfSalary", Val(sprSalary_Sheet1.Cells(intRowNo, 13).Value))
                XMLText.WriteElementString(strPrefix & "DeductionUnderSection16", Val(sprSalary_Sheet1.Cells(intRowNo, 14).Value))
                XMLText.WriteElementString(strPrefix & "IncomeFromSalary", Val(sprSalary_Sheet1.Cells(intRowNo, 15).Value))
                XMLText.WriteEndElement()
                XMLText.WriteEndElement()

            Next intRowNo
            ' The total is taken from the salary income text box. It is not summed from the rows
            ' above, so the two must already agree on the form.
            XMLText.WriteElementString(strPrefix & "TotIncUnderHeadSalaries", Val(Me.txtSalaryIncome.Text))
            XMLText.WriteEndElement()

        End If
        '</Salary>
        '<<********************House Property Income************************>>
        If Me.txtHousePropIncome.Text <> "" Then
            ' The presence of ScheduleHP depends only on the house property income box being
            ' non-blank. A value of "0" still produces the section.
            XMLText.WriteStartElement(strPrefix & "ScheduleHP")
            ' Properties are laid out as grid columns, from column 1 to the last column; column 0
            ' is never read. Rows hold the fields: 0 to 3 address, 4 the co-owned flag, 5 the
            ' share, 6 the let-out status, and 9 to 18 the rent figures.
            For intCounter = 1 To Me.sprHouseProperty_Sheet1.ColumnCount - 1
                ' A property column is written if it has any address, city or state text, or a
                ' non-zero annual value, unrealised rent, local tax or interest figure. Fully
                ' empty columns are skipped.
                If Me.sprHouseProperty_Sheet1.Cells(0, intCounter).Text <> "" Or Me.sprHouseProperty_Sheet1.Cells(1, intCounter).Text <> "" Or Me.sprHouseProperty_Sheet1.Cells(2, intCounter).Text <> "" Or Val(Me.sprHouseProperty_Sheet1.Cells(9, intCounter).Value) <> 0 Or Val(Me.sprHouseProperty_Sheet1.Cells(10, intCounter).Value) <> 0 Or Val(Me.sprHouseProperty_Sheet1.Cells(11, intCounter).Value) <> 0 Or Val(Me.sprHouseProperty_Sheet1.Cells(16, intCounter).Value) <> 0 Then
                    XMLText.WriteStartElement(strPrefix & "PropertyDetails")
                    ' HPSNo is the column index, not a running count. If only columns 1 and 3
                    ' qualify, the output has HPSNo 1 and 3 with no 2.
                    XMLText.WriteElementString(strPrefix & "HPSNo", intCounter.ToString)
                    XMLText.WriteStartElement(strPrefix & "AddressDetail")
                    XMLText.WriteElementString(strPrefix & "AddrDetail", Me.sprHouseProperty_Sheet1.Cells(0, intCounter).Text)
                    XMLText.WriteElementString(strPrefix & "CityOrTownOrDistrict", Me.sprHouseProperty_Sheet1.Cells(1, intCounter).Text)
                    XMLText.WriteElementString(strPrefix & "StateCode", EncodeState(Me.sprHouseProperty_Sheet1.Cells(2, intCounter).Text))
                    XMLText.WriteElementString(strPrefix & "PinCode", Me.sprHouseProperty_Sheet1.Cells(3, intCounter).Text)
                    XMLText.WriteEndElement()
                    ' The flag is YES only when the cell value compares equal to "True". An empty
                    ' or any other value writes NO.
                    If sprHouseProperty_Sheet1.Cells(4, intCounter).Value = "True" Then
                        XMLText.WriteElementString(strPrefix & "PropCoOwnedFlg", "YES")
                    Else
                        XMLText.WriteElementString(strPrefix & "PropCoOwnedFlg", "NO")
                    End If
                    ' The share is held as a fraction and scaled to a percentage, so 0.5 is
                    ' written as 50.
                    XMLText.WriteElementString(strPrefix & "AsseseeShareProperty", Val(Me.sprHouseProperty_Sheet1.Cells(5, intCounter).Value) * 100)
                    ' Co-owners are matched to a property by the number in column 0 of the
                    ' co-owner grid, compared with the property's column index. Every row in the
                    ' non-empty range must therefore hold a number there for CDbl to succeed.
                    If Me.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                        For intRow = 0 To Me.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            If CDbl(Me.sprITR2CoOwnerProp_Sheet1.Cells(intRow, 0).Text) = intCounter Then
                                XMLText.WriteStartElement(strPrefix & "CoOwners")
                                ' CoOwnersSNo is filled from that property number, so every
                                ' co-owner of property 2 is written with 2.
                                XMLText.WriteElementString(strPrefix & "CoOwnersSNo", Me.sprITR2CoOwnerProp_Sheet1.Cells(intRow, 0).Value)
                                XMLText.WriteElementString(strPrefix & "NameCoOwner", Me.sprITR2CoOwnerProp_Sheet1.Cells(intRow, 1).Text)
                                XMLText.WriteElementString(strPrefix & "PAN_CoOwner", Me.sprITR2CoOwnerProp_Sheet1.Cells(intRow, 2).Text)
                                If Me.sprITR2CoOwnerProp_Sheet1.Cells(intRow, 3).Text <> "" Then
                                    ' The co-owner's percentage is scaled the same way as the
                                    ' assessee share: 0.25 becomes 25. It is omitted when the cell
                                    ' is blank.
                                    XMLText.WriteElementString(strPrefix & "PercentShareProperty", Val(Me.sprITR2CoOwnerProp_Sheet1.Cells(intRow, 3).Value) * 100)
                                End If
                                XMLText.WriteEndElement()
                            End If
                        Next
                    End If

                    ' The status text must match exactly: "Self-Occupied" gives N and "Deemed let
                    ' out" gives D. Any other text, including blank, gives Y.
                    If Me.sprHouseProperty_Sheet1.Cells(6, intCounter).Text = "Self-Occupied" Then
                        XMLText.WriteElementString(strPrefix & "ifLetOut", "N")
                    ElseIf Me.sprHouseProperty_Sheet1.Cells(6, intCounter).Text = "Deemed let out" Then
                        XMLText.WriteElementString(strPrefix & "ifLetOut", "D")
                    Else
                        XMLText.WriteElementString(strPrefix & "ifLetOut", "Y")
                    End If
                    If Me.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                        ' The tenant number restarts at 1 for each property and counts only the
                        ' tenants matched to it. The first two matching rows become TenantSNo 1
                        ' and 2 wherever they sit in the grid.
                        Dim shtTenantSr As Short = 0
                        For intRow = 0 To Me.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                            ' Tenants are linked to the property by the number in column 0, just
                            ' like co-owners, so that column must be numeric for each used row.
                            If CDbl(sprTenantDetails_Sheet1.Cells(intRow, 0).Text) = intCounter Then
                                XMLText.WriteStartElement(strPrefix & "TenantDetails")
                                XMLText.WriteElementString(strPrefix & "TenantSNo", (shtTenantSr + 1).ToString)
                                XMLText.WriteElementString(strPrefix & "NameofTenant", Me.sprTenantDetails_Sheet1.Cells(intRow, 1).Text)
                                ' The tenant PAN is written only when it is exactly ten characters
                                ' long. Any other length leaves the element out.
                                If Len(Me.sprTenantDetails_Sheet1.Cells(intRow, 2).Text) = 10 Then
                                    XMLText.WriteElementString(strPrefix & "PANofTenant", Me.sprTenantDetails_Sheet1.Cells(intRow, 2).Text)
                                End If
                                shtTenantSr += 1
                                XMLText.WriteEndElement()
                            End If
                        Next
                    End If
                    ' Rows 9 to 18 of the property column map one to one onto these rent elements,
                    ' in grid row order.
                    XMLText.WriteStartElement(strPrefix & "Rentdetails")
                    XMLText.WriteElementString(strPrefix & "AnnualLetableValue", Val(sprHouseProperty_Sheet1.Cells(9, intCounter).Value))
                    XMLText.WriteElementString(strPrefix & "RentNotRealized", Val(sprHouseProperty_Sheet1.Cells(10, intCounter).Value))
                    XMLText.WriteElementString(strPrefix & "LocalTaxes", Val(sprHouseProperty_Sheet1.Cells(11, intCounter).Value))
                    XMLText.WriteElementString(strPrefix & "TotalUnrealizedAndTax", Val(sprHouseProperty_Sheet1.Cells(12, intCounter).Value))
                    XMLText.WriteElementString(strPrefix & "BalanceALV", Val(sprHouseProperty_Sheet1.Cells(13, intCounter).Value))
                    XMLText.WriteElementString(strPrefix & "AnnualOfPropOwned", Val(sprHouseProperty_Sheet1.Cells(14, intCounter).Value))
                    ' These two read the cell's displayed Text rather than its Value, so the
                    ' number written is whatever Val parses from the shown text.
                    XMLText.WriteElementString(strPrefix & "ThirtyPercentOfBalance", Val(sprHouseProperty_Sheet1.Cells(15, intCounter).Text))
                    XMLText.WriteElementString(strPrefix & "IntOnBorwCap", Val(sprHouseProperty_Sheet1.Cells(16, intCounter).Value))
                    XMLText.WriteElementString(strPrefix & "TotalDeduct", Val(sprHouseProperty_Sheet1.Cells(17, intCounter).Text))
                    ' Only income from house property is rounded. Math.Round rounds halves to
                    ' even, so 2.5 becomes 2 and 3.5 becomes 4.
                    XMLText.WriteElementString(strPrefix & "IncomeOfHP", System.Math.Round(Val(sprHouseProperty_Sheet1.Cells(18, intCounter).Value)))
                    XMLText.WriteEndElement()
                    XMLText.WriteEndElement()
                End If

            Next
            ' The arrears and total figures come from text boxes, not from the grid columns above.
            XMLText.WriteElementString(strPrefix & "RentOfEarlierYrSec25AandAA", Val(Me.txtRentEarlierYear.Text))
            XMLText.WriteElementString(strPrefix & "RentArearsSec25BAfter30pcDeduct", Val(Me.txtArrearsOfRent.Text))
            XMLText.WriteElementString(strPrefix & "TotalIncomeChargeableUnHP", Val(Me.txtHousePropIncome.Text))
            XMLText.WriteEndElement()

        End If
        ' The capital gains and other sources sections come from helpers and sit between
        ' ScheduleHP and the set-off schedules.
        Call GenerateScheduleCGFor23(XMLText, strPrefix)
        Call GenerateScheduleOS(XMLText, strPrefix)

        ' These are the nine income heads, in the order their rows appear in the two set-off
        ' grids. Each entry also becomes the element name for that head.
        Dim strIncome() As String = New String(8) {"Salary", "HP", "STCG15Per", "STCG30Per", "STCGAppRate", "LTCG10Per", "LTCG20Per", "OthSrcExclRaceHorse", "OthSrcRaceHorse"}
        Dim inc As Integer
        XMLText.WriteStartElement(strPrefix & "ScheduleCYLA")
        ' CYLA reads grid rows 1 to 9, with the head name at index inc-1, so row 1 is Salary and
        ' row 9 is OthSrcRaceHorse. Row 0 is read separately for the TotalCurYr figures.
        For inc = 1 To strIncome.Length
            XMLText.WriteStartElement(strPrefix & strIncome(inc - 1))
            XMLText.WriteStartElement(strPrefix & "IncCYLA")
            ' Columns 1 to 4 of each head row give income before set-off, house property loss set
            ' off, other-source loss set off, and income after set-off.
            XMLText.WriteElementString(strPrefix & "IncOfCurYrUnderThatHead", Val(sprCurrYearSetoff_Sheet1.Cells(inc, 1).Value))
            XMLText.WriteElementString(strPrefix & "HPlossCurYrSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(inc, 2).Value))
            XMLText.WriteElementString(strPrefix & "OthSrcLossNoRaceHorseSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(inc, 3).Value))
            XMLText.WriteElementString(strPrefix & "IncOfCurYrAfterSetOff", Val(sprCurrYearSetoff_Sheet1.Cells(inc, 4).Value))
            XMLText.WriteEndElement()
            XMLText.WriteEndElement()
        Next
        XMLText.WriteStartElement(strPrefix & "TotalCurYr")
        ' Row 0 holds the current-year loss totals, row 10 the amounts set off, and row 11 the
        ' balances. Only columns 2 and 3, the two loss types, are read from them.
        XMLText.WriteElementString(strPrefix & "TotHPlossCurYr", Val(sprCurrYearSetoff_Sheet1.Cells(0, 2).Value))
        XMLText.WriteElementString(strPrefix & "TotOthSrcLossNoRaceHorse", Val(sprCurrYearSetoff_Sheet1.Cells(0, 3).Value))
        XMLText.WriteEndElement()
        XMLText.WriteStartElement(strPrefix & "TotalLossSetOff")
        XMLText.WriteElementString(strPrefix & "TotHPlossCurYrSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(10, 2).Value))
        XMLText.WriteElementString(strPrefix & "TotOthSrcLossNoRaceHorseSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(10, 3).Value))
        XMLText.WriteEndElement()
        XMLText.WriteStartElement(strPrefix & "LossRemAftSetOff")
        XMLText.WriteElementString(strPrefix & "BalHPlossCurYrAftSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value))
        XMLText.WriteElementString(strPrefix & "BalOthSrcLossNoRaceHorseAftSetoff", Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value))
        XMLText.WriteEndElement()

        ' This closes ScheduleCYLA. It must come before ScheduleBFLA opens, since the two are
        ' siblings.
        XMLText.WriteEndElement()

        XMLText.WriteStartElement(strPrefix & "ScheduleBFLA")
        ' Unlike CYLA, BFLA reads rows 0 to 8, so row 0 is Salary. The same strIncome array
        ' supplies the element names.
        For inc = 0 To strIncome.Length - 1
            XMLText.WriteStartElement(strPrefix & strIncome(inc))
            XMLText.WriteStartElement(strPrefix & "IncBFLA")
            XMLText.WriteElementString(strPrefix & "IncOfCurYrUndHeadFromCYLA", Val(sprSetoffBfLosses_Sheet1.Cells(inc, 1).Value))
            XMLText.WriteElementString(strPrefix & "BFlossPrevYrUndSameHeadSetoff", Val(sprSetoffBfLosses_Sheet1.Cells(inc, 2).Value))
            XMLText.WriteElementString(strPrefix & "IncOfCurYrAfterSetOffBFLosses", Val(sprSetoffBfLosses_Sheet1.Cells(inc, 3).Value))
            XMLText.WriteEndElement()
            XMLText.WriteEndElement()
        Next


        XMLText.WriteStartElement(strPrefix & "TotalBFLossSetOff")
        ' Row 9 column 2 gives the total brought-forward loss set off. Row 10 column 3 gives the
        ' income remaining after both set-off schedules.
        XMLText.WriteElementString(strPrefix & "TotBFLossSetoff", Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value))
        XMLText.WriteEndElement()
        XMLText.WriteElementString(strPrefix & "IncomeOfCurrYrAftCYLABFLA", Val(sprSetoffBfLosses_Sheet1.Cells(10, 3).Value))
        XMLText.WriteEndElement()

        ' ScheduleCFL is always written. Chapter VIA deductions are written only when the
        ' deduction grid has rows, and the 80G schedule only when either donation total is
        ' positive.
        Call GenerateScheduleCFL(XMLText, strPrefix)
        If Me.sprDeduction_Sheet1.NonEmptyRowCount > 0 Then
            Call GenerateScheduleVIA(XMLText, strPrefix)
        End If

        If Val(txtTotalDonations.Text) > 0 Or Val(txtTotalElgDonation.Text) > 0 Then
            Call GenerateSchedule80G(XMLText, strPrefix)
        End If

        ' ScheduleSPI lists one SpecifiedPerson per non-empty row of the minor income grid. The
        ' PAN is omitted when blank, and the amount is passed through Val.
        If Me.sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
            XMLText.WriteStartElement(strPrefix & "ScheduleSPI")
            For intRowNo = 0 To Me.sprMinorIncome_Sheet1.NonEmptyRowCount - 1
                XMLText.WriteStartElement(strPrefix & "SpecifiedPerson")
                XMLText.WriteElementString(strPrefix & "SpecifiedPersonName", Me.sprMinorIncome_Sheet1.Cells(intRowNo, 0).Text)
                If Me.sprMinorIncome_Sheet1.Cells(intRowNo, 1).Text <> "" Then
                    XMLText.WriteElementString(strPrefix & "PANofSpecPerson", Me.sprMinorIncome_Sheet1.Cells(intRowNo, 1).Text)
                End If
                XMLText.WriteElementString(strPrefix & "ReltnShip", Me.sprMinorIncome_Sheet1.Cells(intRowNo, 2).Text)
                XMLText.WriteElementString(strPrefix & "NatureOfInc", Me.sprMinorIncome_Sheet1.Cells(intRowNo, 3).Text)
                XMLText.WriteElementString(strPrefix & "AmtIncluded", Val(Me.sprMinorIncome_Sheet1.Cells(intRowNo, 4).Value))
                XMLText.WriteEndElement()
            Next intRowNo
            XMLText.WriteEndElement()
        End If

        ' A sixth column is added for the duration of ScheduleSI. Its cells (index 5) are set to
        ' "Y" when a row has been written by one of the fixed-label searches, so the catch-all
        ' loop further down skips it. The sheet goes back to five columns afterwards.
        sprIncChargebleIT3_Sheet1.Columns.Count = 6
        XMLText.WriteStartElement(strPrefix & "ScheduleSI")
        ' Each search walks the rows using the form-level field i. It writes only the first row
        ' whose column 0 text equals the label exactly, marks that row, and stops.
        For Me.i = 0 To Me.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If Me.sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111 - Tax on accumulated balance of recognised PF" Then
                XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
                ' The section code comes from GetOSSectionCode applied to the row label. The rate
                ' in column 1 is a fraction scaled by 100, so 0.3 is written as 30.
                XMLText.WriteElementString(strPrefix & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                XMLText.WriteElementString(strPrefix & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                XMLText.WriteElementString(strPrefix & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                XMLText.WriteElementString(strPrefix & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                XMLText.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnEntryFound = True
                Exit For
            End If
        Next
        ' If no row carries this label, a fixed placeholder entry with zero income and zero tax is
        ' written. Each of the labelled searches below has its own placeholder, so all seven fixed
        ' entries are always present.
        If blnEntryFound = False Then
            XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
            XMLText.WriteElementString(strPrefix & "SecCode", "1")
            XMLText.WriteElementString(strPrefix & "SplRatePercent", "1")
            XMLText.WriteElementString(strPrefix & "SplRateInc", 0)
            XMLText.WriteElementString(strPrefix & "SplRateIncTax", 0)
            XMLText.WriteEndElement()
        End If
        ' The flag is reset before each search. Otherwise one match would suppress the
        ' placeholders of every later search.
        blnEntryFound = False
        For Me.i = 0 To Me.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If Me.sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "DTAA - Double Taxation Avoidance Agreement" Then
                XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
                XMLText.WriteElementString(strPrefix & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                XMLText.WriteElementString(strPrefix & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                XMLText.WriteElementString(strPrefix & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                XMLText.WriteElementString(strPrefix & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                XMLText.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnEntryFound = True
                Exit For
            End If
        Next
        If blnEntryFound = False Then
            XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
            XMLText.WriteElementString(strPrefix & "SecCode", "DTAAOS")
            XMLText.WriteElementString(strPrefix & "SplRatePercent", "1")
            XMLText.WriteElementString(strPrefix & "SplRateInc", 0)
            XMLText.WriteElementString(strPrefix & "SplRateIncTax", 0)
            XMLText.WriteEndElement()
        End If
        blnEntryFound = False

        For Me.i = 0 To Me.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If Me.sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111A (STCG on shares where STT paid)" Then
                XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
                XMLText.WriteElementString(strPrefix & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                XMLText.WriteElementString(strPrefix & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                ' For this label only, a zero income in column 2 falls back to column 4. For
                ' example, column 2 = 0 and column 4 = 80000 writes SplRateInc 80000.
                If Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value) = 0 Then
                    XMLText.WriteElementString(strPrefix & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value))
                Else
                    XMLText.WriteElementString(strPrefix & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                End If

                XMLText.WriteElementString(strPrefix & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                XMLText.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnEntryFound = True
                Exit For
            End If
        Next
        If blnEntryFound = False Then
            XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
            XMLText.WriteElementString(strPrefix & "SecCode", "1A")
            XMLText.WriteElementString(strPrefix & "SplRatePercent", "15")
            XMLText.WriteElementString(strPrefix & "SplRateInc", 0)
            XMLText.WriteElementString(strPrefix & "SplRateIncTax", 0)
            XMLText.WriteEndElement()
        End If

        blnEntryFound = False
        For Me.i = 0 To Me.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If Me.sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 (LTCG on others)" Then
                XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
                XMLText.WriteElementString(strPrefix & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                XMLText.WriteElementString(strPrefix & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                XMLText.WriteElementString(strPrefix & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                XMLText.WriteElementString(strPrefix & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                XMLText.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnEntryFound = True
                Exit For
            End If
        Next
        If blnEntryFound = False Then
            XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
            XMLText.WriteElementString(strPrefix & "SecCode", "21")
            XMLText.WriteElementString(strPrefix & "SplRatePercent", "20")
            XMLText.WriteElementString(strPrefix & "SplRateInc", 0)
            XMLText.WriteElementString(strPrefix & "SplRateIncTax", 0)
            XMLText.WriteEndElement()
        End If

        blnEntryFound = False
        For Me.i = 0 To Me.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If Me.sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)" Then
                XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
                XMLText.WriteElementString(strPrefix & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                XMLText.WriteElementString(strPrefix & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                XMLText.WriteElementString(strPrefix & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                XMLText.WriteElementString(strPrefix & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                XMLText.WriteEndElement()
                blnEntryFound = True
                Exit For
            End If
        Next
        If blnEntryFound = False Then
            XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
            XMLText.WriteElementString(strPrefix & "SecCode", "22")
            XMLText.WriteElementString(strPrefix & "SplRatePercent", "10")
            XMLText.WriteElementString(strPrefix & "SplRateInc", 0)
            XMLText.WriteElementString(strPrefix & "SplRateIncTax", 0)
            XMLText.WriteEndElement()
        End If

        blnEntryFound = False
        For Me.i = 0 To Me.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If Me.sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)" Then
                XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
                XMLText.WriteElementString(strPrefix & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                XMLText.WriteElementString(strPrefix & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                XMLText.WriteElementString(strPrefix & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                XMLText.WriteElementString(strPrefix & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                XMLText.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnEntryFound = True
                Exit For
            End If
        Next
        If blnEntryFound = False Then
            XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
            XMLText.WriteElementString(strPrefix & "SecCode", "21ciii")
            XMLText.WriteElementString(strPrefix & "SplRatePercent", "10")
            XMLText.WriteElementString(strPrefix & "SplRateInc", 0)
            XMLText.WriteElementString(strPrefix & "SplRateIncTax", 0)
            XMLText.WriteEndElement()
        End If

        blnEntryFound = False
        For Me.i = 0 To Me.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If Me.sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)" Then
                XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
                XMLText.WriteElementString(strPrefix & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                XMLText.WriteElementString(strPrefix & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                XMLText.WriteElementString(strPrefix & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                XMLText.WriteElementString(strPrefix & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                XMLText.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnEntryFound = True
                Exit For
            End If
        Next
        If blnEntryFound = False Then
            XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
            XMLText.WriteElementString(strPrefix & "SecCode", "5BB")
            XMLText.WriteElementString(strPrefix & "SplRatePercent", "30")
            XMLText.WriteElementString(strPrefix & "SplRateInc", 0)
            XMLText.WriteElementString(strPrefix & "SplRateIncTax", 0)
            XMLText.WriteEndElement()
        End If

        blnEntryFound = False
        For Me.i = 0 To Me.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If Me.sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115AD(1)(ii) -STCG (other than on equity share or equity oriented mutual fund referred to in section 111A) by an FII" Then
                XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
                XMLText.WriteElementString(strPrefix & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                XMLText.WriteElementString(strPrefix & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                XMLText.WriteElementString(strPrefix & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                XMLText.WriteElementString(strPrefix & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                XMLText.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnEntryFound = True
                Exit For
            End If
        Next
        If blnEntryFound = False Then
            XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
            XMLText.WriteElementString(strPrefix & "SecCode", "5ADii")
            XMLText.WriteElementString(strPrefix & "SplRatePercent", "30")
            XMLText.WriteElementString(strPrefix & "SplRateInc", 0)
            XMLText.WriteElementString(strPrefix & "SplRateIncTax", 0)
            XMLText.WriteEndElement()
        End If


        ' The catch-all writes every other row whose tax in column 3 is non-zero and that has no
        ' "Y" mark. Rows with zero tax outside the fixed labels are omitted entirely.
        For Me.i = 0 To Me.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If Val(Me.sprIncChargebleIT3_Sheet1.Cells(i, 3).Value) <> 0 And Me.sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "" Then
                XMLText.WriteStartElement(strPrefix & "SplCodeRateTax")
                XMLText.WriteElementString(strPrefix & "SecCode", GetOSSectionCode(sprIncChargebleIT3_Sheet1.Cells(i, 0).Text))
                XMLText.WriteElementString(strPrefix & "SplRatePercent", Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100)
                XMLText.WriteElementString(strPrefix & "SplRateInc", Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value))
                XMLText.WriteElementString(strPrefix & "SplRateIncTax", Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value))
                XMLText.WriteEndElement()
            End If
        Next
        ' Returning to five columns removes the marker column and its "Y" values, so the next
        ' generation starts with no rows marked.
        sprIncChargebleIT3_Sheet1.Columns.Count = 5


        ' The total special-rate tax is taken from the text box, not summed from the entries
        ' written above.
        XMLText.WriteElementString(strPrefix & "TotSplRateIncTax", Val(txtSITAXTotal.Text))
        XMLText.WriteEndElement()

        ' ScheduleEI is always written. Each blank box becomes 0 through Val.
        XMLText.WriteStartElement(strPrefix & "ScheduleEI")
        XMLText.WriteElementString(strPrefix & "InterestInc", Val(txtInterestExmptIncome.Text))
        XMLText.WriteElementString(strPrefix & "DividendInc", Val(Me.txtDividendExmptIncome.Text))
        XMLText.WriteElementString(strPrefix & "LTCGWhereSTTPaid", Val(txtLTCGExmptIncome.Text))
        XMLText.WriteElementString(strPrefix & "GrossAgriRecpt", Val(txtNetAgriIncome.Text))
        XMLText.WriteElementString(strPrefix & "ExpIncAgri", Val(txtExpenditureIncome.Text))
        XMLText.WriteElementString(strPrefix & "UnabAgriLossPrev8", Val(txtUnabsorbedAgriIncome.Text))
        XMLText.WriteElementString(strPrefix & "NetAgriIncOrOthrIncRule7", Val(Me.txtGrossAgri.Text))
        XMLText.WriteElementString(strPrefix & "Others", Val(Me.txtOtherExemptIncome.Text))
        XMLText.WriteElementString(strPrefix & "TotalExemptInc", Val(txtISchEITotal.Text))
        XMLText.WriteEndElement()

        Dim ctr As Short
        Dim CurrentAssetSrNoFound As Short
        Dim strCurrentAsessId As String
        Dim IncomeTypeFound As Short
        CurrentAssetSrNoFound = 0
        ' SchedulePTI is written only when the grid has rows and the year is "2016-17" or later.
        ' The rows are grouped into one SchedulePTIDtls block per business PAN found in column 1.
        If Me.sprPTI_Sheet1.NonEmptyRowCount > 0 And strAY >= "2016-17" Then
            strCurrentAsessId = ""
            XMLText.WriteStartElement(strPrefix & "SchedulePTI")

            For ctr = 0 To Me.sprPTI_Sheet1.NonEmptyRowCount - 1
                strCurrentAsessId = Trim(Me.sprPTI_Sheet1.Cells(ctr, 1).Text)
                ' Column 6 works as a "used" marker. The first unmarked row for a PAN opens that
                ' PAN's block, and the scans below mark every matching row with "a", so later rows
                ' of the same PAN are skipped. For example, rows 0 (PAN X, House Property), 1 (PAN
                ' X, Other Sources) and 2 (PAN Y) give one block for X built at row 0 and one
                ' block for Y at row 2.
                If Me.sprPTI_Sheet1.Cells(ctr, 6).Text = "" Then
                    XMLText.WriteStartElement(strPrefix & "SchedulePTIDtls")

                    XMLText.WriteElementString(strPrefix & "BusinessName", Me.sprPTI_Sheet1.Cells(ctr, 0).Text)
                    XMLText.WriteElementString(strPrefix & "BusinessPAN", Me.sprPTI_Sheet1.Cells(ctr, 1).Text)

                    CurrentAssetSrNoFound = 0
                    ' The scans start at the current row. Any earlier row with the same PAN would
                    ' have opened the block itself and marked this row, so earlier rows never need
                    ' to be visited.
                    For IncomeTypeFound = ctr To Me.sprPTI_Sheet1.NonEmptyRowCount - 1
                        ' Column 2 is the income type, matched by exact text. Columns 4 and 5 give
                        ' the amount and the TDS.
                        If strCurrentAsessId = Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 1).Text And Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 2).Text = "House Property" Then

                            Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 6).Text = "a"
                            CurrentAssetSrNoFound = 1
                            XMLText.WriteStartElement(strPrefix & "IncFromHP")
                            XMLText.WriteElementString(strPrefix & "AmountOfInc", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 4).Value))
                            XMLText.WriteElementString(strPrefix & "TDSAmount", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 5).Value))
                            XMLText.WriteEndElement()
                        End If
                    Next IncomeTypeFound
                    ' When the PAN has no row of this type, a zero entry is still written. The
                    ' same applies to the short-term, long-term, Sec23FBB and other-sources
                    ' entries.
                    If CurrentAssetSrNoFound = 0 Then
                        XMLText.WriteStartElement(strPrefix & "IncFromHP")
                        XMLText.WriteElementString(strPrefix & "AmountOfInc", 0)
                        XMLText.WriteElementString(strPrefix & "TDSAmount", 0)
                        XMLText.WriteEndElement()
                    End If
                    CurrentAssetSrNoFound = 0
                    ' CapitalGainsPTI wraps the short-term and long-term entries and closes after
                    ' the long-term scan.
                    XMLText.WriteStartElement(strPrefix & "CapitalGainsPTI")

                    For IncomeTypeFound = ctr To Me.sprPTI_Sheet1.NonEmptyRowCount - 1
                        If strCurrentAsessId = Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 1).Text And Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 2).Text = "Short Term Capital Gain" Then
                            Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 6).Text = "a"
                            CurrentAssetSrNoFound = 1
                            XMLText.WriteStartElement(strPrefix & "ShortTermCG")
                            XMLText.WriteElementString(strPrefix & "AmountOfInc", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 4).Value))
                            XMLText.WriteElementString(strPrefix & "TDSAmount", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 5).Value))
                            XMLText.WriteEndElement()
                        End If
                    Next IncomeTypeFound
                    If CurrentAssetSrNoFound = 0 Then
                        XMLText.WriteStartElement(strPrefix & "ShortTermCG")
                        XMLText.WriteElementString(strPrefix & "AmountOfInc", 0)
                        XMLText.WriteElementString(strPrefix & "TDSAmount", 0)
                        XMLText.WriteEndElement()
                    End If

                    CurrentAssetSrNoFound = 0
                    For IncomeTypeFound = ctr To Me.sprPTI_Sheet1.NonEmptyRowCount - 1
                        If strCurrentAsessId = Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 1).Text And Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 2).Text = "Long Term Capital Gain" Then
                            Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 6).Text = "a"
                            CurrentAssetSrNoFound = 1
                            XMLText.WriteStartElement(strPrefix & "LongTermCG")
                            XMLText.WriteElementString(strPrefix & "AmountOfInc", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 4).Value))
                            XMLText.WriteElementString(strPrefix & "TDSAmount", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 5).Value))
                            XMLText.WriteEndElement()
                        End If
                    Next IncomeTypeFound
                    If CurrentAssetSrNoFound = 0 Then
                        XMLText.WriteStartElement(strPrefix & "LongTermCG")
                        XMLText.WriteElementString(strPrefix & "AmountOfInc", 0)
                        XMLText.WriteElementString(strPrefix & "TDSAmount", 0)
                        XMLText.WriteEndElement()
                    End If
                    XMLText.WriteEndElement()

                    ' IncClmdPTI wraps the Sec23FBB entry and any section B and C exemption
                    ' details, and closes after the section C scan. The B and C details have no
                    ' zero fallback and are simply absent when no row matches.
                    XMLText.WriteStartElement(strPrefix & "IncClmdPTI")
                    CurrentAssetSrNoFound = 0
                    For IncomeTypeFound = ctr To Me.sprPTI_Sheet1.NonEmptyRowCount - 1
                        If strCurrentAsessId = Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 1).Text And Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 2).Text = "Sec23FBB" Then
                            Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 6).Text = "a"
                            CurrentAssetSrNoFound = 1
                            XMLText.WriteStartElement(strPrefix & "Sec23FBB")
                            XMLText.WriteElementString(strPrefix & "AmountOfInc", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 4).Value))
                            XMLText.WriteElementString(strPrefix & "TDSAmount", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 5).Value))
                            XMLText.WriteEndElement()
                        End If
                    Next IncomeTypeFound
                    If CurrentAssetSrNoFound = 0 Then
                        XMLText.WriteStartElement(strPrefix & "Sec23FBB")
                        XMLText.WriteElementString(strPrefix & "AmountOfInc", 0)
                        XMLText.WriteElementString(strPrefix & "TDSAmount", 0)
                        XMLText.WriteEndElement()
                    End If


                    For IncomeTypeFound = ctr To Me.sprPTI_Sheet1.NonEmptyRowCount - 1
                        If strCurrentAsessId = Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 1).Text And Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 2).Text = "SectionBIncomeExmptDetails" Then
                            Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 6).Text = "a"
                            XMLText.WriteStartElement(strPrefix & "SecBIncExmptDtl")
                            ' The section code is copied as text from column 3, with no
                            ' conversion.
                            XMLText.WriteElementString(strPrefix & "SectionCode", Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 3).Text)
                            XMLText.WriteStartElement(strPrefix & "SecBCIncExmptDtl")
                            XMLText.WriteElementString(strPrefix & "AmountOfInc", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 4).Value))
                            XMLText.WriteElementString(strPrefix & "TDSAmount", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 5).Value))
                            XMLText.WriteEndElement()
                            XMLText.WriteEndElement()
                        End If
                    Next IncomeTypeFound
                    For IncomeTypeFound = ctr To Me.sprPTI_Sheet1.NonEmptyRowCount - 1
                        If strCurrentAsessId = Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 1).Text And Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 2).Text = "SectionCIncomeExmptDetails" Then
                            Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 6).Text = "a"
                            XMLText.WriteStartElement(strPrefix & "SecCIncExmptDtl")
                            XMLText.WriteElementString(strPrefix & "SectionCode", Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 3).Text)
                            XMLText.WriteStartElement(strPrefix & "SecBCIncExmptDtl")
                            XMLText.WriteElementString(strPrefix & "AmountOfInc", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 4).Value))
                            XMLText.WriteElementString(strPrefix & "TDSAmount", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 5).Value))
                            XMLText.WriteEndElement()
                            XMLText.WriteEndElement()
                        End If
                    Next IncomeTypeFound
                    XMLText.WriteEndElement()

                    CurrentAssetSrNoFound = 0
                    For IncomeTypeFound = ctr To Me.sprPTI_Sheet1.NonEmptyRowCount - 1

                        If strCurrentAsessId = Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 1).Text And Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 2).Text = "Other Sources" Then
                            Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 6).Text = "a"
                            CurrentAssetSrNoFound = 1
                            XMLText.WriteStartElement(strPrefix & "IncOthSrc")

                            XMLText.WriteElementString(strPrefix & "AmountOfInc", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 4).Value))
                            XMLText.WriteElementString(strPrefix & "TDSAmount", Val(Me.sprPTI_Sheet1.Cells(IncomeTypeFound, 5).Value))
                            XMLText.WriteEndElement()
                        End If
                    Next IncomeTypeFound
                    If CurrentAssetSrNoFound = 0 Then
                        XMLText.WriteStartElement(strPrefix & "IncOthSrc")
                        XMLText.WriteElementString(strPrefix & "AmountOfInc", 0)

                        XMLText.WriteElementString(strPrefix & "TDSAmount", 0)
                        XMLText.WriteEndElement()
                    End If


                    ' This closes this PAN's SchedulePTIDtls block. The SchedulePTI element itself
                    ' closes after the loop.
                    XMLText.WriteEndElement()
                End If
            Next
            XMLText.WriteEndElement()
        End If

        ' Clearing column 6 removes every "a" marker so the next generation sees all rows as
        ' unused. It runs whether or not SchedulePTI was written.
        For Me.i = 0 To Me.sprPTI_Sheet1.NonEmptyRowCount - 1
            Me.sprPTI_Sheet1.Cells(i, 6).Text = ""

        Next

        ' Each non-empty row of the advance tax grid becomes a TaxPayment. Column 0, the payment
        ' type, is written only when blnSaveReturn is set. The deposit date is written only when
        ' column 2 parses as a date, in "yyyy-MM-dd" form.
        If Me.sprAdvanceTax_Sheet1.NonEmptyRowCount > 0 Then
            XMLText.WriteStartElement(strPrefix & "ScheduleIT")
            For intRowNo = 0 To Me.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                XMLText.WriteStartElement(strPrefix & "TaxPayment")
                If blnSaveReturn = True Then
                    XMLText.WriteElementString(strPrefix & "PaymentType", Me.sprAdvanceTax_Sheet1.Cells(intRowNo, 0).Text)
                End If
                XMLText.WriteElementString(strPrefix & "BSRCode", Me.sprAdvanceTax_Sheet1.Cells(intRowNo, 1).Text)
                If IsDate(Me.sprAdvanceTax_Sheet1.Cells(intRowNo, 2).Text) Then
                    XMLText.WriteElementString(strPrefix & "DateDep", Format(CDate(Me.sprAdvanceTax_Sheet1.Cells(intRowNo, 2).Text), "yyyy-MM-dd"))
                End If
                XMLText.WriteElementString(strPrefix & "SrlNoOfChaln", Me.sprAdvanceTax_Sheet1.Cells(intRowNo, 3).Text)
                XMLText.WriteElementString(strPrefix & "Amt", Val(Me.sprAdvanceTax_Sheet1.Cells(intRowNo, 4).Value))
                XMLText.WriteEndElement()
            Next
            ' The total tax payments come from the text box, as with the other schedule totals.
            XMLText.WriteElementString(strPrefix & "TotalTaxPayments", Val(txtTotalSATax.Text))
            XMLText.WriteEndElement()
        End If

        ' Each row gives the TAN and name of the employer or deductor, the income charged and the
        ' TDS on salary. The schedule total is taken from txtTotalTDS16.
        If Me.sprTDS16_Sheet1.NonEmptyRowCount > 0 Then
            XMLText.WriteStartElement(strPrefix & "ScheduleTDS1")
            For intRowNo = 0 To Me.sprTDS16_Sheet1.NonEmptyRowCount - 1
                XMLText.WriteStartElement(strPrefix & "TDSonSalary")
                XMLText.WriteStartElement(strPrefix & "EmployerOrDeductorOrCollectDetl")
                XMLText.WriteElementString(strPrefix & "TAN", Me.sprTDS16_Sheet1.Cells(intRowNo, 0).Text)
                XMLText.WriteElementString(strPrefix & "EmployerOrDeductorOrCollecterName", Me.sprTDS16_Sheet1.Cells(intRowNo, 1).Text)

                XMLText.WriteEndElement()
                XMLText.WriteElementString(strPrefix & "IncChrgSal", Val(Me.sprTDS16_Sheet1.Cells(intRowNo, 2).Value))
                XMLText.WriteElementString(strPrefix & "TotalTDSSal", Val(Me.sprTDS16_Sheet1.Cells(intRowNo, 3).Value))
                XMLText.WriteEndElement()
            Next
            XMLText.WriteElementString(strPrefix & "TotalTDSonSalaries", Val(txtTotalTDS16.Text))
            XMLText.WriteEndElement()
        End If

        If Me.sprTDS16A_Sheet1.NonEmptyRowCount > 0 Then
            XMLText.WriteStartElement(strPrefix & "ScheduleTDS2")
            For intRowNo = 0 To Me.sprTDS16A_Sheet1.NonEmptyRowCount - 1
                XMLText.WriteStartElement(strPrefix & "TDSonOthThanSal")
                XMLText.WriteStartElement(strPrefix & "EmployerOrDeductorOrCollectDetl")
                XMLText.WriteElementString(strPrefix & "TAN", Me.sprTDS16A_Sheet1.Cells(intRowNo, 0).Text)
                XMLText.WriteElementString(strPrefix & "EmployerOrDeductorOrCollecterName", Me.sprTDS16A_Sheet1.Cells(intRowNo, 1).Text)
                XMLText.WriteEndElement()
                ' Comparing a String with Nothing in Visual Basic treats Nothing as "". This test
                ' is therefore a non-blank check, and a blank certificate number leaves the
                ' element out.
                If Me.sprTDS16A_Sheet1.Cells(intRowNo, 2).Text <> Nothing Then
                    XMLText.WriteElementString(strPrefix & "UniqueTDSCerNo", Me.sprTDS16A_Sheet1.Cells(intRowNo, 2).Text)
                End If
                If Me.sprTDS16A_Sheet1.Cells(intRowNo, 3).Text = "" Then
                    ' A blank deducted year defaults to the year before the assessment year's
                    ' first four digits. For example, "2016-17" gives 2015.
                    XMLText.WriteElementString(strPrefix & "DeductedYr", Val(Microsoft.VisualBasic.Left(strAY, 4)) - 1)
                Else
                    XMLText.WriteElementString(strPrefix & "DeductedYr", Me.sprTDS16A_Sheet1.Cells(intRowNo, 3).Value)
                End If

                XMLText.WriteElementString(strPrefix & "BroughtFwdTDSAmt", Val(Me.sprTDS16A_Sheet1.Cells(intRowNo, 4).Value))
                XMLText.WriteElementString(strPrefix & "TotTDSOnAmtPaidCY", Val(Me.sprTDS16A_Sheet1.Cells(intRowNo, 5).Value))

                XMLText.WriteElementString(strPrefix & "AmtClaimedOnOwnHands", Val(Me.sprTDS16A_Sheet1.Cells(intRowNo, 6).Value))
                ' The spouse amount is omitted when the cell is blank. All other amounts are
                ' always written, as 0 when empty.
                If Me.sprTDS16A_Sheet1.Cells(intRowNo, 7).Text <> Nothing Then
                    XMLText.WriteElementString(strPrefix & "AmtClaimedBySpouse", Val(Me.sprTDS16A_Sheet1.Cells(intRowNo, 7).Value))
                End If
                XMLText.WriteElementString(strPrefix & "AmtCarriedFwd", Val(Me.sprTDS16A_Sheet1.Cells(intRowNo, 8).Value))
                XMLText.WriteEndElement()
            Next
            XMLText.WriteElementString(strPrefix & "TotalTDSonOthThanSals", Val(Me.txtTDS16A.Text))
            XMLText.WriteEndElement()
        End If

        ' ScheduleTCS has the same year gate as SchedulePTI and is only written from "2016-17" on.
        If Me.sprTCS_Sheet1.NonEmptyRowCount > 0 And strAY >= "2016-17" Then
            XMLText.WriteStartElement(strPrefix & "ScheduleTCS")
            For intRowNo = 0 To Me.sprTCS_Sheet1.NonEmptyRowCount - 1
                XMLText.WriteStartElement(strPrefix & "TCS")
                XMLText.WriteStartElement(strPrefix & "EmployerOrDeductorOrCollectDetl")
                XMLText.WriteElementString(strPrefix & "TAN", Me.sprTCS_Sheet1.Cells(intRowNo, 0).Text)
                XMLText.WriteElementString(strPrefix & "EmployerOrDeductorOrCollecterName", Me.sprTCS_Sheet1.Cells(intRowNo, 1).Text)

                XMLText.WriteEndElement()
                XMLText.WriteElementString(strPrefix & "TotalTCS", Val(Me.sprTCS_Sheet1.Cells(intRowNo, 2).Value))
                XMLText.WriteElementString(strPrefix & "AmtTCSClaimedThisYear", Val(Me.sprTCS_Sheet1.Cells(intRowNo, 3).Value))
                XMLText.WriteElementString(strPrefix & "AmtClaimedBySpouse", Val(Me.sprTCS_Sheet1.Cells(intRowNo, 4).Value))
                XMLText.WriteEndElement()
            Next
            XMLText.WriteElementString(strPrefix & "TotalSchTCS", Val(Me.txtTotalTCS.Text))
            XMLText.WriteEndElement()
        End If

        ' ScheduleTDS3 has the same row layout as ScheduleTDS2, except that the deductor is
        ' identified by a PAN instead of a TAN.
        If Me.sprTDS26QB_Sheet1.NonEmptyRowCount > 0 Then
            XMLText.WriteStartElement(strPrefix & "ScheduleTDS3")
            For intRowNo = 0 To Me.sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                XMLText.WriteStartElement(strPrefix & "TDS3onOthThanSal")
                XMLText.WriteStartElement(strPrefix & "EmployerOrDeductorOrCollectDetlTds3")
                XMLText.WriteElementString(strPrefix & "PAN", Me.sprTDS26QB_Sheet1.Cells(intRowNo, 0).Text)
                XMLText.WriteElementString(strPrefix & "EmployerOrDeductorOrCollecterName", Me.sprTDS26QB_Sheet1.Cells(intRowNo, 1).Text)

                XMLText.WriteEndElement()
                If Me.sprTDS26QB_Sheet1.Cells(intRowNo, 2).Text <> Nothing Then
                    XMLText.WriteElementString(strPrefix & "UniqueTDSCerNo", Me.sprTDS26QB_Sheet1.Cells(intRowNo, 2).Text)
                End If
                If Me.sprTDS26QB_Sheet1.Cells(intRowNo, 3).Text = "" Then
                    XMLText.WriteElementString(strPrefix & "DeductedYr", Val(Microsoft.VisualBasic.Left(strAY, 4)) - 1)
                Else
                    XMLText.WriteElementString(strPrefix & "DeductedYr", Me.sprTDS26QB_Sheet1.Cells(intRowNo, 3).Value)
                End If

                XMLText.WriteElementString(strPrefix & "BroughtFwdTDSAmt", Val(Me.sprTDS26QB_Sheet1.Cells(intRowNo, 4).Value))
                XMLText.WriteElementString(strPrefix & "TotTDSOnAmtPaidCY", Val(Me.sprTDS26QB_Sheet1.Cells(intRowNo, 5).Value))

                XMLText.WriteElementString(strPrefix & "AmtClaimedOnOwnHands", Val(Me.sprTDS26QB_Sheet1.Cells(intRowNo, 6).Value))
                If Me.sprTDS26QB_Sheet1.Cells(intRowNo, 7).Text <> Nothing Then
                    XMLText.WriteElementString(strPrefix & "AmtClaimedBySpouse", Val(Me.sprTDS26QB_Sheet1.Cells(intRowNo, 7).Value))
                End If
                XMLText.WriteElementString(strPrefix & "AmtCarriedFwd", Val(Me.sprTDS26QB_Sheet1.Cells(intRowNo, 8).Value))
                XMLText.WriteEndElement()
            Next
            XMLText.WriteElementString(strPrefix & "TotalTDS3OnOthThanSal", Val(Me.txtSellerTDS.Text))
            XMLText.WriteEndElement()
        End If


        ' The last helper writes its schedules while the form element is still open.
        Call GenerateScheduleFSITRFA5AAL(XMLText, strPrefix)

        ' The first call closes the ITR2 form element and the second closes the root.
        ' WriteEndDocument then completes the document.
        XMLText.WriteEndElement()

        XMLText.WriteEndElement()
        XMLText.WriteEndDocument()

        ' Closing flushes the writer and releases the file. That has to happen before
        ' ConvertXmlToString reads the same path.
        XMLText.Close()


        ' Only the dialog path passes the saved file's path to ConvertXmlToString. The direct
        ' blnSaveReturn path stops once the file is written.
        If blnSaveReturn = False Then
            ConvertXmlToString(filePath)
        End If
    End Sub
End Class
