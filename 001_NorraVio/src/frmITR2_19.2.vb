' Builds an ITR-2 income-tax return as XML from the values already shown in this form's text
' boxes, combo boxes and spreadsheet grids, writing it element by element through one forward-only
' XmlTextWriter. GenerateXML opens the root and form elements, writes the header and each schedule
' in a fixed order, and passes the same writer and element prefix to sibling Generate methods for
' several schedules. Each of those helpers must therefore leave the writer at the nesting depth it
' received. The shared flag blnSaveReturn decides whether a few extra elements are written and
' whether the finished file is handed to ConvertXmlToString through the shared filePath. Two grids
' are given temporary marks while their schedules are written, and the marks are removed before
' the method finishes so a later call starts from the same state.
Imports NorraVio.TPITRMod1
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the whole return to strFileName; XmlTextWriter creates the file or overwrites it.
    ''' Nothing is calculated here: every amount is copied from a control or grid cell, so the
    ''' form's totals must already be computed before this is called. Most amounts go through Val,
    ''' so blank or non-numeric text becomes 0, and text such as "1,500" becomes 1 because Val stops
    ''' at the comma.
    ''' </summary>
    Private Sub GenerateXML(ByVal strFileName As String)
        Dim i, j As Integer
        ' Element names are built by gluing this prefix onto each local name as plain text, so
        ' they rely on the xmlns:ITRForm declaration written on the root element; the root and the
        ' form element use the other prefixes declared there.
        Dim ITR As String = "ITRForm:"
        Dim xmlwriter As System.Xml.XmlTextWriter
        ' Reused as a "row found" flag by each of the ten fixed lookups in ScheduleSI; it is reset
        ' to False before each lookup so one section's result cannot leak into the next.
        Dim blnNewtag As Boolean = False

        ' Both branches open the writer the same way; the difference is that only the non-saving
        ' path records strFileName in filePath, which is read again at the very end when the
        ' written file is passed to ConvertXmlToString. UTF8Encoding(False) means no byte-order
        ' mark is written at the start of the file.
        If blnSaveReturn = True Then
            xmlwriter = New System.Xml.XmlTextWriter(strFileName, New System.Text.UTF8Encoding(False))
        Else
            filePath = strFileName
            xmlwriter = New System.Xml.XmlTextWriter(strFileName, New System.Text.UTF8Encoding(False))
        End If


        ' Indented output only changes whitespace between elements; element text values are
        ' unaffected.
        xmlwriter.Formatting = Xml.Formatting.Indented

        ' Write the Xml declaration. The XmlTextWriter will add the encoding attribute. 
        xmlwriter.WriteStartDocument()

        ' The namespace declarations are written as ordinary attributes on the root, which is what
        ' makes the prefixed names used below resolve. The root element is never closed
        ' explicitly: WriteEndDocument closes it at the end.
        xmlwriter.WriteStartElement("ITRETURN:ITR")
        xmlwriter.WriteAttributeString("xmlns:ITRETURN", "http://incometaxindiaefiling.gov.in/main")
        xmlwriter.WriteAttributeString("xmlns:ITRForm", "http://incometaxindiaefiling.gov.in/master")
        xmlwriter.WriteAttributeString("xmlns:ITR2FORM", "http://incometaxindiaefiling.gov.in/ITR2")
        xmlwriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        ' Opened here and closed by the last WriteEndElement before WriteEndDocument, after the
        ' Verification block.
        xmlwriter.WriteStartElement("ITR2FORM:ITR2")

        xmlwriter.WriteStartElement(ITR & "CreationInfo")
        ' Reports the version of the running application, not a fixed schema value.
        xmlwriter.WriteElementString(ITR & "SWVersionNo", Application.ProductVersion.ToString())
        xmlwriter.WriteElementString(ITR & "SWCreatedBy", "SW00000000")
        xmlwriter.WriteElementString(ITR & "XMLCreatedBy", "SW00000000")
        ' Uses the local machine's current date, in year-month-day form.
        xmlwriter.WriteElementString(ITR & "XMLCreationDate", Format(Now(), "yyyy-MM-dd"))
        ' The element is always present; for blank input it is written empty. Spaces-only text
        ' takes the first branch but trims to the same empty value.
        If Not txtIntermediaryCity.Text = "" Then
            xmlwriter.WriteElementString(ITR & "IntermediaryCity", Trim(txtIntermediaryCity.Text))
        Else
            xmlwriter.WriteElementString(ITR & "IntermediaryCity", "")
        End If
        xmlwriter.WriteElementString(ITR & "Digest", "-")
        xmlwriter.WriteEndElement()

        xmlwriter.WriteStartElement(ITR & "Form_ITR2")
        xmlwriter.WriteElementString(ITR & "FormName", "ITR-2")
        xmlwriter.WriteElementString(ITR & "Description", "For Individuals and HUFs not having income from profits and gains of business or profession")
        ' Only the first four characters of the assessment-year box are kept; text shorter than
        ' four characters is written whole.
        xmlwriter.WriteElementString(ITR & "AssessmentYear", Strings.Left(txtAY.Text, 4))
        xmlwriter.WriteElementString(ITR & "SchemaVer", "Ver1.1")
        xmlwriter.WriteElementString(ITR & "FormVer", "Ver1.0")
        xmlwriter.WriteEndElement()

        ' Part A is written by a sibling method into the same writer, so it must close every
        ' element it opens before control returns here.
        GeneratePartA_GEN1(xmlwriter, ITR)
        ' The preparer block is optional and keyed only on the ID box; if the ID is filled but the
        ' amount is blank, ReImbFrmGov is written as 0.
        If txtTRPIDNo.Text <> "" Then
            xmlwriter.WriteStartElement(ITR & "TaxReturnPreparer")
            xmlwriter.WriteElementString(ITR & "IdentificationNoOfTRP", txtTRPIDNo.Text.Trim)
            xmlwriter.WriteElementString(ITR & "NameOfTRP", txtTRPName.Text.Trim)
            xmlwriter.WriteElementString(ITR & "ReImbFrmGov", CStr(Val(txtTRPAmount.Text)))
            xmlwriter.WriteEndElement()
        End If

        ' Salary rows are read from row 0 up to NonEmptyRowCount - 1, so the loop assumes employer
        ' rows start at the top of the grid. Column layout used below: 0 employer name, 1 TAN, 2
        ' salary, 4 perquisites, 6 profits in lieu of salary, 8 gross salary, 9 nature of
        ' employment, 10 to 13 address, state and pin.
        If sprSalary_Sheet1.NonEmptyRowCount > 0 Then
            xmlwriter.WriteStartElement(ITR & "ScheduleS")
            For i = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
                xmlwriter.WriteStartElement(ITR & "Salaries")
                xmlwriter.WriteElementString(ITR & "NameOfEmployer", sprSalary_Sheet1.Cells(i, 0).Text.Trim)
                ' The nature of employment is written from the cell's raw Value, not its display
                ' text, so whatever the cell stores is what appears.
                xmlwriter.WriteElementString(ITR & "NatureOfEmployment", CStr(sprSalary_Sheet1.Cells(i, 9).Value))
                ' An empty TAN cell produces no TANofEmployer element rather than an empty one.
                If sprSalary_Sheet1.Cells(i, 1).Text <> "" Then xmlwriter.WriteElementString(ITR & "TANofEmployer", sprSalary_Sheet1.Cells(i, 1).Text.Trim)
                xmlwriter.WriteStartElement(ITR & "AddressDetail")
                xmlwriter.WriteElementString(ITR & "AddrDetail", sprSalary_Sheet1.Cells(i, 10).Text.Trim)
                xmlwriter.WriteElementString(ITR & "CityOrTownOrDistrict", sprSalary_Sheet1.Cells(i, 11).Text.Trim)
                ' The state text goes through EncodeState, and the same untouched text also
                ' decides below whether the postal code is labelled ZipCode or PinCode.
                xmlwriter.WriteElementString(ITR & "StateCode", EncodeState(sprSalary_Sheet1.Cells(i, 12).Text.Trim))
                ' Only the exact trimmed text "State outside India" selects ZipCode; any other
                ' state, including a blank cell, writes column 13 as PinCode.
                If sprSalary_Sheet1.Cells(i, 12).Text.Trim = "State outside India" Then
                    xmlwriter.WriteElementString(ITR & "ZipCode", sprSalary_Sheet1.Cells(i, 13).Text.Trim)
                Else
                    xmlwriter.WriteElementString(ITR & "PinCode", sprSalary_Sheet1.Cells(i, 13).Text.Trim)
                End If
                xmlwriter.WriteEndElement()
                xmlwriter.WriteStartElement(ITR & "Salarys")
                ' Gross salary comes straight from column 8 of the grid; it is not recomputed from
                ' the component columns written after it.
                xmlwriter.WriteElementString(ITR & "GrossSalary", CStr(Val(sprSalary_Sheet1.Cells(i, 8).Value)))
                xmlwriter.WriteElementString(ITR & "Salary", CStr(Val(sprSalary_Sheet1.Cells(i, 2).Value)))
                ' The breakdown is opened only when the salary amount is non-zero. Detail rows in
                ' sprsal171 are linked to an employer by column 0 holding that employer's 1-based
                ' row number: for the second employer (i = 1) only detail rows with 2 in column 0
                ' are written. If the amount is non-zero but no detail row matches, an empty
                ' NatureOfSalary element is still written.
                If Val(sprSalary_Sheet1.Cells(i, 2).Value) <> 0 Then
                    xmlwriter.WriteStartElement(ITR & "NatureOfSalary")
                    For j = 0 To sprsal171_Sheet1.NonEmptyRowCount - 1
                        If sprsal171_Sheet1.Cells(j, 0).Value = i + 1 Then
                            xmlwriter.WriteStartElement(ITR & "OthersIncDtls")
                            xmlwriter.WriteElementString(ITR & "NatureDesc", sprsal171_Sheet1.Cells(j, 1).Value)
                            ' The free-text description in column 3 is added only when the nature
                            ' code is exactly "OTH".
                            If sprsal171_Sheet1.Cells(j, 1).Value = "OTH" Then xmlwriter.WriteElementString(ITR & "OthNatOfInc", sprsal171_Sheet1.Cells(j, 3).Text)
                            xmlwriter.WriteElementString(ITR & "OthAmount", CStr(Val(sprsal171_Sheet1.Cells(j, 2).Value)))
                            xmlwriter.WriteEndElement()
                        End If
                    Next
                    xmlwriter.WriteEndElement()
                End If
                xmlwriter.WriteElementString(ITR & "ValueOfPerquisites", CStr(Val(sprSalary_Sheet1.Cells(i, 4).Value)))
                ' Same linkage as the salary breakdown, using sprSal172 and the perquisites amount
                ' in column 4: a zero amount skips the block entirely, even if linked detail rows
                ' exist.
                If Val(sprSalary_Sheet1.Cells(i, 4).Value) <> 0 Then
                    xmlwriter.WriteStartElement(ITR & "NatureOfPerquisites")
                    For j = 0 To sprSal172_Sheet1.NonEmptyRowCount - 1
                        If sprSal172_Sheet1.Cells(j, 0).Value = i + 1 Then
                            xmlwriter.WriteStartElement(ITR & "OthersIncDtls")
                            xmlwriter.WriteElementString(ITR & "NatureDesc", sprSal172_Sheet1.Cells(j, 1).Value)
                            If sprSal172_Sheet1.Cells(j, 1).Value = "OTH" Then xmlwriter.WriteElementString(ITR & "OthNatOfInc", sprSal172_Sheet1.Cells(j, 3).Text)
                            xmlwriter.WriteElementString(ITR & "OthAmount", CStr(Val(sprSal172_Sheet1.Cells(j, 2).Value)))
                            xmlwriter.WriteEndElement()
                        End If
                    Next
                    xmlwriter.WriteEndElement()
                End If
                xmlwriter.WriteElementString(ITR & "ProfitsinLieuOfSalary", CStr(Val(sprSalary_Sheet1.Cells(i, 6).Value)))
                ' Same pattern for profits in lieu of salary, using sprSal173 and the amount in
                ' column 6.
                If Val(sprSalary_Sheet1.Cells(i, 6).Value) <> 0 Then
                    xmlwriter.WriteStartElement(ITR & "NatureOfProfitInLieuOfSalary")
                    For j = 0 To sprSal173_Sheet1.NonEmptyRowCount - 1
                        If sprSal173_Sheet1.Cells(j, 0).Value = i + 1 Then
                            xmlwriter.WriteStartElement(ITR & "OthersIncDtls")
                            xmlwriter.WriteElementString(ITR & "NatureDesc", sprSal173_Sheet1.Cells(j, 1).Value)
                            If sprSal173_Sheet1.Cells(j, 1).Value = "OTH" Then xmlwriter.WriteElementString(ITR & "OthNatOfInc", sprSal173_Sheet1.Cells(j, 3).Text)
                            xmlwriter.WriteElementString(ITR & "OthAmount", CStr(Val(sprSal173_Sheet1.Cells(j, 2).Value)))
                            xmlwriter.WriteEndElement()
                        End If
                    Next
                    xmlwriter.WriteEndElement()
                End If
                ' Closes Salarys and then Salaries for this employer; the two closes must stay in
                ' this order because the writer always closes the innermost open element.
                xmlwriter.WriteEndElement()
                xmlwriter.WriteEndElement()
            Next
            ' The schedule totals come from the summary text boxes, not from adding up the grid
            ' rows just written, so they match whatever the form last calculated.
            xmlwriter.WriteElementString(ITR & "TotalGrossSalary", CStr(Val(txtTotalGrossSalary.Text)))
            xmlwriter.WriteElementString(ITR & "AllwncExtentExemptUs10", CStr(Val(txtTotalOtherAllowance.Text)))
            ' The container is always written, even when the allowance grid has no rows, in which
            ' case it is empty.
            xmlwriter.WriteStartElement(ITR & "AllwncExemptUs10")
            For i = 0 To sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                xmlwriter.WriteStartElement(ITR & "AllwncExemptUs10Dtls")
                ' Column 0 supplies the nature code, column 1 the amount and column 2 the
                ' free-text description; the description element is added only under the "Any
                ' Other" test below.
                xmlwriter.WriteElementString(ITR & "SalNatureDesc", sprOtherAllowanceDetails_Sheet1.Cells(i, 0).Value)
                If sprOtherAllowanceDetails_Sheet1.Cells(i, 1).Text = "Any Other" Then
                    xmlwriter.WriteElementString(ITR & "SalOthNatOfInc", sprOtherAllowanceDetails_Sheet1.Cells(i, 2).Text)
                End If
                xmlwriter.WriteElementString(ITR & "SalOthAmount", CStr(Val(sprOtherAllowanceDetails_Sheet1.Cells(i, 1).Value)))
                xmlwriter.WriteEndElement()
            Next
            xmlwriter.WriteEndElement()
            ' Net salary and the section 16 deduction fields are copied from their text boxes in
            ' this order.
            xmlwriter.WriteElementString(ITR & "NetSalary", CStr(Val(txtNetSalary.Text)))
            xmlwriter.WriteElementString(ITR & "DeductionUS16", CStr(Val(txtDeductionUS16.Text)))
            xmlwriter.WriteElementString(ITR & "DeductionUnderSection16ia", CStr(Val(txtSal16ia.Text)))
            xmlwriter.WriteElementString(ITR & "EntertainmntalwncUs16ii", CStr(Val(txtSal16ii.Text)))
            xmlwriter.WriteElementString(ITR & "ProfessionalTaxUs16iii", CStr(Val(txtSal16iii.Text)))
            xmlwriter.WriteElementString(ITR & "TotIncUnderHeadSalaries", CStr(Val(txtSalaryIncome.Text)))
            xmlwriter.WriteEndElement()
        End If

        ' The house-property schedule is keyed on the income box being non-empty text, so a box
        ' showing "0" still produces the schedule. Properties are laid out as grid columns 1 to
        ' ColumnCount - 1, with each grid row holding one field; column 0 is never read as a
        ' property.
        If txtHousePropIncome.Text <> "" Then
            xmlwriter.WriteStartElement(ITR & "ScheduleHP")
            For i = 1 To sprHouseProperty_Sheet1.ColumnCount - 1
                ' A property column is written only if any of address rows 0 to 2 has text or any
                ' of rows 9, 10, 11 or 16 holds a non-zero amount. HPSNo is the column index
                ' itself, so if columns 1 and 3 qualify and column 2 does not, the output numbers
                ' are 1 and 3.
                If sprHouseProperty_Sheet1.Cells(0, i).Text <> "" Or sprHouseProperty_Sheet1.Cells(1, i).Text <> "" Or sprHouseProperty_Sheet1.Cells(2, i).Text <> "" Or Val(sprHouseProperty_Sheet1.Cells(9, i).Value) <> 0 Or Val(sprHouseProperty_Sheet1.Cells(10, i).Value) <> 0 Or Val(sprHouseProperty_Sheet1.Cells(11, i).Value) <> 0 Or Val(sprHouseProperty_Sheet1.Cells(16, i).Value) <> 0 Then
                    xmlwriter.WriteStartElement(ITR & "PropertyDetails")
                    xmlwriter.WriteElementString(ITR & "HPSNo", i.ToString)
                    xmlwriter.WriteStartElement(ITR & "AddressDetailWithZipCode")
                    xmlwriter.WriteElementString(ITR & "AddrDetail", sprHouseProperty_Sheet1.Cells(0, i).Text.Trim)
                    xmlwriter.WriteElementString(ITR & "CityOrTownOrDistrict", sprHouseProperty_Sheet1.Cells(1, i).Text.Trim)
                    xmlwriter.WriteElementString(ITR & "StateCode", EncodeState(sprHouseProperty_Sheet1.Cells(2, i).Text))
                    ' For a foreign property the country code is the second piece of row 20 split
                    ' on "-", trimmed, so "Name - 12" gives "12"; text with no hyphen gives an
                    ' empty code. The zip code in row 21 is written only when that cell has text.
                    If sprHouseProperty_Sheet1.Cells(2, i).Text = "State outside India" Then
                        If sprHouseProperty_Sheet1.Cells(20, i).Text.Contains("-") = True Then
                            xmlwriter.WriteElementString(ITR & "CountryCode", Trim(sprHouseProperty_Sheet1.Cells(20, i).Text.Split("-")(1)))
                        Else
                            xmlwriter.WriteElementString(ITR & "CountryCode", "")
                        End If
                        If sprHouseProperty_Sheet1.Cells(21, i).Text <> "" Then xmlwriter.WriteElementString(ITR & "ZipCode", sprHouseProperty_Sheet1.Cells(21, i).Text)
                    Else
                        ' Domestic properties always get the fixed country code 91, and the pin
                        ' code from row 3 is written only when present.
                        xmlwriter.WriteElementString(ITR & "CountryCode", CStr(91))
                        If sprHouseProperty_Sheet1.Cells(3, i).Text <> "" Then xmlwriter.WriteElementString(ITR & "PinCode", sprHouseProperty_Sheet1.Cells(3, i).Text)
                    End If
                    xmlwriter.WriteEndElement()
                    ' A blank owner cell in row 22 falls back to the fixed value "SE"; otherwise
                    ' the cell's stored Value is written, not its display text.
                    xmlwriter.WriteElementString(ITR & "PropertyOwner", IIf(sprHouseProperty_Sheet1.Cells(22, i).Text = "", "SE", sprHouseProperty_Sheet1.Cells(22, i).Value))
                    ' The co-owned flag is YES only when row 4's value equals "True"; a blank or
                    ' any other value gives NO.
                    If sprHouseProperty_Sheet1.Cells(4, i).Value = "True" Then
                        xmlwriter.WriteElementString(ITR & "PropCoOwnedFlg", "YES")
                    Else
                        xmlwriter.WriteElementString(ITR & "PropCoOwnedFlg", "NO")
                    End If
                    ' Row 5 is scaled by 100 before writing, so a cell value of 0.5 is written as
                    ' 50.
                    xmlwriter.WriteElementString(ITR & "AsseseeShareProperty", CStr(Val(sprHouseProperty_Sheet1.Cells(5, i).Value) * 100))

                    ' Co-owner rows are linked to this property by column 0 holding the same
                    ' number as the property's column index. Each scanned row needs a number in
                    ' column 0, since CDbl of blank text raises an exception and aborts the whole
                    ' export.
                    If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                        For j = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            If CDbl(sprITR2CoOwnerProp_Sheet1.Cells(j, 0).Text) = i Then
                                xmlwriter.WriteStartElement(ITR & "CoOwners")
                                ' Unlike TenantSNo below, this serial is the property number taken
                                ' from column 0, so every co-owner of property 2 is written with
                                ' 2.
                                xmlwriter.WriteElementString(ITR & "CoOwnersSNo", CStr(sprITR2CoOwnerProp_Sheet1.Cells(j, 0).Value))
                                xmlwriter.WriteElementString(ITR & "NameCoOwner", sprITR2CoOwnerProp_Sheet1.Cells(j, 1).Text.Trim)
                                xmlwriter.WriteElementString(ITR & "PAN_CoOwner", sprITR2CoOwnerProp_Sheet1.Cells(j, 2).Text.Trim)
                                xmlwriter.WriteElementString(ITR & "PercentShareProperty", CStr(Val(sprITR2CoOwnerProp_Sheet1.Cells(j, 3).Value)))
                                xmlwriter.WriteEndElement()
                            End If
                        Next
                    End If
                    ' Only the exact texts "Self-Occupied" and "Deemed let out" give N and D;
                    ' every other value, including a blank cell, is written as Y.
                    If sprHouseProperty_Sheet1.Cells(6, i).Text = "Self-Occupied" Then
                        xmlwriter.WriteElementString(ITR & "ifLetOut", "N")
                    ElseIf sprHouseProperty_Sheet1.Cells(6, i).Text = "Deemed let out" Then
                        xmlwriter.WriteElementString(ITR & "ifLetOut", "D")
                    Else
                        xmlwriter.WriteElementString(ITR & "ifLetOut", "Y")
                    End If
                    If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                        ' The tenant serial restarts at 0 for each property and counts only that
                        ' property's tenants: tenants of property 2 in grid rows 0 and 3 are
                        ' written as TenantSNo 1 and 2.
                        Dim intTSerial As Int16 = 0
                        For j = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                            If CDbl(sprTenantDetails_Sheet1.Cells(j, 0).Text) = i Then
                                xmlwriter.WriteStartElement(ITR & "TenantDetails")
                                xmlwriter.WriteElementString(ITR & "TenantSNo", (intTSerial + 1).ToString)
                                xmlwriter.WriteElementString(ITR & "NameofTenant", sprTenantDetails_Sheet1.Cells(j, 1).Text.Trim)
                                ' A tenant PAN is written only when the cell's text is exactly 10
                                ' characters long; any other length omits the element.
                                If Len(sprTenantDetails_Sheet1.Cells(j, 2).Text) = 10 Then xmlwriter.WriteElementString(ITR & "PANofTenant", sprTenantDetails_Sheet1.Cells(j, 2).Text.Trim)
                                intTSerial = intTSerial + 1
                                xmlwriter.WriteEndElement()
                            End If
                        Next
                    End If
                    ' Rows 9 to 19 of the property column are copied in grid order; the derived
                    ' figures such as the balance and the thirty-percent amount are taken as
                    ' already computed by the form.
                    xmlwriter.WriteStartElement(ITR & "Rentdetails")
                    xmlwriter.WriteElementString(ITR & "AnnualLetableValue", CStr(Val(sprHouseProperty_Sheet1.Cells(9, i).Value)))
                    xmlwriter.WriteElementString(ITR & "RentNotRealized", CStr(Val(sprHouseProperty_Sheet1.Cells(10, i).Value)))
                    xmlwriter.WriteElementString(ITR & "LocalTaxes", CStr(Val(sprHouseProperty_Sheet1.Cells(11, i).Value)))
                    xmlwriter.WriteElementString(ITR & "TotalUnrealizedAndTax", CStr(Val(sprHouseProperty_Sheet1.Cells(12, i).Value)))
                    xmlwriter.WriteElementString(ITR & "BalanceALV", CStr(Val(sprHouseProperty_Sheet1.Cells(13, i).Value)))
                    xmlwriter.WriteElementString(ITR & "AnnualOfPropOwned", CStr(Val(sprHouseProperty_Sheet1.Cells(14, i).Value)))
                    xmlwriter.WriteElementString(ITR & "ThirtyPercentOfBalance", CStr(Val(sprHouseProperty_Sheet1.Cells(15, i).Value)))
                    xmlwriter.WriteElementString(ITR & "IntOnBorwCap", CStr(Val(sprHouseProperty_Sheet1.Cells(16, i).Value)))
                    xmlwriter.WriteElementString(ITR & "TotalDeduct", CStr(Val(sprHouseProperty_Sheet1.Cells(17, i).Value)))
                    xmlwriter.WriteElementString(ITR & "ArrearsUnrealizedRentRcvd", CStr(Val(sprHouseProperty_Sheet1.Cells(18, i).Value)))
                    xmlwriter.WriteElementString(ITR & "IncomeOfHP", CStr(Val(sprHouseProperty_Sheet1.Cells(19, i).Value)))
                    xmlwriter.WriteEndElement()
                    xmlwriter.WriteEndElement()
                End If
            Next
            ' The pass-through and chargeable totals close the schedule and are read from text
            ' boxes, not summed from the property columns.
            xmlwriter.WriteElementString(ITR & "PassThroghIncome", CStr(Val(txtHPPassInc.Text)))
            xmlwriter.WriteElementString(ITR & "TotalIncomeChargeableUnHP", CStr(Val(txtHousePropIncome.Text)))
            xmlwriter.WriteEndElement()
        End If


        ' Capital gains and other sources are written by sibling methods into the same writer,
        ' before the set-off schedules that reuse their results.
        GenerateScheduleCGFor23(xmlwriter, ITR)
        GenerateScheduleOS(xmlwriter, ITR)

        ' The eleven income heads, in the order their rows appear in the current-year set-off
        ' grid. Grid row i holds head SrcSal(i - 1), so rows 1 to 11 are heads, row 0 is read
        ' later for TotalCurYr, and rows 12 and 13 hold the set-off totals and remaining losses.
        ' Columns: 1 income, 2 house-property loss set off, 3 other-source loss set off, 4 income
        ' after set-off.
        Dim SrcSal() As String = New String() {"Salary", "HP", "STCG15Per", "STCG30Per", "STCGAppRate", "STCGDTAARate", "LTCG10Per", "LTCG20Per", "LTCGDTAARate", "OthSrcExclRaceHorse", "OthSrcRaceHorse"}

        xmlwriter.WriteStartElement(ITR & "ScheduleCYLA")

        For i = 1 To SrcSal.Length

            ' The house-property head leaves out its own loss column 2, the other-source head
            ' (excluding race horses) leaves out its own loss column 3, and every other head
            ' writes all four columns.
            If SrcSal(i - 1) = "HP" Then ' house p
                xmlwriter.WriteStartElement(ITR & SrcSal(i - 1))
                xmlwriter.WriteStartElement(ITR & "IncCYLA")
                xmlwriter.WriteElementString(ITR & "IncOfCurYrUnderThatHead", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(i, 1).Value)))
                xmlwriter.WriteElementString(ITR & "OthSrcLossNoRaceHorseSetoff", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(i, 3).Value)))
                xmlwriter.WriteElementString(ITR & "IncOfCurYrAfterSetOff", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                xmlwriter.WriteEndElement()
            ElseIf SrcSal(i - 1) = "OthSrcExclRaceHorse" Then
                xmlwriter.WriteStartElement(ITR & SrcSal(i - 1))
                xmlwriter.WriteStartElement(ITR & "IncCYLA")
                xmlwriter.WriteElementString(ITR & "IncOfCurYrUnderThatHead", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(i, 1).Value)))
                xmlwriter.WriteElementString(ITR & "HPlossCurYrSetoff", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "IncOfCurYrAfterSetOff", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                xmlwriter.WriteEndElement()
            Else
                xmlwriter.WriteStartElement(ITR & SrcSal(i - 1))
                xmlwriter.WriteStartElement(ITR & "IncCYLA")
                xmlwriter.WriteElementString(ITR & "IncOfCurYrUnderThatHead", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(i, 1).Value)))
                xmlwriter.WriteElementString(ITR & "HPlossCurYrSetoff", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "OthSrcLossNoRaceHorseSetoff", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(i, 3).Value)))
                xmlwriter.WriteElementString(ITR & "IncOfCurYrAfterSetOff", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                xmlwriter.WriteEndElement()
            End If

        Next
        ' Row 0 supplies the current-year loss totals, row 12 the total set off and row 13 the
        ' loss left after set-off, each from columns 2 and 3.
        xmlwriter.WriteStartElement(ITR & "TotalCurYr")
        xmlwriter.WriteElementString(ITR & "TotHPlossCurYr", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(0, 2).Value)))
        xmlwriter.WriteElementString(ITR & "TotOthSrcLossNoRaceHorse", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(0, 3).Value)))
        xmlwriter.WriteEndElement()

        xmlwriter.WriteStartElement(ITR & "TotalLossSetOff")
        xmlwriter.WriteElementString(ITR & "TotHPlossCurYrSetoff", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(12, 2).Value)))
        xmlwriter.WriteElementString(ITR & "TotOthSrcLossNoRaceHorseSetoff", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(12, 3).Value)))
        xmlwriter.WriteEndElement()

        xmlwriter.WriteStartElement(ITR & "LossRemAftSetOff")
        xmlwriter.WriteElementString(ITR & "BalHPlossCurYrAftSetoff", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value)))
        xmlwriter.WriteElementString(ITR & "BalOthSrcLossNoRaceHorseAftSetoff", CStr(Val(sprCurrYearSetoff_Sheet1.Cells(13, 3).Value)))
        xmlwriter.WriteEndElement()
        ' Closes ScheduleCYLA after the three total blocks.
        xmlwriter.WriteEndElement()

        ' Same head list, but the brought-forward grid is indexed from 0: row i holds head
        ' SrcSalBFLA(i), so rows 0 to 10 are heads, row 11 column 2 is the total set off and row
        ' 12 column 3 is the income after both set-offs.
        Dim SrcSalBFLA() As String = New String() {"Salary", "HP", "STCG15Per", "STCG30Per", "STCGAppRate", "STCGDTAARate", "LTCG10Per", "LTCG20Per", "LTCGDTAARate", "OthSrcExclRaceHorse", "OthSrcRaceHorse"}
        xmlwriter.WriteStartElement(ITR & "ScheduleBFLA")
        For i = 0 To SrcSalBFLA.Length - 1
            ' The Salary and OthSrcExclRaceHorse heads omit the brought-forward set-off column 2;
            ' all other heads write columns 1 to 3.
            If SrcSalBFLA(i) = "Salary" Or SrcSalBFLA(i) = "OthSrcExclRaceHorse" Then
                xmlwriter.WriteStartElement(ITR & SrcSalBFLA(i))
                xmlwriter.WriteStartElement(ITR & "IncBFLA")
                xmlwriter.WriteElementString(ITR & "IncOfCurYrUndHeadFromCYLA", CStr(Val(sprSetoffBfLosses_Sheet1.Cells(i, 1).Value)))
                xmlwriter.WriteElementString(ITR & "IncOfCurYrAfterSetOffBFLosses", CStr(Val(sprSetoffBfLosses_Sheet1.Cells(i, 3).Value)))
                xmlwriter.WriteEndElement()
                xmlwriter.WriteEndElement()
            Else
                xmlwriter.WriteStartElement(ITR & SrcSalBFLA(i))
                xmlwriter.WriteStartElement(ITR & "IncBFLA")
                xmlwriter.WriteElementString(ITR & "IncOfCurYrUndHeadFromCYLA", CStr(Val(sprSetoffBfLosses_Sheet1.Cells(i, 1).Value)))
                xmlwriter.WriteElementString(ITR & "BFlossPrevYrUndSameHeadSetoff", CStr(Val(sprSetoffBfLosses_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "IncOfCurYrAfterSetOffBFLosses", CStr(Val(sprSetoffBfLosses_Sheet1.Cells(i, 3).Value)))
                xmlwriter.WriteEndElement()
                xmlwriter.WriteEndElement()
            End If
        Next

        xmlwriter.WriteStartElement(ITR & "TotalBFLossSetOff")
        xmlwriter.WriteElementString(ITR & "TotBFLossSetoff", CStr(Val(sprSetoffBfLosses_Sheet1.Cells(11, 2).Value)))
        xmlwriter.WriteEndElement()

        xmlwriter.WriteElementString(ITR & "IncomeOfCurrYrAftCYLABFLA", CStr(Val(sprSetoffBfLosses_Sheet1.Cells(12, 3).Value)))
        ' Closes ScheduleBFLA.
        xmlwriter.WriteEndElement()

        ' The carried-forward loss schedule is always written, unlike the two deduction schedules
        ' below, which depend on their totals.
        GenerateScheduleCFL(xmlwriter, ITR)

        ' Val of the total must be strictly positive; blank, zero or negative text skips Chapter
        ' VI-A entirely.
        If Val(txtTotalDeduction.Text) > 0 Then GenerateScheduleVIA(xmlwriter, ITR)

        ' The 80G schedule is written if either the donation total or the eligible total is
        ' positive.
        If Val(txtTotalDonations.Text) > 0 Or Val(txtTotalElgDonation.Text) > 0 Then GenerateSchedule80G(xmlwriter, ITR)

        ' Donation rows use columns 0 to 10 in order: clause, donee name, address, city, state,
        ' pin, PAN, cash amount, other-mode amount, total and eligible amount. Text cells here are
        ' written without trimming, and PinCode is always written even when blank.
        If spr80GGA_Sheet1.NonEmptyRowCount > 0 Then
            xmlwriter.WriteStartElement(ITR & "Schedule80GGA")
            For i = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
                xmlwriter.WriteStartElement(ITR & "DonationDtlsSciRsrchRuralDev")
                xmlwriter.WriteElementString(ITR & "RelevantClauseUndrDedClaimed", CStr(spr80GGA_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "NameOfDonee", spr80GGA_Sheet1.Cells(i, 1).Text)
                xmlwriter.WriteStartElement(ITR & "AddressDetail")
                xmlwriter.WriteElementString(ITR & "AddrDetail", spr80GGA_Sheet1.Cells(i, 2).Text)
                xmlwriter.WriteElementString(ITR & "CityOrTownOrDistrict", spr80GGA_Sheet1.Cells(i, 3).Text)
                xmlwriter.WriteElementString(ITR & "StateCode", EncodeState(spr80GGA_Sheet1.Cells(i, 4).Text))
                xmlwriter.WriteElementString(ITR & "PinCode", spr80GGA_Sheet1.Cells(i, 5).Text)
                xmlwriter.WriteEndElement()
                xmlwriter.WriteElementString(ITR & "DoneePAN", spr80GGA_Sheet1.Cells(i, 6).Text)
                xmlwriter.WriteElementString(ITR & "DonationAmtCash", CStr(Val(spr80GGA_Sheet1.Cells(i, 7).Value)))
                xmlwriter.WriteElementString(ITR & "DonationAmtOtherMode", CStr(Val(spr80GGA_Sheet1.Cells(i, 8).Value)))
                xmlwriter.WriteElementString(ITR & "DonationAmt", CStr(Val(spr80GGA_Sheet1.Cells(i, 9).Value)))
                xmlwriter.WriteElementString(ITR & "EligibleDonationAmt", CStr(Val(spr80GGA_Sheet1.Cells(i, 10).Value)))
                xmlwriter.WriteEndElement()
            Next
            xmlwriter.WriteElementString(ITR & "TotalDonationAmtCash80GGA", CStr(Val(txt80GGACash.Text)))
            xmlwriter.WriteElementString(ITR & "TotalDonationAmtOtherMode80GGA", CStr(Val(txt80GGAOthMode.Text)))
            xmlwriter.WriteElementString(ITR & "TotalDonationsUs80GGA", CStr(Val(txt80GGADonation.Text)))
            xmlwriter.WriteElementString(ITR & "TotalEligibleDonationAmt80GGA", CStr(Val(txt80GGAEligibleDon.Text)))
            xmlwriter.WriteEndElement()
        End If

        ' The AMT schedule is written unconditionally; blank boxes become 0.
        xmlwriter.WriteStartElement(ITR & "ScheduleAMT")
        xmlwriter.WriteElementString(ITR & "TotalIncItemPartBTI", CStr(Val(txtAMTTotInc.Text)))
        xmlwriter.WriteElementString(ITR & "DeductionClaimUndrAnySec", CStr(Val(txtAMTAdj.Text)))
        xmlwriter.WriteElementString(ITR & "AdjustedUnderSec115JC", CStr(Val(txtAMTTotAdj.Text)))
        xmlwriter.WriteElementString(ITR & "TaxPayableUnderSec115JC", CStr(Val(txtAMTJC.Text)))
        xmlwriter.WriteEndElement()

        ' Rows 0 to 2 of column 5 are the summary figures; the per-year detail rows, the
        ' current-year row 13 and the totals row 14 follow.
        xmlwriter.WriteStartElement(ITR & "ScheduleAMTC")
        xmlwriter.WriteElementString(ITR & "TaxSection115JC", CStr(Val(sprSchAMTC_Sheet1.Cells(0, 5).Value)))
        xmlwriter.WriteElementString(ITR & "TaxOthProvisions", CStr(Val(sprSchAMTC_Sheet1.Cells(1, 5).Value)))
        xmlwriter.WriteElementString(ITR & "AmtTaxCreditAvailable", CStr(Val(sprSchAMTC_Sheet1.Cells(2, 5).Value)))

        Dim intYear As Integer
        ' The loop writes grid rows 7 to 12 inclusive, giving exactly six ScheduleAMTCDtls
        ' entries; grid rows 3 to 6 are never read here.
        intYear = 7
        While Not intYear = 13
            xmlwriter.WriteStartElement(ITR & "ScheduleAMTCDtls")
            xmlwriter.WriteElementString(ITR & "AssYr", Trim(sprSchAMTC_Sheet1.Cells(intYear, 0).Text))
            xmlwriter.WriteElementString(ITR & "Gross", CStr(Val(sprSchAMTC_Sheet1.Cells(intYear, 1).Value)))
            xmlwriter.WriteElementString(ITR & "AmtCreditSetOfEy", CStr(Val(sprSchAMTC_Sheet1.Cells(intYear, 2).Value)))
            xmlwriter.WriteElementString(ITR & "AmtCreditBalBroughtFwd", CStr(Val(sprSchAMTC_Sheet1.Cells(intYear, 3).Value)))
            xmlwriter.WriteElementString(ITR & "AmtCreditUtilized", CStr(Val(sprSchAMTC_Sheet1.Cells(intYear, 4).Value)))
            xmlwriter.WriteElementString(ITR & "BalAmtCreditCarryFwd", CStr(Val(sprSchAMTC_Sheet1.Cells(intYear, 5).Value)))
            xmlwriter.WriteEndElement()
            intYear = intYear + 1
        End While
        ' The current assessment year comes from the shared strAY value, trimmed, rather than from
        ' the grid.
        xmlwriter.WriteElementString(ITR & "CurrAssYr", strAY.Trim)
        xmlwriter.WriteElementString(ITR & "CurrYrAmtCreditFwd", CStr(Val(sprSchAMTC_Sheet1.Cells(13, 1).Value)))
        xmlwriter.WriteElementString(ITR & "CurrYrCreditCarryFwd", CStr(Val(sprSchAMTC_Sheet1.Cells(13, 5).Value)))

        xmlwriter.WriteElementString(ITR & "TotAMTGross", CStr(Val(sprSchAMTC_Sheet1.Cells(14, 1).Value)))
        xmlwriter.WriteElementString(ITR & "TotSetOffEys", CStr(Val(sprSchAMTC_Sheet1.Cells(14, 2).Value)))
        xmlwriter.WriteElementString(ITR & "TotBalBF", CStr(Val(sprSchAMTC_Sheet1.Cells(14, 3).Value)))
        xmlwriter.WriteElementString(ITR & "TotAmtCreditUtilisedCY", CStr(Val(sprSchAMTC_Sheet1.Cells(14, 4).Value)))
        xmlwriter.WriteElementString(ITR & "TotBalAMTCreditCF", CStr(Val(sprSchAMTC_Sheet1.Cells(14, 5).Value)))

        ' TaxSection115JD and AmtLiabilityAvailable are both filled from row 15, column 5.
        xmlwriter.WriteElementString(ITR & "TaxSection115JD", CStr(Val(sprSchAMTC_Sheet1.Cells(15, 5).Value)))

        xmlwriter.WriteElementString(ITR & "AmtLiabilityAvailable", CStr(Val(sprSchAMTC_Sheet1.Cells(15, 5).Value)))

        xmlwriter.WriteEndElement()

        ' One SpecifiedPerson per grid row; the PAN is optional and the head of income is written
        ' from the cell's raw Value.
        If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
            xmlwriter.WriteStartElement(ITR & "ScheduleSPI")
            For i = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
                xmlwriter.WriteStartElement(ITR & "SpecifiedPerson")
                xmlwriter.WriteElementString(ITR & "SpecifiedPersonName", sprMinorIncome_Sheet1.Cells(i, 0).Text.Trim)
                If sprMinorIncome_Sheet1.Cells(i, 1).Text <> "" Then xmlwriter.WriteElementString(ITR & "PANofSpecPerson", sprMinorIncome_Sheet1.Cells(i, 1).Text.Trim)
                xmlwriter.WriteElementString(ITR & "ReltnShip", sprMinorIncome_Sheet1.Cells(i, 2).Text.Trim)
                xmlwriter.WriteElementString(ITR & "AmtIncluded", CStr(Val(sprMinorIncome_Sheet1.Cells(i, 3).Value)))
                xmlwriter.WriteElementString(ITR & "HeadIncIncluded", CStr(sprMinorIncome_Sheet1.Cells(i, 4).Value))
                xmlwriter.WriteEndElement()
            Next
            xmlwriter.WriteEndElement()
        End If


        ' A sixth column is added temporarily as a scratch "written" marker: each fixed lookup
        ' below sets it to "Y" on the row it uses, and the catch-all pass skips marked rows. The
        ' count is set back to 5 once the schedule is written.
        sprIncChargebleIT3_Sheet1.Columns.Count = 6
        blnNewtag = False
        ' ScheduleSI always contains ten fixed entries in a fixed order, each either the first
        ' grid row whose column 0 text exactly equals a given label, or a placeholder with a fixed
        ' code, a fixed rate and zero amounts. Any other row with non-zero tax is appended after
        ' them.
        xmlwriter.WriteStartElement(ITR & "ScheduleSI")

        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' The label test uses the cell's display Text, while SecCode is written from the same
            ' cell's Value, so the code written is whatever the cell stores.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111 - Tax on accumulated balance of recognised PF" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                ' Column 1 is scaled by 100, so a stored rate of 0.15 is written as 15.
                ' SplTaxIncome is added only when saving a return.
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnNewtag = True
                ' Exit For keeps only the first matching row; a second row with the same label
                ' stays unmarked and falls through to the catch-all pass if its tax is non-zero.
                Exit For
            End If
        Next
        ' Used when no row carries this label, so the entry is still present with zero income and
        ' tax.
        If blnNewtag = False Then
            xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
            xmlwriter.WriteElementString(ITR & "SecCode", "1")
            xmlwriter.WriteElementString(ITR & "SplRatePercent", "1")
            xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(0))
            xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(0))
            If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(0))
            xmlwriter.WriteEndElement()
        End If

        blnNewtag = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Same match-or-placeholder pattern for the next label; the Y mark is written into the
            ' sixth column added above.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111A (STCG on shares where STT paid)" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnNewtag = True
                Exit For
            End If
        Next
        If blnNewtag = False Then
            xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
            xmlwriter.WriteElementString(ITR & "SecCode", "1A")
            xmlwriter.WriteElementString(ITR & "SplRatePercent", "15")
            xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(0))
            xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(0))
            If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(0))
            xmlwriter.WriteEndElement()
        End If

        blnNewtag = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Each lookup rescans every row from the top because rows can appear in any order;
            ' marks left by earlier lookups do not stop a row from being matched here.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 Long term capital gains (with indexing)" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnNewtag = True
                Exit For
            End If
        Next
        If blnNewtag = False Then
            xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
            xmlwriter.WriteElementString(ITR & "SecCode", "21")
            xmlwriter.WriteElementString(ITR & "SplRatePercent", "20")
            xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(0))
            xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(0))
            If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(0))
            xmlwriter.WriteEndElement()
        End If

        blnNewtag = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 proviso Long term capital gains (without indexing)" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                ' Here the mark is set before the element is closed rather than after; the order
                ' makes no difference to the output.
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                xmlwriter.WriteEndElement()
                blnNewtag = True
                Exit For
            End If
        Next
        If blnNewtag = False Then
            xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
            xmlwriter.WriteElementString(ITR & "SecCode", "22")
            xmlwriter.WriteElementString(ITR & "SplRatePercent", "10")
            xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(0))
            xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(0))
            If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(0))
            xmlwriter.WriteEndElement()
        End If

        blnNewtag = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' The label text must match the grid's text exactly, including spacing and
            ' punctuation, or this row is treated as absent and a placeholder is written instead.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112(1)(c)(iii)(Long term capital gains on transfer of unlisted securities in the case of non-residents)" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnNewtag = True
                Exit For
            End If
        Next
        If blnNewtag = False Then
            xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
            xmlwriter.WriteElementString(ITR & "SecCode", "21ciii")
            xmlwriter.WriteElementString(ITR & "SplRatePercent", "10")
            xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(0))
            xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(0))
            If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(0))
            xmlwriter.WriteEndElement()
        End If

        blnNewtag = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112A-LTCG on equity shares/units of equity oriented fund/units of business trust on which STT is paid" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnNewtag = True
                Exit For
            End If
        Next
        If blnNewtag = False Then
            xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
            xmlwriter.WriteElementString(ITR & "SecCode", "2A")
            xmlwriter.WriteElementString(ITR & "SplRatePercent", "10")
            xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(0))
            xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(0))
            If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(0))
            xmlwriter.WriteEndElement()
        End If

        blnNewtag = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Same pattern; a matching row with zero amounts is still written and marked, so it
            ' will not appear again in the catch-all pass.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnNewtag = True
                Exit For
            End If
        Next
        If blnNewtag = False Then
            xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
            xmlwriter.WriteElementString(ITR & "SecCode", "5BB")
            xmlwriter.WriteElementString(ITR & "SplRatePercent", "30")
            xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(0))
            xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(0))
            If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(0))
            xmlwriter.WriteEndElement()
        End If

        blnNewtag = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115AD(1)(ii) -STCG (other than on equity share or equity oriented mutual fund referred to in section 111A) by an FII" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnNewtag = True
                Exit For
            End If
        Next
        If blnNewtag = False Then
            xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
            xmlwriter.WriteElementString(ITR & "SecCode", "5ADii")
            xmlwriter.WriteElementString(ITR & "SplRatePercent", "30")
            xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(0))
            xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(0))
            If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(0))
            xmlwriter.WriteEndElement()
        End If

        blnNewtag = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "Proviso to 115AD(iii)" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnNewtag = True
                Exit For
            End If
        Next
        If blnNewtag = False Then
            xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
            xmlwriter.WriteElementString(ITR & "SecCode", "5ADiiiP")
            xmlwriter.WriteElementString(ITR & "SplRatePercent", "30")
            xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(0))
            xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(0))
            If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(0))
            xmlwriter.WriteEndElement()
        End If

        blnNewtag = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' The three DTAA lookups that follow use placeholders with a rate of 1 instead of a
            ' section rate.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "STCG Chargeable at special rates in India as per DTAA" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnNewtag = True
                Exit For
            End If
        Next
        If blnNewtag = False Then
            xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
            xmlwriter.WriteElementString(ITR & "SecCode", "DTAASTCG")
            xmlwriter.WriteElementString(ITR & "SplRatePercent", "1")
            xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(0))
            xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(0))
            If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(0))
            xmlwriter.WriteEndElement()
        End If

        blnNewtag = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "LTCG Chargeable at special rates in India as per DTAA" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnNewtag = True
                Exit For
            End If
        Next
        If blnNewtag = False Then
            xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
            xmlwriter.WriteElementString(ITR & "SecCode", "DTAALTCG")
            xmlwriter.WriteElementString(ITR & "SplRatePercent", "1")
            xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(0))
            xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(0))
            If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(0))
            xmlwriter.WriteEndElement()
        End If

        blnNewtag = False
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "Other source income chargeable under DTAA rates" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
                sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "Y"
                blnNewtag = True
                Exit For
            End If
        Next
        If blnNewtag = False Then
            xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
            xmlwriter.WriteElementString(ITR & "SecCode", "DTAAOS")
            xmlwriter.WriteElementString(ITR & "SplRatePercent", "1")
            xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(0))
            xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(0))
            If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(0))
            xmlwriter.WriteEndElement()
        End If

        ' Catch-all pass: writes each remaining row whose tax in column 3 is non-zero and that no
        ' fixed lookup marked. An unmarked row with zero tax is left out; for example, a row with
        ' an unlisted label and tax 500 is written after the ten fixed entries.
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If Not Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value) = 0 And sprIncChargebleIT3_Sheet1.Cells(i, 5).Text = "" Then
                xmlwriter.WriteStartElement(ITR & "SplCodeRateTax")
                xmlwriter.WriteElementString(ITR & "SecCode", CStr(sprIncChargebleIT3_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "SplRatePercent", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 1).Value) * 100))
                xmlwriter.WriteElementString(ITR & "SplRateInc", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "SplRateIncTax", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)))
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "SplTaxIncome", CStr(Val(sprIncChargebleIT3_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
            End If
        Next
        ' Restores the grid's five columns, discarding the Y marks so the next call starts with no
        ' row marked.
        sprIncChargebleIT3_Sheet1.Columns.Count = 5
        ' The schedule total comes from the summary box, not from summing the entries written
        ' above.
        xmlwriter.WriteElementString(ITR & "TotSplRateIncTax", CStr(Val(txtSITAXTotal.Text)))
        xmlwriter.WriteEndElement()

        ' The exempt-income schedule is always written, even when every box is blank.
        xmlwriter.WriteStartElement(ITR & "ScheduleEI")
        xmlwriter.WriteElementString(ITR & "InterestInc", CStr(Val(txtInterestExmptIncome.Text)))
        xmlwriter.WriteElementString(ITR & "DividendInc", CStr(Val(txtDividendExmptIncome.Text)))
        xmlwriter.WriteElementString(ITR & "GrossAgriRecpt", CStr(Val(txtNetAgriIncome.Text)))
        xmlwriter.WriteElementString(ITR & "ExpIncAgri", CStr(Val(txtExpenditureIncome.Text)))
        xmlwriter.WriteElementString(ITR & "UnabAgriLossPrev8", CStr(Val(txtUnabsorbedAgriIncome.Text)))
        xmlwriter.WriteElementString(ITR & "NetAgriIncOrOthrIncRule7", CStr(Val(txtGrossAgri.Text)))

        ' Agricultural land details are optional; columns 0 to 4 supply the district, pin code,
        ' land measure and the owned and irrigated flags, which are written from their raw cell
        ' values.
        If sprEIagri_Sheet1.NonEmptyRowCount > 0 Then
            xmlwriter.WriteStartElement(ITR & "ExcNetAgriInc")
            For i = 0 To sprEIagri_Sheet1.NonEmptyRowCount - 1
                xmlwriter.WriteStartElement(ITR & "ExcNetAgriIncDtls")

                xmlwriter.WriteElementString(ITR & "NameOfDistrict", sprEIagri_Sheet1.Cells(i, 0).Text)
                xmlwriter.WriteElementString(ITR & "PinCode", sprEIagri_Sheet1.Cells(i, 1).Text)
                xmlwriter.WriteElementString(ITR & "MeasurementOfLand", CStr(Val(sprEIagri_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "AgriLandOwnedFlag", CStr(sprEIagri_Sheet1.Cells(i, 3).Value))
                xmlwriter.WriteElementString(ITR & "AgriLandIrrigatedFlag", CStr(sprEIagri_Sheet1.Cells(i, 4).Value))
                xmlwriter.WriteEndElement()
            Next
            xmlwriter.WriteEndElement()
        End If

        ' Column 0 supplies the nature code, column 2 the free-text description and column 1 the
        ' amount; the description is always written here, even when blank.
        If sprOtherExemptDetails_Sheet1.NonEmptyRowCount > 0 Then
            xmlwriter.WriteStartElement(ITR & "OthersInc")
            For i = 0 To sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                xmlwriter.WriteStartElement(ITR & "OthersIncDtls")
                xmlwriter.WriteElementString(ITR & "NatureDesc", CStr(sprOtherExemptDetails_Sheet1.Cells(i, 0).Value))
                xmlwriter.WriteElementString(ITR & "OthNatOfInc", sprOtherExemptDetails_Sheet1.Cells(i, 2).Text.Trim)
                xmlwriter.WriteElementString(ITR & "OthAmount", CStr(Val(sprOtherExemptDetails_Sheet1.Cells(i, 1).Value)))
                xmlwriter.WriteEndElement()
            Next
            xmlwriter.WriteEndElement()
        End If
        xmlwriter.WriteElementString(ITR & "Others", CStr(Val(txtOtherExemptIncome.Text)))
        ' One detail entry per DTAA row, from columns 0 to 6; the head of income and the TRC flag
        ' are written from raw cell values.
        If sprEmtDTAA_Sheet1.NonEmptyRowCount > 0 Then
            xmlwriter.WriteStartElement(ITR & "IncNotChrgblAsPerDTAA")
            For i = 0 To sprEmtDTAA_Sheet1.NonEmptyRowCount - 1
                xmlwriter.WriteStartElement(ITR & "IncNotChrgblAsPerDTAADtls")
                xmlwriter.WriteElementString(ITR & "AmountOfIncome", CStr(Val(sprEmtDTAA_Sheet1.Cells(i, 0).Value)))
                xmlwriter.WriteElementString(ITR & "NatureOfIncome", sprEmtDTAA_Sheet1.Cells(i, 1).Text.Trim)
                xmlwriter.WriteElementString(ITR & "CountryName", sprEmtDTAA_Sheet1.Cells(i, 2).Text)
                xmlwriter.WriteElementString(ITR & "CountryCode", sprEmtDTAA_Sheet1.Cells(i, 3).Text)
                xmlwriter.WriteElementString(ITR & "ArticleOfDTAA", sprEmtDTAA_Sheet1.Cells(i, 4).Text)
                xmlwriter.WriteElementString(ITR & "HeadOfIncome", CStr(sprEmtDTAA_Sheet1.Cells(i, 5).Value))
                xmlwriter.WriteElementString(ITR & "TRCFlag", CStr(sprEmtDTAA_Sheet1.Cells(i, 6).Value))
                xmlwriter.WriteEndElement()
            Next
            xmlwriter.WriteEndElement()
        End If
        xmlwriter.WriteElementString(ITR & "IncNotChrgblToTax", CStr(Val(txtExemptDTAA.Text)))
        xmlwriter.WriteElementString(ITR & "PassThrIncNotChrgblTax", CStr(Val(txtExemptPass.Text)))
        xmlwriter.WriteElementString(ITR & "TotalExemptInc", CStr(Val(txtISchEITotal.Text)))
        xmlwriter.WriteEndElement()


        ' Pass-through rows are grouped by the business PAN in column 1, using column 6 as a
        ' scratch mark. An outer row starts a new entity only if its mark is blank; every inner
        ' scan starts at that row and marks each row it consumes, so later rows with the same PAN
        ' join the first entity. For example, rows 0 (PAN X, House Property), 1 (PAN Y, Other
        ' Sources) and 2 (PAN X, Long Term Capital Gain) produce X from rows 0 and 2, then Y from
        ' row 1, and row 2 is skipped.
        If sprPTI_Sheet1.NonEmptyRowCount > 0 Then
            Dim strPan As String = ""
            ' Used as a 0/1 flag telling whether any row of the current category was found, so a
            ' zero-valued element can be written when none was.
            Dim Income As Int16 = 0

            xmlwriter.WriteStartElement(ITR & "SchedulePTI")
            For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
                strPan = Trim(sprPTI_Sheet1.Cells(i, 1).Text)
                If sprPTI_Sheet1.Cells(i, 6).Text = "" Then
                    xmlwriter.WriteStartElement(ITR & "SchedulePTIDtls")
                    xmlwriter.WriteElementString(ITR & "BusinessName", sprPTI_Sheet1.Cells(i, 0).Text.Trim)
                    xmlwriter.WriteElementString(ITR & "BusinessPAN", sprPTI_Sheet1.Cells(i, 1).Text)
                    Income = 0
                    ' Only rows whose column 2 text is exactly "House Property" count here;
                    ' several such rows for the same PAN produce several IncFromHP elements.
                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "House Property" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            Income = 1
                            xmlwriter.WriteStartElement(ITR & "IncFromHP")
                            xmlwriter.WriteElementString(ITR & "AmountOfInc", CStr(Val(sprPTI_Sheet1.Cells(j, 4).Value)))
                            xmlwriter.WriteElementString(ITR & "TDSAmount", CStr(Val(sprPTI_Sheet1.Cells(j, 5).Value)))
                            xmlwriter.WriteEndElement()
                        End If
                    Next
                    ' Each entity always gets IncFromHP, ShortTermCG, LongTermCG, Sec23FBB and
                    ' IncOthSrc, with zeros when no row of that kind exists.
                    If Income = 0 Then
                        xmlwriter.WriteStartElement(ITR & "IncFromHP")
                        xmlwriter.WriteElementString(ITR & "AmountOfInc", CStr(0))
                        xmlwriter.WriteElementString(ITR & "TDSAmount", CStr(0))
                        xmlwriter.WriteEndElement()
                    End If
                    Income = 0
                    ' CapitalGainsPTI wraps both the short-term and the long-term entries and is
                    ' closed only after the long-term scan.
                    xmlwriter.WriteStartElement(ITR & "CapitalGainsPTI")
                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "Short Term Capital Gain" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            Income = 1
                            xmlwriter.WriteStartElement(ITR & "ShortTermCG")
                            xmlwriter.WriteElementString(ITR & "AmountOfInc", CStr(Val(sprPTI_Sheet1.Cells(j, 4).Value)))
                            xmlwriter.WriteElementString(ITR & "TDSAmount", CStr(Val(sprPTI_Sheet1.Cells(j, 5).Value)))
                            xmlwriter.WriteEndElement()
                        End If
                    Next
                    If Income = 0 Then
                        xmlwriter.WriteStartElement(ITR & "ShortTermCG")
                        xmlwriter.WriteElementString(ITR & "AmountOfInc", CStr(0))
                        xmlwriter.WriteElementString(ITR & "TDSAmount", CStr(0))
                        xmlwriter.WriteEndElement()
                    End If
                    Income = 0

                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "Long Term Capital Gain" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            Income = 1
                            xmlwriter.WriteStartElement(ITR & "LongTermCG")
                            xmlwriter.WriteElementString(ITR & "AmountOfInc", CStr(Val(sprPTI_Sheet1.Cells(j, 4).Value)))
                            xmlwriter.WriteElementString(ITR & "TDSAmount", CStr(Val(sprPTI_Sheet1.Cells(j, 5).Value)))
                            xmlwriter.WriteEndElement()
                        End If
                    Next
                    If Income = 0 Then
                        xmlwriter.WriteStartElement(ITR & "LongTermCG")
                        xmlwriter.WriteElementString(ITR & "AmountOfInc", CStr(0))
                        xmlwriter.WriteElementString(ITR & "TDSAmount", CStr(0))
                        xmlwriter.WriteEndElement()
                    End If
                    xmlwriter.WriteEndElement()

                    ' IncClmdPTI wraps Sec23FBB and the section B and section C exempt details,
                    ' and is closed after both of those scans.
                    xmlwriter.WriteStartElement(ITR & "IncClmdPTI")
                    Income = 0
                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "Sec23FBB" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            Income = 1
                            xmlwriter.WriteStartElement(ITR & "Sec23FBB")
                            xmlwriter.WriteElementString(ITR & "AmountOfInc", CStr(Val(sprPTI_Sheet1.Cells(j, 4).Value)))
                            xmlwriter.WriteElementString(ITR & "TDSAmount", CStr(Val(sprPTI_Sheet1.Cells(j, 5).Value)))
                            xmlwriter.WriteEndElement()
                        End If
                    Next
                    If Income = 0 Then
                        xmlwriter.WriteStartElement(ITR & "Sec23FBB")
                        xmlwriter.WriteElementString(ITR & "AmountOfInc", CStr(0))
                        xmlwriter.WriteElementString(ITR & "TDSAmount", CStr(0))
                        xmlwriter.WriteEndElement()
                    End If
                    ' Section B and section C exempt details get no placeholder: with no matching
                    ' rows nothing is written. Column 3 supplies the section code.
                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "SectionBIncomeExmptDetails" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            xmlwriter.WriteStartElement(ITR & "SecBIncExmptDtl")
                            xmlwriter.WriteElementString(ITR & "SectionCode", sprPTI_Sheet1.Cells(j, 3).Text)
                            xmlwriter.WriteStartElement(ITR & "SecBCIncExmptDtl")
                            xmlwriter.WriteElementString(ITR & "AmountOfInc", CStr(Val(sprPTI_Sheet1.Cells(j, 4).Value)))
                            xmlwriter.WriteElementString(ITR & "TDSAmount", CStr(Val(sprPTI_Sheet1.Cells(j, 5).Value)))
                            xmlwriter.WriteEndElement()
                            xmlwriter.WriteEndElement()
                        End If
                    Next
                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "SectionCIncomeExmptDetails" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            xmlwriter.WriteStartElement(ITR & "SecCIncExmptDtl")
                            xmlwriter.WriteElementString(ITR & "SectionCode", sprPTI_Sheet1.Cells(j, 3).Text)
                            xmlwriter.WriteStartElement(ITR & "SecBCIncExmptDtl")
                            xmlwriter.WriteElementString(ITR & "AmountOfInc", CStr(Val(sprPTI_Sheet1.Cells(j, 4).Value)))
                            xmlwriter.WriteElementString(ITR & "TDSAmount", CStr(Val(sprPTI_Sheet1.Cells(j, 5).Value)))
                            xmlwriter.WriteEndElement()
                            xmlwriter.WriteEndElement()
                        End If
                    Next
                    xmlwriter.WriteEndElement()

                    Income = 0
                    For j = i To sprPTI_Sheet1.NonEmptyRowCount - 1
                        If strPan = sprPTI_Sheet1.Cells(j, 1).Text And sprPTI_Sheet1.Cells(j, 2).Text = "Other Sources" Then
                            sprPTI_Sheet1.Cells(j, 6).Text = "a"
                            Income = 1
                            xmlwriter.WriteStartElement(ITR & "IncOthSrc")
                            xmlwriter.WriteElementString(ITR & "AmountOfInc", CStr(Val(sprPTI_Sheet1.Cells(j, 4).Value)))
                            xmlwriter.WriteElementString(ITR & "TDSAmount", CStr(Val(sprPTI_Sheet1.Cells(j, 5).Value)))
                            xmlwriter.WriteEndElement()
                        End If
                    Next
                    If Income = 0 Then
                        xmlwriter.WriteStartElement(ITR & "IncOthSrc")
                        xmlwriter.WriteElementString(ITR & "AmountOfInc", CStr(0))
                        xmlwriter.WriteElementString(ITR & "TDSAmount", CStr(0))
                        xmlwriter.WriteEndElement()
                    End If
                    ' Closes this entity's SchedulePTIDtls before the outer loop moves on.
                    xmlwriter.WriteEndElement()
                End If
            Next
            xmlwriter.WriteEndElement()
        End If
        ' Clears every scratch mark after the schedule, and also when the grid was empty, where
        ' the loop runs zero times. Without this, a later call would find every row already marked
        ' and write no entities.
        For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            sprPTI_Sheet1.Cells(i, 6).Text = ""
        Next
        ' Foreign-source and foreign-asset schedules are written by a sibling method into the same
        ' writer, before Part B.
        GenerateScheduleFSITRFA5A(xmlwriter, ITR)

        ' Every Part B-TI figure is copied from a text box holding the form's computed result; no
        ' total is recomputed here.
        xmlwriter.WriteStartElement(ITR & "PartB-TI")
        xmlwriter.WriteElementString(ITR & "Salaries", CStr(Val(txtSalIncome.Text)))
        xmlwriter.WriteElementString(ITR & "IncomeFromHP", CStr(Val(txtHPIncome.Text)))

        ' CapGain wraps ShortTerm and LongTerm, which are each closed before TotalCapGains is
        ' written inside CapGain.
        xmlwriter.WriteStartElement(ITR & "CapGain")
        xmlwriter.WriteStartElement(ITR & "ShortTerm")
        xmlwriter.WriteElementString(ITR & "ShortTerm15Per", CStr(Val(txtSTCG15Per.Text)))
        xmlwriter.WriteElementString(ITR & "ShortTerm30Per", CStr(Val(txtSTCG30Per.Text)))
        xmlwriter.WriteElementString(ITR & "ShortTermAppRate", CStr(Val(txtSTCGAppRate.Text)))
        xmlwriter.WriteElementString(ITR & "ShortTermSplRateDTAA", CStr(Val(txtSTCGSpecialRateDTAA.Text)))
        xmlwriter.WriteElementString(ITR & "TotalShortTerm", CStr(Val(txtTotalSTCG.Text)))
        xmlwriter.WriteEndElement()
        xmlwriter.WriteStartElement(ITR & "LongTerm")
        xmlwriter.WriteElementString(ITR & "LongTerm10Per", CStr(Val(txtLTCG10Per.Text)))
        xmlwriter.WriteElementString(ITR & "LongTerm20Per", CStr(Val(txtLTCG20Per.Text)))
        xmlwriter.WriteElementString(ITR & "LongTermSplRateDTAA", CStr(Val(txtLTCGSpecialRateDTAA.Text)))
        xmlwriter.WriteElementString(ITR & "TotalLongTerm", CStr(Val(txtLTCG.Text)))

        xmlwriter.WriteEndElement()
        xmlwriter.WriteElementString(ITR & "TotalCapGains", CStr(Val(txtCGIncome.Text)))
        xmlwriter.WriteEndElement()
        ' Other-source income is split into three figures plus their total, all from text boxes.
        xmlwriter.WriteStartElement(ITR & "IncFromOS")
        xmlwriter.WriteElementString(ITR & "OtherSrcThanOwnRaceHorse", CStr(Val(txtOtherIncome.Text)))
        xmlwriter.WriteElementString(ITR & "IncChargblSplRate", CStr(Val(txtIncSplRate.Text)))
        xmlwriter.WriteElementString(ITR & "FromOwnRaceHorse", CStr(Val(txtRaceHorseIncome.Text)))

        xmlwriter.WriteElementString(ITR & "TotIncFromOS", CStr(Val(txtTotalOtherSourceIncome.Text)))
        xmlwriter.WriteEndElement()

        ' The income figures are written in a fixed sequence, from total income through deemed
        ' income.
        xmlwriter.WriteElementString(ITR & "TotalTI", CStr(Val(txtTotal.Text)))
        xmlwriter.WriteElementString(ITR & "CurrentYearLoss", CStr(Val(txtLossesOfCurrentYear.Text)))
        xmlwriter.WriteElementString(ITR & "BalanceAfterSetoffLosses", CStr(Val(txtBalanceAftSetOff.Text)))
        xmlwriter.WriteElementString(ITR & "BroughtFwdLossesSetoff", CStr(Val(txtBfLossesSetOff.Text)))
        xmlwriter.WriteElementString(ITR & "GrossTotalIncome", CStr(Val(txtGrossTotalIncome.Text)))
        xmlwriter.WriteElementString(ITR & "IncChargeTaxSplRate111A112", CStr(Val(txtSplIncome.Text)))
        xmlwriter.WriteElementString(ITR & "DeductionsUnderScheduleVIA", CStr(Val(txtDeductionChapVIA.Text)))
        xmlwriter.WriteElementString(ITR & "TotalIncome", CStr(Val(txtBalanceTotalIncome.Text)))
        xmlwriter.WriteElementString(ITR & "IncChargeableTaxSplRates", CStr(Val(txtSchSITotalIncome.Text)))
        xmlwriter.WriteElementString(ITR & "NetAgricultureIncomeOrOtherIncomeForRate", CStr(Val(txtAgriIncome.Text)))
        xmlwriter.WriteElementString(ITR & "AggregateIncome", CStr(Val(txtAggregateIncome.Text)))
        xmlwriter.WriteElementString(ITR & "LossesOfCurrentYearCarriedFwd", CStr(Val(txtLossesOfCrYear.Text)))
        xmlwriter.WriteElementString(ITR & "DeemedIncomeUs115JC", CStr(Val(txtTI115JC.Text)))
        xmlwriter.WriteEndElement()

        ' PartB_TTI stays open through the tax computation, taxes paid, refund and asset flag, and
        ' is closed only after AssetOutIndiaFlag.
        xmlwriter.WriteStartElement(ITR & "PartB_TTI")
        xmlwriter.WriteElementString(ITR & "TaxPayDeemedTotIncUs115JC", CStr(Val(txtdeemedIncome.Text)))
        xmlwriter.WriteElementString(ITR & "Surcharge", CStr(Val(txtDeemedSurcharge.Text)))
        xmlwriter.WriteElementString(ITR & "HealthEduCess", CStr(Val(txtdeemedEducation.Text)))
        xmlwriter.WriteElementString(ITR & "TotalTaxPayablDeemedTotInc", CStr(Val(txtdeemedTax.Text)))
        ' ComputationOfTaxLiability nests TaxPayableOnTI, TaxRelief and IntrstPay, and is closed
        ' after AggregateTaxInterestLiability.
        xmlwriter.WriteStartElement(ITR & "ComputationOfTaxLiability")
        xmlwriter.WriteStartElement(ITR & "TaxPayableOnTI")
        xmlwriter.WriteElementString(ITR & "TaxAtNormalRatesOnAggrInc", CStr(Val(txtNormalRateTax.Text)))
        xmlwriter.WriteElementString(ITR & "TaxAtSpecialRates", CStr(Val(txtSplRateTax.Text)))
        xmlwriter.WriteElementString(ITR & "RebateOnAgriInc", CStr(Val(txtRebate.Text)))
        xmlwriter.WriteElementString(ITR & "TaxPayableOnTotInc", CStr(Val(txtTaxPayableOnTotalIncome.Text)))
        xmlwriter.WriteEndElement()

        xmlwriter.WriteElementString(ITR & "Rebate87A", CStr(Val(txtRebate87A.Text)))
        xmlwriter.WriteElementString(ITR & "TaxPayableOnRebate", CStr(Val(txtTaxPybleOnRebate.Text)))
        xmlwriter.WriteElementString(ITR & "Surcharge25ofSI", CStr(Val(txtSurcharge25per.Text)))
        xmlwriter.WriteElementString(ITR & "SurchargeOnAboveCrore", CStr(Val(txtSurcharge.Text)))
        xmlwriter.WriteElementString(ITR & "TotalSurcharge", CStr(Val(txtTotSurcharge.Text)))
        xmlwriter.WriteElementString(ITR & "EducationCess", CStr(Val(txtEduCess.Text)))
        xmlwriter.WriteElementString(ITR & "GrossTaxLiability", CStr(Val(txtGrossTaxLiability.Text)))
        xmlwriter.WriteElementString(ITR & "GrossTaxPayable", CStr(Val(txtGrossTaxPayable.Text)))
        xmlwriter.WriteElementString(ITR & "CreditUS115JD", CStr(Val(txtTaxPaid115JD.Text)))
        xmlwriter.WriteElementString(ITR & "TaxPayAfterCreditUs115JD", CStr(Val(txtTaxPayable115JD.Text)))
        xmlwriter.WriteStartElement(ITR & "TaxRelief")
        xmlwriter.WriteElementString(ITR & "Section89", CStr(Val(txtRelief89.Text)))
        xmlwriter.WriteElementString(ITR & "Section90", CStr(Val(txtRelief90.Text)))
        xmlwriter.WriteElementString(ITR & "Section91", CStr(Val(txtRelief91.Text)))
        xmlwriter.WriteElementString(ITR & "TotTaxRelief", CStr(Val(txtTotalRelief.Text)))
        xmlwriter.WriteEndElement()
        xmlwriter.WriteElementString(ITR & "NetTaxLiability", CStr(Val(txtNetTaxLiability.Text)))
        xmlwriter.WriteStartElement(ITR & "IntrstPay")
        xmlwriter.WriteElementString(ITR & "IntrstPayUs234A", CStr(Val(txtInt234A.Text)))
        xmlwriter.WriteElementString(ITR & "IntrstPayUs234B", CStr(Val(txtInt234B.Text)))
        xmlwriter.WriteElementString(ITR & "IntrstPayUs234C", CStr(Val(txtInt234C.Text)))
        xmlwriter.WriteElementString(ITR & "LateFilingFee234F", CStr(Val(txtInt234F.Text)))
        xmlwriter.WriteElementString(ITR & "TotalIntrstPay", CStr(Val(txtTotalInterest.Text)))
        xmlwriter.WriteEndElement()
        xmlwriter.WriteElementString(ITR & "AggregateTaxInterestLiability", CStr(Val(txtAggregateLiability.Text)))
        xmlwriter.WriteEndElement()
        ' TaxesPaid lists the four payment kinds and their total; BalTaxPayable sits beside it
        ' inside TaxPaid.
        xmlwriter.WriteStartElement(ITR & "TaxPaid")
        xmlwriter.WriteStartElement(ITR & "TaxesPaid")
        xmlwriter.WriteElementString(ITR & "AdvanceTax", CStr(Val(txtAdvTaxPaid.Text)))
        xmlwriter.WriteElementString(ITR & "TDS", CStr(Val(txtTDSPaid.Text)))
        xmlwriter.WriteElementString(ITR & "TCS", CStr(Val(txtTCSPaid.Text)))
        xmlwriter.WriteElementString(ITR & "SelfAssessmentTax", CStr(Val(txtSATaxPaid.Text)))
        xmlwriter.WriteElementString(ITR & "TotalTaxesPaid", CStr(Val(txtTotalTaxesPaid.Text)))
        xmlwriter.WriteEndElement()
        xmlwriter.WriteElementString(ITR & "BalTaxPayable", CStr(Val(txtTaxPayable.Text)))
        xmlwriter.WriteEndElement()

        ' SchBank'AC Details

        xmlwriter.WriteStartElement(ITR & "Refund")
        xmlwriter.WriteElementString(ITR & "RefundDue", CStr(Val(txtRefund.Text)))

        ' BankAccountDtls holds the domestic accounts first and then the foreign ones, and is
        ' always written even when both grids are empty.
        xmlwriter.WriteStartElement(ITR & "BankAccountDtls")

        For i = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            xmlwriter.WriteStartElement(ITR & "AddtnlBankDetails")
            ' The IFSC code is upper-cased; UseForRefund is "true" only when column 3 reads
            ' exactly "Yes", and "false" for anything else, including blank.
            xmlwriter.WriteElementString(ITR & "IFSCCode", UCase(sprSchBA_Sheet1.Cells(i, 0).Text))
            xmlwriter.WriteElementString(ITR & "BankName", Trim(sprSchBA_Sheet1.Cells(i, 1).Text))
            xmlwriter.WriteElementString(ITR & "BankAccountNo", Trim(sprSchBA_Sheet1.Cells(i, 2).Text))
            xmlwriter.WriteElementString(ITR & "UseForRefund", CStr(IIf(sprSchBA_Sheet1.Cells(i, 3).Text = "Yes", "true", "false")))
            xmlwriter.WriteEndElement()
        Next
        For i = 0 To sprBankForeign_Sheet1.NonEmptyRowCount - 1
            xmlwriter.WriteStartElement(ITR & "ForeignBankDetails")
            xmlwriter.WriteElementString(ITR & "SWIFTCode", sprBankForeign_Sheet1.Cells(i, 0).Text)
            xmlwriter.WriteElementString(ITR & "BankName", sprBankForeign_Sheet1.Cells(i, 1).Text)
            xmlwriter.WriteElementString(ITR & "IBAN", sprBankForeign_Sheet1.Cells(i, 2).Text)
            ' The country code is the second piece of column 3 split on "-", not trimmed, so
            ' "Name-12" gives "12" but "Name - 12" gives " 12"; text with no hyphen gives an empty
            ' code.
            If sprBankForeign_Sheet1.Cells(i, 3).Text.Contains("-") Then
                xmlwriter.WriteElementString(ITR & "CountryCode", Split(sprBankForeign_Sheet1.Cells(i, 3).Text, "-")(1))
            Else
                xmlwriter.WriteElementString(ITR & "CountryCode", "")
            End If

            xmlwriter.WriteEndElement()

        Next
        xmlwriter.WriteEndElement()
        xmlwriter.WriteEndElement()

        ' YES only for the exact text "Yes"; any other selection, including blank, writes NO.
        If cboYNOutsideIndia.Text = "Yes" Then
            xmlwriter.WriteElementString(ITR & "AssetOutIndiaFlag", "YES")
        Else
            xmlwriter.WriteElementString(ITR & "AssetOutIndiaFlag", "NO")
        End If

        xmlwriter.WriteEndElement()

        ' Tax payment rows from the advance-tax grid; PaymentType is added only when saving a
        ' return.
        If sprAdvanceTax_Sheet1.NonEmptyRowCount > 0 Then
            xmlwriter.WriteStartElement(ITR & "ScheduleIT")
            For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                xmlwriter.WriteStartElement(ITR & "TaxPayment")
                If blnSaveReturn = True Then xmlwriter.WriteElementString(ITR & "PaymentType", sprAdvanceTax_Sheet1.Cells(i, 0).Text)
                xmlwriter.WriteElementString(ITR & "BSRCode", sprAdvanceTax_Sheet1.Cells(i, 1).Text.Trim)
                ' The deposit date is written only if column 2 parses as a date under the current
                ' culture; it is then reformatted as year-month-day, and an unparseable date omits
                ' the element.
                If IsDate(sprAdvanceTax_Sheet1.Cells(i, 2).Text) Then
                    xmlwriter.WriteElementString(ITR & "DateDep", Format(CDate(sprAdvanceTax_Sheet1.Cells(i, 2).Text), "yyyy-MM-dd"))
                End If
                xmlwriter.WriteElementString(ITR & "SrlNoOfChaln", sprAdvanceTax_Sheet1.Cells(i, 3).Text.Trim)
                xmlwriter.WriteElementString(ITR & "Amt", CStr(Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)))
                xmlwriter.WriteEndElement()
            Next
            xmlwriter.WriteElementString(ITR & "TotalTaxPayments", CStr(Val(txtTotalAdvanceTax.Text)))
            xmlwriter.WriteEndElement()
        End If
        ' One TDSonSalary entry per row, with TAN and name in columns 0 and 1 and the amounts in
        ' columns 2 and 3.
        If sprTDS16_Sheet1.NonEmptyRowCount > 0 Then
            xmlwriter.WriteStartElement(ITR & "ScheduleTDS1")
            For i = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
                xmlwriter.WriteStartElement(ITR & "TDSonSalary")
                xmlwriter.WriteStartElement(ITR & "EmployerOrDeductorOrCollectDetl")
                xmlwriter.WriteElementString(ITR & "TAN", sprTDS16_Sheet1.Cells(i, 0).Text.Trim)
                xmlwriter.WriteElementString(ITR & "EmployerOrDeductorOrCollecterName", sprTDS16_Sheet1.Cells(i, 1).Text.Trim)
                xmlwriter.WriteEndElement()
                xmlwriter.WriteElementString(ITR & "IncChrgSal", CStr(Val(sprTDS16_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "TotalTDSSal", CStr(Val(sprTDS16_Sheet1.Cells(i, 3).Value)))
                xmlwriter.WriteEndElement()
            Next
            xmlwriter.WriteElementString(ITR & "TotalTDSonSalaries", CStr(Val(txtTotalTDS16.Text)))
            xmlwriter.WriteEndElement()
        End If

        ' TDSCreditName is only the first character of column 0's text, or empty when the cell is
        ' blank. Most amount elements below are written only when non-zero; TaxClaimedOwnHands and
        ' AmtCarriedFwd are always written.
        If sprTDS16A_Sheet1.NonEmptyRowCount > 0 Then
            xmlwriter.WriteStartElement(ITR & "ScheduleTDS2")
            For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
                xmlwriter.WriteStartElement(ITR & "TDSOthThanSalaryDtls")
                If sprTDS16A_Sheet1.Cells(i, 0).Text <> "" Then
                    xmlwriter.WriteElementString(ITR & "TDSCreditName", Strings.Left(sprTDS16A_Sheet1.Cells(i, 0).Text, 1))
                Else
                    xmlwriter.WriteElementString(ITR & "TDSCreditName", "")
                End If
                If sprTDS16A_Sheet1.Cells(i, 1).Text.Trim <> "" Then xmlwriter.WriteElementString(ITR & "PANofOtherPerson", sprTDS16A_Sheet1.Cells(i, 1).Text.Trim)
                xmlwriter.WriteElementString(ITR & "TANOfDeductor", sprTDS16A_Sheet1.Cells(i, 2).Text.Trim)
                ' DeductedYr and BroughtFwdTDSAmt are written as a pair and only when the
                ' brought-forward amount in column 4 is non-zero.
                If Val(sprTDS16A_Sheet1.Cells(i, 4).Value) <> 0 Then
                    xmlwriter.WriteElementString(ITR & "DeductedYr", sprTDS16A_Sheet1.Cells(i, 3).Text)
                    xmlwriter.WriteElementString(ITR & "BroughtFwdTDSAmt", CStr(Val(sprTDS16A_Sheet1.Cells(i, 4).Value)))
                End If
                xmlwriter.WriteStartElement(ITR & "TaxDeductCreditDtls")
                If Val(sprTDS16A_Sheet1.Cells(i, 5).Value) <> 0 Then xmlwriter.WriteElementString(ITR & "TaxDeductedOwnHands", CStr(Val(sprTDS16A_Sheet1.Cells(i, 5).Value)))
                If Val(sprTDS16A_Sheet1.Cells(i, 6).Value) <> 0 Then xmlwriter.WriteElementString(ITR & "TaxDeductedIncome", CStr(Val(sprTDS16A_Sheet1.Cells(i, 6).Value)))
                If Val(sprTDS16A_Sheet1.Cells(i, 7).Value) <> 0 Then xmlwriter.WriteElementString(ITR & "TaxDeductedTDS", CStr(Val(sprTDS16A_Sheet1.Cells(i, 7).Value)))
                xmlwriter.WriteElementString(ITR & "TaxClaimedOwnHands", CStr(Val(sprTDS16A_Sheet1.Cells(i, 8).Value)))
                If Val(sprTDS16A_Sheet1.Cells(i, 9).Value) <> 0 Then xmlwriter.WriteElementString(ITR & "TaxClaimedIncome", CStr(Val(sprTDS16A_Sheet1.Cells(i, 9).Value)))
                If Val(sprTDS16A_Sheet1.Cells(i, 10).Value) <> 0 Then xmlwriter.WriteElementString(ITR & "TaxClaimedTDS", CStr(Val(sprTDS16A_Sheet1.Cells(i, 10).Value)))

                If sprTDS16A_Sheet1.Cells(i, 11).Text <> "" Then
                    xmlwriter.WriteElementString(ITR & "TaxClaimedSpouseOthPrsnPAN", sprTDS16A_Sheet1.Cells(i, 11).Text)
                End If
                xmlwriter.WriteEndElement()
                ' GrossAmount and HeadOfIncome are written as a pair, gated on column 12 being
                ' non-zero.
                If Val(sprTDS16A_Sheet1.Cells(i, 12).Value) <> 0 Then
                    xmlwriter.WriteElementString(ITR & "GrossAmount", CStr(Val(sprTDS16A_Sheet1.Cells(i, 12).Value)))
                    xmlwriter.WriteElementString(ITR & "HeadOfIncome", CStr(sprTDS16A_Sheet1.Cells(i, 13).Value))
                End If

                xmlwriter.WriteElementString(ITR & "AmtCarriedFwd", CStr(Val(sprTDS16A_Sheet1.Cells(i, 14).Value)))
                xmlwriter.WriteEndElement()

            Next
            xmlwriter.WriteElementString(ITR & "TotalTDSonOthThanSals", CStr(Val(txtTDS16A.Text)))
            xmlwriter.WriteEndElement()
        End If

        ' Same row layout as ScheduleTDS2, except column 2 holds the buyer or tenant PAN instead
        ' of the deductor TAN.
        If sprTDS26QB_Sheet1.NonEmptyRowCount > 0 Then
            xmlwriter.WriteStartElement(ITR & "ScheduleTDS3")
            For i = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
                xmlwriter.WriteStartElement(ITR & "TDS3onOthThanSalDtls")
                If sprTDS26QB_Sheet1.Cells(i, 0).Text <> "" Then
                    xmlwriter.WriteElementString(ITR & "TDSCreditName", Strings.Left(sprTDS26QB_Sheet1.Cells(i, 0).Text, 1))
                Else
                    xmlwriter.WriteElementString(ITR & "TDSCreditName", "")
                End If
                If sprTDS26QB_Sheet1.Cells(i, 1).Text.Trim <> "" Then xmlwriter.WriteElementString(ITR & "PANofOtherPerson", sprTDS26QB_Sheet1.Cells(i, 1).Text.Trim)
                xmlwriter.WriteElementString(ITR & "PANOfBuyerTenant", sprTDS26QB_Sheet1.Cells(i, 2).Text.Trim)
                If Val(sprTDS26QB_Sheet1.Cells(i, 4).Value) <> 0 Then
                    xmlwriter.WriteElementString(ITR & "DeductedYr", sprTDS26QB_Sheet1.Cells(i, 3).Text)
                    xmlwriter.WriteElementString(ITR & "BroughtFwdTDSAmt", CStr(Val(sprTDS26QB_Sheet1.Cells(i, 4).Value)))
                End If
                xmlwriter.WriteStartElement(ITR & "TaxDeductCreditDtls")
                If Val(sprTDS26QB_Sheet1.Cells(i, 5).Value) <> 0 Then xmlwriter.WriteElementString(ITR & "TaxDeductedOwnHands", CStr(Val(sprTDS26QB_Sheet1.Cells(i, 5).Value)))
                If Val(sprTDS26QB_Sheet1.Cells(i, 6).Value) <> 0 Then xmlwriter.WriteElementString(ITR & "TaxDeductedIncome", CStr(Val(sprTDS26QB_Sheet1.Cells(i, 6).Value)))
                If Val(sprTDS26QB_Sheet1.Cells(i, 7).Value) <> 0 Then xmlwriter.WriteElementString(ITR & "TaxDeductedTDS", CStr(Val(sprTDS26QB_Sheet1.Cells(i, 7).Value)))
                xmlwriter.WriteElementString(ITR & "TaxClaimedOwnHands", CStr(Val(sprTDS26QB_Sheet1.Cells(i, 8).Value)))
                ' Here the claimed-income amount is written only when strictly positive, so a
                ' negative value is omitted, whereas the neighbouring fields test only for
                ' non-zero.
                If Val(sprTDS26QB_Sheet1.Cells(i, 9).Value) > 0 Then xmlwriter.WriteElementString(ITR & "TaxClaimedIncome", CStr(Val(sprTDS26QB_Sheet1.Cells(i, 9).Value)))
                If Val(sprTDS26QB_Sheet1.Cells(i, 10).Value) <> 0 Then xmlwriter.WriteElementString(ITR & "TaxClaimedTDS", CStr(Val(sprTDS26QB_Sheet1.Cells(i, 10).Value)))

                If sprTDS26QB_Sheet1.Cells(i, 11).Text <> "" Then
                    xmlwriter.WriteElementString(ITR & "TaxClaimedSpouseOthPrsnPAN", sprTDS26QB_Sheet1.Cells(i, 11).Text)
                End If
                xmlwriter.WriteEndElement()
                If Val(sprTDS26QB_Sheet1.Cells(i, 12).Value) <> 0 Then
                    xmlwriter.WriteElementString(ITR & "GrossAmount", CStr(Val(sprTDS26QB_Sheet1.Cells(i, 12).Value)))
                    xmlwriter.WriteElementString(ITR & "HeadOfIncome", CStr(sprTDS26QB_Sheet1.Cells(i, 13).Value))
                End If
                xmlwriter.WriteElementString(ITR & "AmtCarriedFwd", CStr(Val(sprTDS26QB_Sheet1.Cells(i, 14).Value)))
                xmlwriter.WriteEndElement()
            Next
            xmlwriter.WriteElementString(ITR & "TotalTDS3OnOthThanSal", CStr(Val(txtSellerTDS.Text)))
            xmlwriter.WriteEndElement()
        End If

        ' One TCS entry per row, with collector details in columns 0 and 1 and the three amounts
        ' in columns 2 to 4.
        If sprTCS_Sheet1.NonEmptyRowCount > 0 Then
            xmlwriter.WriteStartElement(ITR & "ScheduleTCS")
            For i = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                xmlwriter.WriteStartElement(ITR & "TCS")
                xmlwriter.WriteStartElement(ITR & "EmployerOrDeductorOrCollectDetl")
                xmlwriter.WriteElementString(ITR & "TAN", sprTCS_Sheet1.Cells(i, 0).Text.Trim)
                xmlwriter.WriteElementString(ITR & "EmployerOrDeductorOrCollecterName", sprTCS_Sheet1.Cells(i, 1).Text.Trim)
                xmlwriter.WriteEndElement()
                xmlwriter.WriteElementString(ITR & "TotalTCS", CStr(Val(sprTCS_Sheet1.Cells(i, 2).Value)))
                xmlwriter.WriteElementString(ITR & "AmtTCSClaimedThisYear", CStr(Val(sprTCS_Sheet1.Cells(i, 3).Value)))
                xmlwriter.WriteElementString(ITR & "AmtClaimedBySpouse", CStr(Val(sprTCS_Sheet1.Cells(i, 4).Value)))

                xmlwriter.WriteEndElement()
            Next
            xmlwriter.WriteElementString(ITR & "TotalSchTCS", CStr(Val(txtTotalTCS.Text)))
            xmlwriter.WriteEndElement()
        End If

        ' The verification PAN is trimmed and upper-cased; the name fields are trimmed only.
        xmlwriter.WriteStartElement(ITR & "Verification")
        xmlwriter.WriteStartElement(ITR & "Declaration")
        xmlwriter.WriteElementString(ITR & "AssesseeVerName", txtFullName.Text.Trim)
        xmlwriter.WriteElementString(ITR & "FatherName", txtFatherName.Text.Trim)
        xmlwriter.WriteElementString(ITR & "AssesseeVerPAN", UCase(txtVerificationPAN.Text.Trim))
        xmlwriter.WriteEndElement()
        ' Capacity is the text before the first hyphen, not trimmed, so a selection like "X - Y"
        ' is written as "X " with its trailing space. Text with no hyphen gives an empty value.
        If cboCapacity.Text.Contains("-") Then
            xmlwriter.WriteElementString(ITR & "Capacity", cboCapacity.Text.Split("-")(0))
        Else
            xmlwriter.WriteElementString(ITR & "Capacity", "")
        End If

        xmlwriter.WriteEndElement()
        ' Closes the ITR2 form element; the root element is still open here.
        xmlwriter.WriteEndElement()

        ' WriteEndDocument closes the still-open root element, so the document is complete before
        ' Close.
        xmlwriter.WriteEndDocument()
        ' Close flushes the buffered output and releases the file, which has to happen before the
        ' file is reopened by the conversion step below.
        xmlwriter.Close()

        ' Runs only on the non-saving path, which is the only path that set filePath to the file
        ' just written.
        If blnSaveReturn <> True Then ConvertXmlToString(filePath, 2)
    End Sub
End Class
