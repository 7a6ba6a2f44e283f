' Builds the Form 10BB JSON return from the values on this form, writes it to disk, then either
' stores it or reports and validates it. GeneratejsonFile fills one Form10BB23MainJson object
' section by section. It copies combo and text box text as it is, turns valid dates into
' yyyy-MM-dd, parses amounts with Val, and turns the filled rows of each grid into list entries
' whose nested address objects are shaped by whether the country cell reads "INDIA-91". After
' Newtonsoft serialization it reads the file back and splices a metadata object in as the first
' JSON property. The blnSave field then picks between handing the file to clsSaveXMLtoDB and the
' interactive path of message, ValidateFile and JsonValidationSW. The file at strFileName is
' written twice, and the second write depends on the text produced by the first.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Text
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports HtmlAgilityPack
Imports System.Data.OleDb
Imports BriteRex.API21
Imports Newtonsoft.Json

Partial Public Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the complete Form 10BB JSON to strFileName. The body runs in a fixed order: the root
    ''' object and its nested objects are created, every section is filled from controls and grids,
    ''' the object is serialized, the metadata block is inserted, and then the file is saved or
    ''' validated. Each nested object or list is assigned before any of its properties are set.
    ''' Reordering those steps would give a NullReferenceException.
    ''' </summary>
    Private Sub GeneratejsonFile(strFileName As String)

        ' Root of the whole document. Every section below is either a property of this object or a
        ' list or nested object hung off it, and nothing is serialized until all sections are
        ' filled.
        Dim objform10bbJson As New BriteRex.API21.FORM10BB23MainWithMetaDataJson.Form10BB23MainJson
        ' CreationInfo must exist before its five properties are set on the next lines. Its values
        ' are fixed literals apart from the creation date, which is taken from the clock when the
        ' method runs.
        objform10bbJson.CreationInfo = New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.CreationinfoJson
        objform10bbJson.CreationInfo.SWVersionNo = "1.0"
        objform10bbJson.CreationInfo.SWCreatedBy = "SWXXXXXXXX"
        objform10bbJson.CreationInfo.JSONCreatedBy = "SWXXXXXXXX"
        ' Format with "yyyy-MM-dd" gives a four-digit year, a two-digit month and a two-digit day
        ' joined by hyphens. All the other dates written by this method use the same pattern,
        ' except the annexure period range.
        objform10bbJson.CreationInfo.JSONCreationDate = Format(Date.Now, "yyyy-MM-dd")
        objform10bbJson.CreationInfo.IntermediaryCity = "Delhi"
        ' Form_Details likewise has to be created before schemaVersion and formVersion can be
        ' assigned; both are constant strings and are not read from the form.
        objform10bbJson.Form_Details = New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.Form_DetailsJson
        objform10bbJson.Form_Details.schemaVersion = "Ver1.8"
        objform10bbJson.Form_Details.formVersion = "Ver1.0"

        ' The same combo text feeds both form10bbnewIorWeVal and, a few lines down,
        ' form10bbnewIorWeAutoFill, so one selection fills two JSON fields.
        objform10bbJson.form10bbnewIorWeVal = cboform10bnewIorWe.Text
        objform10bbJson.form10bbnewFullName = txtform10bnewverName.Text
        ' IsDate guards CDate. An empty or unparseable verification date leaves form10bbnewDate
        ' unassigned instead of throwing. The same guard is repeated for every date on this form.
        If IsDate(txtform10bnewverDate.Text) Then
            objform10bbJson.form10bbnewDate = Format(CDate(txtform10bnewverDate.Text), "yyyy-MM-dd")

        End If
        objform10bbJson.form10bbnewIorWeAutoFill = cboform10bnewIorWe.Text
        objform10bbJson.form10bbnewMyorOurAutoFill = cboautofillmyour.Text
        objform10bbJson.form10bbnewAutoFillA = cboautofillmyour1.Text
        objform10bbJson.form10bbnewAutoFillB = cboform10bnewautofillmyour1.Text
        objform10bbJson.form10bbnewAutoFillC = cboform10bnewmeus.Text
        ' The report list is created and then always receives exactly one entry, which holds the
        ' observation text box. A blank box still produces one entry, with an empty observation.
        objform10bbJson.form10bbnewReportActChild = New List(Of FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewReportActChildJson)

        Dim objform10bbnewReportActChildJson As New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewReportActChildJson


        objform10bbnewReportActChildJson.form10bbnewObesrvation = txtform10bnewtextbook.Text


        objform10bbJson.form10bbnewReportActChild.Add(objform10bbnewReportActChildJson)
        objform10bbJson.form10bbnewAutoFillA = cboautofillmyour3.Text
        objform10bbJson.form10bbnewAutoFillB = cboautofillmyour31.Text
        objform10bbJson.form10bbnewAutoFillC = cbomeusautofill.Text
        ' Only the text before the first hyphen is kept, with surrounding spaces trimmed. "ABC -
        ' Some Name" becomes "ABC". Text without a hyphen is copied whole.
        If cboname.Text.Contains("-") Then
            objform10bbJson.form10bbnewBalSheet = Trim(cboname.Text.Split("-")(0))
        Else
            objform10bbJson.form10bbnewBalSheet = cboname.Text
        End If

        ' Two separate optional dates, the balance sheet date and the income date, go to
        ' DatePrefill and DatePrefill1. Each is set only when its own box holds a parseable date.
        If IsDate(txtform10bnewbalsheeDate.Text) Then
            objform10bbJson.form10bbnewDatePrefill = Format(CDate(txtform10bnewbalsheeDate.Text), "yyyy-MM-dd")

        End If
        If IsDate(txtform10bnewincomeDate.Text) Then
            objform10bbJson.form10bbnewDatePrefill1 = Format(CDate(txtform10bnewincomeDate.Text), "yyyy-MM-dd")
        End If
        ' As with the report list above, this list always holds one element, which wraps the
        ' qualification observation text.
        objform10bbJson.form10bbnewReportActObservation = New List(Of FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewReportActObservationJson)
        Dim objform10bbnewReportActObservationJson As New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewReportActObservationJson
        objform10bbnewReportActObservationJson.form10bbnewObsQualifctn = txtform10bnewtextbook1.Text

        objform10bbJson.form10bbnewReportActObservation.Add(objform10bbnewReportActObservationJson)
        objform10bbJson.form10bbnewAccountantName = Cboform10bnewCaName.Text
        objform10bbJson.form10bbnewMembNumber = txtform10bnewMemberShipNum.Text
        ' Only the firm registration number is trimmed here. The neighbouring accountant fields
        ' are copied with any leading or trailing spaces intact.
        objform10bbJson.form10bbnewFirmRegNumber = Trim(txtform10bnewFirmnum.Text)
        objform10bbJson.form10bbnewAddress = txtCAFirmAddress.Text
        objform10bbJson.form10bbnewIpAddress = txtIPAdd.Text
        objform10bbJson.form10bbnewPlace = txtform10bnewPlace.Text
        If IsDate(txtform10bnewDate.Text) Then
            objform10bbJson.form10bbnewInputDate = Format(CDate(txtform10bnewDate.Text), "yyyy-MM-dd")

        End If
        objform10bbJson.form10bbnewAuditeePan = txtform10bnewPan.Text
        objform10bbJson.form10bbnewAuditeeName = txtform10bnewauditeeName.Text
        ' The assessment year comes from the shared DorraRex.strAY value, not from a control on
        ' this form, so it must be set before this method runs.
        objform10bbJson.form10bbnewAssessmentYear = DorraRex.strAY
        ' The period is written only when both boxes parse as dates. It uses dd-MMM-yyyy and joins
        ' the two parts with the literal "To" and no spaces, for example
        ' "01-Apr-2022To31-Mar-2023". MMM follows the current culture's month abbreviations.
        If IsDate(txtFromdate.Text) And IsDate(txttodate.Text) Then
            objform10bbJson.form10bbnewAnxDate = Format(CDate(txtFromdate.Text), "dd-MMM-yyyy") & "To" & Format(CDate(txttodate.Text), "dd-MMM-yyyy")
        End If

        ' The auditee address is trimmed, and the radio value is reduced to "Y" when the combo
        ' text equals "Yes". Any other text, including an empty selection, gives "N".
        objform10bbJson.form10bbnewAnxAddress = Trim(txtform10bnewauditeeAddress.Text)
        objform10bbJson.form10bbnewAnxRadioBtn = IIf(cbootherAdd.Text = "Yes", "Y", "N")
        objform10bbJson.form10bbnewAddressIfY = txtaddrLine1.Text & txtaddrLine2.Text & txtlocality.Text & txtpostOffice.Text & cboBasicCountry.Text & cboBasicState.Text & txtpincode.Text
        ' The annexure address object is always created, but its fields are filled only when the
        ' radio value above is "Y". Otherwise an empty object is serialized.
        objform10bbJson.form10bbnewAnnexureAddress = New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewAnnexureAddressJson
        If objform10bbJson.form10bbnewAnxRadioBtn = "Y" Then
            ' Val keeps only the leading numeric part of the string returned by GetCountry_Code. A
            ' result with no leading digits becomes 0.
            objform10bbJson.form10bbnewAnnexureAddress.country = Val(DorraRex.GetCountry_Code(cboBasicCountry.Text))
            objform10bbJson.form10bbnewAnnexureAddress.addrLine1 = Trim(txtaddrLine1.Text)
            objform10bbJson.form10bbnewAnnexureAddress.addrLine2 = Trim(txtaddrLine2.Text)
            ' The country text decides the address shape. For "INDIA-91", post office, locality,
            ' district and state come from the SelectedValue of bound combos and the pin code goes
            ' to pincode. For any other country, free-text boxes fill the foreign* fields and the
            ' same pin box goes to zipcode.
            If cboBasicCountry.Text = "INDIA-91" Then
                objform10bbJson.form10bbnewAnnexureAddress.pincode = txtpincode.Text
                objform10bbJson.form10bbnewAnnexureAddress.postOffice = cbopostoffice.SelectedValue
                objform10bbJson.form10bbnewAnnexureAddress.locality = cboarea.SelectedValue
                objform10bbJson.form10bbnewAnnexureAddress.district = cbodistrict.SelectedValue
                objform10bbJson.form10bbnewAnnexureAddress.state = cboBasicState.SelectedValue
            Else
                objform10bbJson.form10bbnewAnnexureAddress.zipcode = txtpincode.Text
                objform10bbJson.form10bbnewAnnexureAddress.foreignPostOffice = Trim(txtpostOffice.Text)
                objform10bbJson.form10bbnewAnnexureAddress.foreignLocality = Trim(txtlocality.Text)
                objform10bbJson.form10bbnewAnnexureAddress.foreignDistrict = Trim(txtdistrict.Text)
                objform10bbJson.form10bbnewAnnexureAddress.foreignState = Trim(txtstate.Text)

            End If
        End If
        ' Only the first character of the auditee type selection is stored; an empty selection
        ' yields an empty string.
        objform10bbJson.form10bbnewAuditeeType = Microsoft.VisualBasic.Left(cboform10bnewAuditeeDropdown.Text, 1)
        objform10bbJson.form10bbnewIfYesSpecify = Trim(txtform10bnewAuditeeOthers.Text)
        objform10bbJson.form10bbnewAnxRadioBtnA = IIf(cboform10bnewLegalRadio.Text = "Yes", "Y", "N")

        ' Fixed caption text for section 9(a), stored in the JSON alongside the data rows.
        objform10bbJson.form10bbnewDetailsOfAuthor9aCSV = "Details of all the Author (s)/ Founder (s)/ Settlor (s)/Trustee (s)/ Members of society/Members of the Governing Council/ Director (s)/ shareholders holding 5% or more of shareholding / Office Bearer (s) of the auditee at any time during the previous year"
        ' The 9(a) list is created only when the grid has rows. With no rows the property is left
        ' unassigned, unlike the application-of-income lists below, which are always created and
        ' so appear even when empty.
        If sprManagement1_Sheet1.NonEmptyRowCount > 0 Then
            objform10bbJson.form10bbnewDetailsOfAuthor9a = New List(Of FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewDetailsOfAuthor9aJson)

            ' Rows are read by index from 0 up to NonEmptyRowCount - 1. Columns are fixed
            ' positions: 0 name, 1 relation, 2 other, 3 percentage, 4 flag, 5 identifier choice, 6
            ' number, 7 change flag, 8 change details, and 9 to 16 the address.
            For i = 0 To sprManagement1_Sheet1.NonEmptyRowCount - 1
                Dim objform10bbnewDetailsOfAuthor9aJson As New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewDetailsOfAuthor9aJson
                objform10bbnewDetailsOfAuthor9aJson.form10bbnewAuthName9a = sprManagement1_Sheet1.Cells(i, 0).Text
                objform10bbnewDetailsOfAuthor9aJson.form10bbnewRelation9a = sprManagement1_Sheet1.Cells(i, 1).Value
                ' The "if other" text is written only when the cell is not blank, so a blank cell
                ' leaves the field unassigned rather than set to an empty string.
                If sprManagement1_Sheet1.Cells(i, 2).Text <> "" Then
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewIfOther9a = sprManagement1_Sheet1.Cells(i, 2).Text
                End If
                objform10bbnewDetailsOfAuthor9aJson.form10bbnewPercentage9a = sprManagement1_Sheet1.Cells(i, 3).Value
                objform10bbnewDetailsOfAuthor9aJson.form10bbnewPanorAadhar9a = sprManagement1_Sheet1.Cells(i, 4).Value
                ' With column 4 equal to "Y", column 5 is mapped as "1" to "P" and "2" to "A". Any
                ' other value leaves IdCode9aY unassigned. With any other flag, the raw column 5
                ' value goes to IdCode9aN unchanged.
                If sprManagement1_Sheet1.Cells(i, 4).Value = "Y" Then
                    If sprManagement1_Sheet1.Cells(i, 5).Value = "1" Then
                        objform10bbnewDetailsOfAuthor9aJson.form10bbnewIdCode9aY = "P"
                    ElseIf sprManagement1_Sheet1.Cells(i, 5).Value = "2" Then
                        objform10bbnewDetailsOfAuthor9aJson.form10bbnewIdCode9aY = "A"
                    End If
                Else
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewIdCode9aN = sprManagement1_Sheet1.Cells(i, 5).Value
                End If
                objform10bbnewDetailsOfAuthor9aJson.form10bbnewUIN9a = sprManagement1_Sheet1.Cells(i, 6).Text
                objform10bbnewDetailsOfAuthor9aJson.form10bbnewAnyChange9a = sprManagement1_Sheet1.Cells(i, 7).Value
                objform10bbnewDetailsOfAuthor9aJson.form10bbnewChangeIfY = sprManagement1_Sheet1.Cells(i, 8).Text
                ' A new address object per row; it must be created before country and the lines
                ' below are assigned.
                objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a = New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9aJson
                objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.country = Val(DorraRex.GetCountry_Code(sprManagement1_Sheet1.Cells(i, 9).Text))
                objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.addrLine1 = sprManagement1_Sheet1.Cells(i, 10).Text
                ' The country cell in column 9 chooses the address shape, as in the annexure
                ' address. Indian rows store numeric codes in postOffice, locality, district and
                ' state, and keep the displayed text in the matching *Name fields.
                If sprManagement1_Sheet1.Cells(i, 9).Text = "INDIA-91" Then
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.addrLine2 = sprManagement1_Sheet1.Cells(i, 11).Text
                    ' Val turns the pin code cell value into a number; an empty cell gives 0.
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.pincode = Val(sprManagement1_Sheet1.Cells(i, 12).Value)
                    ' Each coded column is copied only when its Value is numeric, so a cell with
                    ' non-numeric content contributes only its display text through the *Name
                    ' assignments below.
                    If IsNumeric(sprManagement1_Sheet1.Cells(i, 13).Value) = True Then
                        objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.postOffice = sprManagement1_Sheet1.Cells(i, 13).Value
                    End If
                    If IsNumeric(sprManagement1_Sheet1.Cells(i, 14).Value) = True Then
                        objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.locality = sprManagement1_Sheet1.Cells(i, 14).Value
                    End If

                    If IsNumeric(sprManagement1_Sheet1.Cells(i, 15).Value) = True Then
                        objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.district = sprManagement1_Sheet1.Cells(i, 15).Value
                    End If
                    If IsNumeric(sprManagement1_Sheet1.Cells(i, 16).Value) = True Then
                        ' State is the only coded field in this block passed through Val before
                        ' assignment; the other three take the numeric cell value directly.
                        objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.state = Val(sprManagement1_Sheet1.Cells(i, 16).Value)
                    End If
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.postOfficeName = sprManagement1_Sheet1.Cells(i, 13).Text
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.localityName = sprManagement1_Sheet1.Cells(i, 14).Text
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.districtName = sprManagement1_Sheet1.Cells(i, 15).Text
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.stateName = sprManagement1_Sheet1.Cells(i, 16).Text
                Else
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.zipcode = sprManagement1_Sheet1.Cells(i, 12).Text
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.foreignPostOffice = sprManagement1_Sheet1.Cells(i, 13).Text
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.foreignLocality = sprManagement1_Sheet1.Cells(i, 14).Text
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.foreignDistrict = sprManagement1_Sheet1.Cells(i, 15).Text
                    objform10bbnewDetailsOfAuthor9aJson.form10bbnewDetailsOfAuthAddress9a.foreignState = sprManagement1_Sheet1.Cells(i, 16).Text
                End If
                ' Flat address for the row: columns 9 to 16 joined in order, starting with the
                ' country text and with no separators.
                objform10bbnewDetailsOfAuthor9aJson.form10bbnewAddress9a = sprManagement1_Sheet1.Cells(i, 9).Text + sprManagement1_Sheet1.Cells(i, 10).Text + sprManagement1_Sheet1.Cells(i, 11).Text + sprManagement1_Sheet1.Cells(i, 12).Text + sprManagement1_Sheet1.Cells(i, 13).Text + sprManagement1_Sheet1.Cells(i, 14).Text + sprManagement1_Sheet1.Cells(i, 15).Text + sprManagement1_Sheet1.Cells(i, 16).Text
                objform10bbJson.form10bbnewDetailsOfAuthor9a.Add(objform10bbnewDetailsOfAuthor9aJson)
            Next
        End If
        ' Fixed caption for section 9(b), written like the 9(a) caption above.
        objform10bbJson.form10bbnewDetailsOfAuthor9bCSV = "In case if any of the persons [as mentioned in row 9(a)] is not an individual, then provide the following details of the natural persons who are beneficial owners (5% or more) of such person during the previous year"
        ' As with 9(a), the 9(b) list exists only when the grid has rows. Its column layout is
        ' shifted: 0 person, 1 flag, 2 identifier choice, 3 to 7 details, 8 country, 9 to 15 the
        ' address.
        If sprManagement2_Sheet1.NonEmptyRowCount > 0 Then
            objform10bbJson.form10bbnewDetailsOfAuthor9b = New List(Of FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewDetailsOfAuthor9bJson)

            For i = 0 To sprManagement2_Sheet1.NonEmptyRowCount - 1
                Dim objform10bbnewDetailsOfAuthor9bJson As New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewDetailsOfAuthor9bJson
                objform10bbnewDetailsOfAuthor9bJson.form10bbnewAuthPerson9b = sprManagement2_Sheet1.Cells(i, 0).Text
                objform10bbnewDetailsOfAuthor9bJson.form10bbnewcheckPanAadhar9b = sprManagement2_Sheet1.Cells(i, 1).Value
                ' Same identifier mapping as 9(a): with column 1 equal to "Y", column 2 values "1"
                ' and "2" become "P" and "A". Otherwise column 2 is copied raw into IdCodeN9b.
                If sprManagement2_Sheet1.Cells(i, 1).Value = "Y" Then
                    If sprManagement2_Sheet1.Cells(i, 2).Value = "1" Then
                        objform10bbnewDetailsOfAuthor9bJson.form10bbnewIdCodeY9b = "P"
                    ElseIf sprManagement2_Sheet1.Cells(i, 2).Value = "2" Then
                        objform10bbnewDetailsOfAuthor9bJson.form10bbnewIdCodeY9b = "A"
                    End If
                Else
                    objform10bbnewDetailsOfAuthor9bJson.form10bbnewIdCodeN9b = sprManagement2_Sheet1.Cells(i, 2).Value
                End If

                objform10bbnewDetailsOfAuthor9bJson.form10bbnewChckUIN9b = sprManagement2_Sheet1.Cells(i, 3).Text
                objform10bbnewDetailsOfAuthor9bJson.form10bbnewUserInput9b = sprManagement2_Sheet1.Cells(i, 4).Text
                objform10bbnewDetailsOfAuthor9bJson.form10bbnewPercentge9b = sprManagement2_Sheet1.Cells(i, 5).Value
                objform10bbnewDetailsOfAuthor9bJson.form10bbnewAnyChange9b = sprManagement2_Sheet1.Cells(i, 6).Value
                objform10bbnewDetailsOfAuthor9bJson.form10bbnewChangeIfY9b = sprManagement2_Sheet1.Cells(i, 7).Text
                objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b = New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9bJson
                ' Unlike the 9(a), annexure and 11(a) addresses, the country code here is assigned
                ' without Val, so the value returned by GetCountry_Code is stored as it is.
                objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.country = DorraRex.GetCountry_Code(sprManagement2_Sheet1.Cells(i, 8).Text)
                objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.addrLine1 = sprManagement2_Sheet1.Cells(i, 9).Text
                objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.addrLine2 = sprManagement2_Sheet1.Cells(i, 10).Text

                ' The Indian branch takes the pin code as the raw cell value and keeps the
                ' IsNumeric guard on each coded field, followed by the display texts.
                If sprManagement2_Sheet1.Cells(i, 8).Text = "INDIA-91" Then
                    objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.pincode = sprManagement2_Sheet1.Cells(i, 11).Value
                    If IsNumeric(sprManagement2_Sheet1.Cells(i, 12).Value) = True Then
                        objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.postOffice = sprManagement2_Sheet1.Cells(i, 12).Value
                    End If
                    If IsNumeric(sprManagement2_Sheet1.Cells(i, 13).Value) = True Then
                        objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.locality = sprManagement2_Sheet1.Cells(i, 13).Value
                    End If
                    If IsNumeric(sprManagement2_Sheet1.Cells(i, 14).Value) = True Then
                        objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.district = sprManagement2_Sheet1.Cells(i, 14).Value
                    End If
                    If IsNumeric(sprManagement2_Sheet1.Cells(i, 15).Value) = True Then

                        objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.state = sprManagement2_Sheet1.Cells(i, 15).Value
                    End If
                    objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.postOfficeName = sprManagement2_Sheet1.Cells(i, 12).Text
                    objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.localityName = sprManagement2_Sheet1.Cells(i, 13).Text
                    objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.districtName = sprManagement2_Sheet1.Cells(i, 14).Text
                    objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.stateName = sprManagement2_Sheet1.Cells(i, 15).Text
                Else
                    objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.zipcode = sprManagement2_Sheet1.Cells(i, 11).Text
                    objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.foreignPostOffice = sprManagement2_Sheet1.Cells(i, 12).Text
                    objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.foreignLocality = sprManagement2_Sheet1.Cells(i, 13).Text
                    objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.foreignDistrict = sprManagement2_Sheet1.Cells(i, 14).Text
                    objform10bbnewDetailsOfAuthor9bJson.form10bbnewDetailsOfAuthAddress9b.foreignState = sprManagement2_Sheet1.Cells(i, 15).Text
                End If

                ' The 9(b) flat address joins columns 9 to 15 first and puts the country (column
                ' 8) last, a different order from the 9(a) string.
                objform10bbnewDetailsOfAuthor9bJson.form10bbnewAdress9b = sprManagement2_Sheet1.Cells(i, 9).Text + sprManagement2_Sheet1.Cells(i, 10).Text + sprManagement2_Sheet1.Cells(i, 11).Text + sprManagement2_Sheet1.Cells(i, 12).Text + sprManagement2_Sheet1.Cells(i, 13).Text + sprManagement2_Sheet1.Cells(i, 14).Text + sprManagement2_Sheet1.Cells(i, 15).Text + sprManagement2_Sheet1.Cells(i, 8).Text
                objform10bbJson.form10bbnewDetailsOfAuthor9b.Add(objform10bbnewDetailsOfAuthor9bJson)
            Next
        End If

        ' Section 10 flags use the exact "Yes" test. The 10(ii) date and the 10(iii) flag are
        ' written only when 10(i) is "Yes".
        objform10bbJson.form10bbnewAuditeeBtn = IIf(cbocom10i.Text = "Yes", "Y", "N")
        If cbocom10i.Text = "Yes" Then
            If IsDate(mskDate10ii.Text) Then
                objform10bbJson.form10bbnewAuditeeBtnIfY = Format(CDate(mskDate10ii.Text), "yyyy-MM-dd")
            End If
            objform10bbJson.form10bbnewAuditeeBtnA = IIf(cbocom10iii.Text = "Yes", "Y", "N")
        End If
        ' The 10(iv) date depends only on cbocom10iii reading "Yes" and does not check 10(i).
        If cbocom10iii.Text = "Yes" Then
            If IsDate(mskdate10iv.Text) Then
                objform10bbJson.form10bbnewAuditeeBtnIfYA = Format(CDate(mskdate10iv.Text), "yyyy-MM-dd")
            End If
        End If
        ' For section 11, the sub-flag is written only when 11(i) is "Yes". The 11(a) address is
        ' built only when 11(ii) reads exactly "No", so an empty 11(ii) selection gives the flag
        ' "N" and no address object.
        objform10bbJson.form10bbnewAuditeeBtnB = IIf(cbobook11i.Text = "Yes", "Y", "N")
        If cbobook11i.Text = "Yes" Then
            objform10bbJson.form10bbnewAuditeeBtnIfYB = IIf(cbobook11ii.Text = "Yes", "Y", "N")
            If cbobook11ii.Text = "No" Then
                objform10bbJson.form10bbnewCommenceActAddress11a = New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewCommenceActAddress11aJson
                objform10bbJson.form10bbnewCommenceActAddress11a.country = Val(DorraRex.GetCountry_Code(cbobookcountry.Text))
                objform10bbJson.form10bbnewCommenceActAddress11a.addrLine1 = txtbookflat.Text
                objform10bbJson.form10bbnewCommenceActAddress11a.addrLine2 = txtbookroad.Text
                ' Same Indian versus foreign split as the other addresses. Indian values come from
                ' the SelectedValue of the bound book combos; foreign ones come from the free-text
                ' book boxes, with the shared pin box going to zipcode.
                If cbobookcountry.Text = "INDIA-91" Then
                    objform10bbJson.form10bbnewCommenceActAddress11a.pincode = txtbookPin.Text
                    objform10bbJson.form10bbnewCommenceActAddress11a.postOffice = cbobookPost.SelectedValue
                    objform10bbJson.form10bbnewCommenceActAddress11a.locality = cbobooklocality.SelectedValue
                    objform10bbJson.form10bbnewCommenceActAddress11a.district = cbobookdistrict.SelectedValue
                    objform10bbJson.form10bbnewCommenceActAddress11a.state = cbobookState.SelectedValue
                Else
                    objform10bbJson.form10bbnewCommenceActAddress11a.zipcode = txtbookPin.Text
                    objform10bbJson.form10bbnewCommenceActAddress11a.foreignPostOffice = txtbookPost.Text
                    objform10bbJson.form10bbnewCommenceActAddress11a.foreignLocality = txtbookArea.Text
                    objform10bbJson.form10bbnewCommenceActAddress11a.foreignDistrict = txtbookDistrict.Text
                    objform10bbJson.form10bbnewCommenceActAddress11a.foreignState = txtbookstate.Text
                End If
                ' The flat 11(a) address is assembled only inside this branch, in the order flat,
                ' road, post office, area, district, state, country, pin.
                objform10bbJson.form10bbnewAddress11a = txtbookflat.Text & txtbookroad.Text & txtbookPost.Text & txtbookArea.Text & txtbookDistrict.Text & cbobookState.Text & cbobookcountry.Text & txtbookPin.Text
            End If
        End If
        ' These two dates are written whenever they parse, independently of the 11(c) radio value
        ' set between them.
        If IsDate(mskdatabookb.Text) Then
            objform10bbJson.form10bbnewDate11b = Format(CDate(mskdatabookb.Text), "yyyy-MM-dd")
        End If

        objform10bbJson.form10bbnewRadioBtn11c = IIf(cbodatebookc.Text = "Yes", "Y", "N")

        If IsDate(mskdatebookc.Text) Then
            objform10bbJson.form10bbnewDate11bc = Format(CDate(mskdatebookc.Text), "yyyy-MM-dd")
        End If

        objform10bbJson.form10bbnewRadioBtn12 = IIf(cboVC12.Text = "Yes", "Y", "N")
        ' Val stops at the first character it cannot read as part of a number. An empty box gives
        ' 0, "1500" gives 1500, and "1,500" gives 1, because the comma ends parsing. All amount
        ' boxes below follow this rule.
        objform10bbJson.form10bbnewSumTot = Val(txtVC13.Text)
        objform10bbJson.form10bbnewDonation = Val(txtVC14.Text)
        objform10bbJson.form10bbnewTotVol = Val(txtTotalVC15.Text)
        objform10bbJson.form10bbnewForeignCt = Val(txtVC16.Text)
        objform10bbJson.form10bbnewVolCt = Val(txtVC17.Text)
        objform10bbJson.form10bbnewAnnoDonation = Val(txtVC18.Text)
        objform10bbJson.form10bbnewApplAmount = Val(txtVC19.Text)
        objform10bbJson.form10bbnewVolCtAmount = Val(txtTotalVC20.Text)
        objform10bbJson.form10bbnewIcomeAmount = Val(txtVC21.Text)
        objform10bbJson.form10bbnewTotIncomeAmt = Val(txtTotaVC22.Text)
        objform10bbJson.form10bbnewApplTotAmtA = Val(txtAI23i.Text)
        objform10bbJson.form10bbnewApplPrevYearAmtA = Val(txtAI23ii.Text)
        objform10bbJson.form10bbnewApplActualAmtA = Val(txtAI23iii.Text)
        objform10bbJson.form10bbnewApplTotalAmount = Val(txtTotalAI23iv.Text)
        objform10bbJson.form10bbnewApplInvAmount = Val(txtAI23v.Text)
        objform10bbJson.form10bbnewApplRepayAmount = Val(txtAI23vi.Text)
        objform10bbJson.form10bbnewApplDisAmount = Val(txtAD23vii.Text)
        ' This list is created before the loop, so it is serialized even when the grid has no
        ' rows. The same holds for the B, C and D lists and the later detail lists.
        objform10bbJson.form10bbnewApplicationOfIncomeA = New List(Of FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewApplicationOfIncomeAJson)
        For i = 0 To sprSchTDSdisallowA_Sheet1.NonEmptyRowCount - 1
            Dim objform10bbnewApplicationOfIncomeAJson As New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewApplicationOfIncomeAJson
            ' An unparseable date cell leaves the payment date unassigned while the rest of the
            ' row is still added.
            If IsDate(sprSchTDSdisallowA_Sheet1.Cells(i, 0).Text) Then
                objform10bbnewApplicationOfIncomeAJson.form10bbnewAplIncPayDate = Format(CDate(sprSchTDSdisallowA_Sheet1.Cells(i, 0).Text), "yyyy-MM-dd")
            End If
            objform10bbnewApplicationOfIncomeAJson.form10bbnewAplIncAmount = Val(sprSchTDSdisallowA_Sheet1.Cells(i, 1).Text)
            objform10bbnewApplicationOfIncomeAJson.form10bbnewAplIncNaturePay = sprSchTDSdisallowA_Sheet1.Cells(i, 2).Text
            objform10bbnewApplicationOfIncomeAJson.form10bbnewAplIncPayeeName = sprSchTDSdisallowA_Sheet1.Cells(i, 3).Text
            objform10bbnewApplicationOfIncomeAJson.form10bbnewAplIncPayeePan = sprSchTDSdisallowA_Sheet1.Cells(i, 4).Text
            ' In list A the Aadhaar cell is written only when non-empty. Lists B, C and D copy the
            ' same column unconditionally, so there a blank cell becomes an empty string.
            If sprSchTDSdisallowA_Sheet1.Cells(i, 5).Text <> "" Then
                objform10bbnewApplicationOfIncomeAJson.form10bbnewAplIncPayeeAadhar = sprSchTDSdisallowA_Sheet1.Cells(i, 5).Text
            End If
            objform10bbnewApplicationOfIncomeAJson.form10bbnewAplIncPayeeAddress = sprSchTDSdisallowA_Sheet1.Cells(i, 6).Text
            objform10bbJson.form10bbnewApplicationOfIncomeA.Add(objform10bbnewApplicationOfIncomeAJson)
        Next
        objform10bbJson.form10bbnewApplicationOfIncomeB = New List(Of FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewApplicationOfIncomeBJson)
        For i = 0 To sprSchTDSdisallowB_Sheet1.NonEmptyRowCount - 1
            Dim objform10bbnewApplicationOfIncomeBJson As New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewApplicationOfIncomeBJson
            If IsDate(sprSchTDSdisallowB_Sheet1.Cells(i, 0).Text) Then
                objform10bbnewApplicationOfIncomeBJson.form10bbnewAplIncPayDateB = Format(CDate(sprSchTDSdisallowB_Sheet1.Cells(i, 0).Text), "yyyy-MM-dd")
            End If
            objform10bbnewApplicationOfIncomeBJson.form10bbnewAplIncAmountB = Val(sprSchTDSdisallowB_Sheet1.Cells(i, 1).Text)
            objform10bbnewApplicationOfIncomeBJson.form10bbnewAplIncNaturePayB = sprSchTDSdisallowB_Sheet1.Cells(i, 2).Text
            objform10bbnewApplicationOfIncomeBJson.form10bbnewAplIncPayeeNameB = sprSchTDSdisallowB_Sheet1.Cells(i, 3).Text
            objform10bbnewApplicationOfIncomeBJson.form10bbnewAplIncPayeePanB = sprSchTDSdisallowB_Sheet1.Cells(i, 4).Text
            objform10bbnewApplicationOfIncomeBJson.form10bbnewAplIncPayeeAadharB = sprSchTDSdisallowB_Sheet1.Cells(i, 5).Text
            objform10bbnewApplicationOfIncomeBJson.form10bbnewAplIncPayeeAddressB = sprSchTDSdisallowB_Sheet1.Cells(i, 6).Text
            ' List B carries two extra numeric columns, 7 and 8, each parsed with Val like the
            ' amount in column 1.
            objform10bbnewApplicationOfIncomeBJson.form10bbnewAplIncAmtDeductB = Val(sprSchTDSdisallowB_Sheet1.Cells(i, 7).Text)
            objform10bbnewApplicationOfIncomeBJson.form10bbnewAplIncAmtDepoB = Val(sprSchTDSdisallowB_Sheet1.Cells(i, 8).Text)
            objform10bbJson.form10bbnewApplicationOfIncomeB.Add(objform10bbnewApplicationOfIncomeBJson)
        Next
        ' The amount behind the 23(viii)(A) flag is written only when the combo reads "Yes";
        ' otherwise the property stays unassigned.
        objform10bbJson.form10bbnewAplIncAutoAmtB = Val(txtAD23viii.Text)
        objform10bbJson.form10bbnewAplIncRadioBtnB = IIf(cbo23viiiA.Text = "Yes", "Y", "N")
        If cbo23viiiA.Text = "Yes" Then
            objform10bbJson.form10bbnewAplIncAmtIfYB1 = Val(txtAD23viiiA.Text)
        End If
        objform10bbJson.form10bbnewApplicationOfIncomeC = New List(Of FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewApplicationOfIncomeCJson)
        For i = 0 To sprSch40A3_Sheet1.NonEmptyRowCount - 1
            Dim objform10bbnewApplicationOfIncomeCJson As New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewApplicationOfIncomeCJson
            If IsDate(sprSch40A3_Sheet1.Cells(i, 0).Text) Then
                objform10bbnewApplicationOfIncomeCJson.form10bbnewAplIncPayDateC = Format(CDate(sprSch40A3_Sheet1.Cells(i, 0).Text), "yyyy-MM-dd")
            End If
            objform10bbnewApplicationOfIncomeCJson.form10bbnewAplIncAmountC = Val(sprSch40A3_Sheet1.Cells(i, 1).Text)
            objform10bbnewApplicationOfIncomeCJson.form10bbnewAplIncNaturePayC = sprSch40A3_Sheet1.Cells(i, 2).Text
            objform10bbnewApplicationOfIncomeCJson.form10bbnewAplIncPayeeNameC = sprSch40A3_Sheet1.Cells(i, 3).Text
            objform10bbnewApplicationOfIncomeCJson.form10bbnewAplIncPayeePanC = sprSch40A3_Sheet1.Cells(i, 4).Text
            objform10bbnewApplicationOfIncomeCJson.form10bbnewAplIncPayeeAadharC = sprSch40A3_Sheet1.Cells(i, 5).Text
            objform10bbnewApplicationOfIncomeCJson.form10bbnewAplIncPayeeAddressC = sprSch40A3_Sheet1.Cells(i, 6).Text
            objform10bbJson.form10bbnewApplicationOfIncomeC.Add(objform10bbnewApplicationOfIncomeCJson)
        Next

        ' Same pattern for 23(viii)(B): the flag is always written, and the amount only on "Yes".
        objform10bbJson.form10bbnewAplIncRadioBtnC = IIf(cbo23viiiB.Text = "Yes", "Y", "N")
        If cbo23viiiB.Text = "Yes" Then
            objform10bbJson.form10bbnewAplIncIfYAmtC = Val(txtAD23viiiB.Text)
        End If
        objform10bbJson.form10bbnewApplicationOfIncomeD = New List(Of FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewApplicationOfIncomeDJson)
        For i = 0 To sprSch40A3A_Sheet1.NonEmptyRowCount - 1
            Dim objform10bbnewApplicationOfIncomeDJson As New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewApplicationOfIncomeDJson
            If IsDate(sprSch40A3A_Sheet1.Cells(i, 0).Text) Then
                objform10bbnewApplicationOfIncomeDJson.form10bbnewAplIncPayDateD = Format(CDate(sprSch40A3A_Sheet1.Cells(i, 0).Text), "yyyy-MM-dd")
            End If
            objform10bbnewApplicationOfIncomeDJson.form10bbnewAplIncAmountD = Val(sprSch40A3A_Sheet1.Cells(i, 1).Text)
            objform10bbnewApplicationOfIncomeDJson.form10bbnewAplIncNatureD = sprSch40A3A_Sheet1.Cells(i, 2).Text
            objform10bbnewApplicationOfIncomeDJson.form10bbnewAplIncPayeeNameD = sprSch40A3A_Sheet1.Cells(i, 3).Text
            objform10bbnewApplicationOfIncomeDJson.form10bbnewAplIncPayeePanD = sprSch40A3A_Sheet1.Cells(i, 4).Text
            objform10bbnewApplicationOfIncomeDJson.form10bbnewAplIncPayeeAadharD = sprSch40A3A_Sheet1.Cells(i, 5).Text
            objform10bbnewApplicationOfIncomeDJson.form10bbnewAplIncPayeeAddressD = sprSch40A3A_Sheet1.Cells(i, 6).Text
            objform10bbJson.form10bbnewApplicationOfIncomeD.Add(objform10bbnewApplicationOfIncomeDJson)
        Next

        ' The donation and fund amounts from 23(ix) onward, and the totals for 24 to 27, are plain
        ' Val conversions of their text boxes. Each blank box contributes 0.
        objform10bbJson.form10bbnewApplIncDonFundA = Val(txtAD23ix.Text)
        objform10bbJson.form10bbnewApplIncDonFundB = Val(txtAD23x.Text)
        objform10bbJson.form10bbnewApplIncDonFundC = Val(txtAD23xi.Text)
        objform10bbJson.form10bbnewApplIncDonFundD = Val(txtAD23xii.Text)
        objform10bbJson.form10bbnewApplIncDonFundE = Val(txtAD23xiii.Text)
        objform10bbJson.form10bbnewApplIncDonFundF = Val(txtAD23xiv.Text)
        objform10bbJson.form10bbnewApplIncDonFundG = Val(txtAD23xv.Text)
        objform10bbJson.form10bbnewApplIncDonFundH = Val(txtTotalAD23xvi.Text)
        objform10bbJson.form10bbnewApplIncDonFundI = Val(txtAD23xvii.Text)
        objform10bbJson.form10bbnewApplIncDonFundJ = Val(txtAD23xviii.Text)
        objform10bbJson.form10bbnewApplIncDonFundK = Val(txtAD23xix.Text)
        objform10bbJson.form10bbnewTaxableAmt = Val(txttotal24.Text)
        objform10bbJson.form10bbnewIncTaxableAmt = Val(txt25.Text)
        objform10bbJson.form10bbnewAnnAmt = Val(txt26.Text)
        objform10bbJson.form10bbnewIncomeAccAmt = Val(txt27A.Text)
        objform10bbJson.form10bbnewDeemedIncAmt = Val(txt27B.Text)
        objform10bbJson.form10bbnewEarlierInc = Val(txt27C.Text)
        objform10bbJson.form10bbnewAplCorpus = Val(txt27D.Text)
        objform10bbJson.form10bbnewBrrFund = Val(txt27E.Text)
        objform10bbJson.form10bbnewAplAnyOthr = Val(txt27F.Text)
        objform10bbJson.form10bbnewAplIfYSpecify = txt27FSpecify.Text
        ' Fixed caption for the specified-persons table, followed by the always-created list of
        ' its rows.
        objform10bbJson.form10bbnewPersonRefCSV = "Details of specified person as referred to in sub-section (3) of section 13"
        objform10bbJson.form10bbnewPersonsreferredDetail = New List(Of FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewPersonsreferredDetailJson)
        For i = 0 To SprSpecifyPers41_Sheet1.NonEmptyRowCount - 1
            Dim objform10bbnewPersonsreferredDetailJson As New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewPersonsreferredDetailJson
            ' Column 0 is taken as the cell Value and column 12 further down also as Value, while
            ' name, PAN and Aadhaar are read as display text.
            objform10bbnewPersonsreferredDetailJson.form10bbnewPrsnSubSec = SprSpecifyPers41_Sheet1.Cells(i, 0).Value
            objform10bbnewPersonsreferredDetailJson.form10bbnewPrsnName = SprSpecifyPers41_Sheet1.Cells(i, 1).Text
            objform10bbnewPersonsreferredDetailJson.form10bbnewPrsnPan = SprSpecifyPers41_Sheet1.Cells(i, 2).Text
            ' Aadhaar is written only when the cell has text, matching the 9(a) handling.
            If SprSpecifyPers41_Sheet1.Cells(i, 3).Text <> "" Then
                objform10bbnewPersonsreferredDetailJson.form10bbnewPrsnAadhar = SprSpecifyPers41_Sheet1.Cells(i, 3).Text
            End If

            objform10bbnewPersonsreferredDetailJson.form10bbnewPrsnAmtIfCode2 = SprSpecifyPers41_Sheet1.Cells(i, 12).Value

            objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress = New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddressJson
            objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.country = Val(DorraRex.GetCountry_Code(SprSpecifyPers41_Sheet1.Cells(i, 4).Text))
            objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.addrLine1 = SprSpecifyPers41_Sheet1.Cells(i, 5).Text
            objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.addrLine2 = SprSpecifyPers41_Sheet1.Cells(i, 6).Text

            ' Column 4 holds the country and decides the shape. Indian rows write pincode from
            ' column 7 and numeric codes from columns 8 to 11 when IsNumeric passes, then the
            ' display names. Other countries write columns 7 to 11 as text.
            If SprSpecifyPers41_Sheet1.Cells(i, 4).Text = "INDIA-91" Then
                objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.pincode = SprSpecifyPers41_Sheet1.Cells(i, 7).Value
                If IsNumeric(SprSpecifyPers41_Sheet1.Cells(i, 8).Value) = True Then
                    objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.postOffice = SprSpecifyPers41_Sheet1.Cells(i, 8).Value
                End If
                If IsNumeric(SprSpecifyPers41_Sheet1.Cells(i, 9).Value) Then
                    objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.locality = SprSpecifyPers41_Sheet1.Cells(i, 9).Value
                End If
                If IsNumeric(SprSpecifyPers41_Sheet1.Cells(i, 10).Value) Then
                    objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.district = SprSpecifyPers41_Sheet1.Cells(i, 10).Value
                End If
                If IsNumeric(SprSpecifyPers41_Sheet1.Cells(i, 11).Value) Then
                    objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.state = SprSpecifyPers41_Sheet1.Cells(i, 11).Value
                End If
                objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.postOfficeName = SprSpecifyPers41_Sheet1.Cells(i, 8).Text
                objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.localityName = SprSpecifyPers41_Sheet1.Cells(i, 9).Text
                objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.districtName = SprSpecifyPers41_Sheet1.Cells(i, 10).Text
                objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.stateName = SprSpecifyPers41_Sheet1.Cells(i, 11).Text
            Else
                objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.zipcode = SprSpecifyPers41_Sheet1.Cells(i, 7).Text
                objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.foreignPostOffice = SprSpecifyPers41_Sheet1.Cells(i, 8).Text
                objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.foreignLocality = SprSpecifyPers41_Sheet1.Cells(i, 9).Text
                objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.foreignDistrict = SprSpecifyPers41_Sheet1.Cells(i, 10).Text
                objform10bbnewPersonsreferredDetailJson.form10bbnewPersonRefAddress.foreignState = SprSpecifyPers41_Sheet1.Cells(i, 11).Text
            End If

            ' The flat address here joins columns 5, 6, 9, 10, 8, 7, 11 and finally the country in
            ' column 4, again without separators.
            objform10bbnewPersonsreferredDetailJson.form10bbnewPrsnAddress = SprSpecifyPers41_Sheet1.Cells(i, 5).Text + SprSpecifyPers41_Sheet1.Cells(i, 6).Text + SprSpecifyPers41_Sheet1.Cells(i, 9).Text + SprSpecifyPers41_Sheet1.Cells(i, 10).Text + SprSpecifyPers41_Sheet1.Cells(i, 8).Text + SprSpecifyPers41_Sheet1.Cells(i, 7).Text + SprSpecifyPers41_Sheet1.Cells(i, 11).Text + SprSpecifyPers41_Sheet1.Cells(i, 4).Text
            objform10bbJson.form10bbnewPersonsreferredDetail.Add(objform10bbnewPersonsreferredDetailJson)
        Next
        ' Each 29 and 30 item follows one pattern: the flag is "Y" only for "Yes", and the Val
        ' amount from the paired text box is written only in that case.
        objform10bbJson.form10bbnewPrsnBtn = IIf(cbo29a.Text = "Yes", "Y", "N")
        If cbo29a.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfY = Val(txt29a.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnA = IIf(cbo29b.Text = "Yes", "Y", "N")
        If cbo29b.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYA = Val(txt29b.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnB = IIf(cbo29c.Text = "Yes", "Y", "N")
        If cbo29c.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYB = Val(txt29c.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnC = IIf(cbo29d.Text = "Yes", "Y", "N")
        If cbo29d.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYC = Val(txt29d.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnD = IIf(cbo29e.Text = "Yes", "Y", "N")
        If cbo29e.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYD = Val(txt29e.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnE = IIf(cbo29f.Text = "Yes", "Y", "N")
        If cbo29f.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYE = Val(txt29f.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnF = IIf(cbo29g.Text = "Yes", "Y", "N")
        If cbo29g.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYF = Val(txt29g.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnG = IIf(cbo29h.Text = "Yes", "Y", "N")
        If cbo29h.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYG = Val(txt29h.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnH = IIf(cbo30.Text = "Yes", "Y", "N")
        If cbo30.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYH = Val(txt30.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnI = IIf(cbo30a.Text = "Yes", "Y", "N")
        If cbo30a.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYI = Val(txt30a.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnJ = IIf(cbo30b.Text = "Yes", "Y", "N")
        If cbo30b.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYJ = Val(txt30b.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnK = IIf(cbo30c.Text = "Yes", "Y", "N")
        If cbo30c.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYK = Val(txt30c.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnL = IIf(cbo30d.Text = "Yes", "Y", "N")
        If cbo30d.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYL = Val(txt30d.Text)
        End If
        objform10bbJson.form10bbnewPrsnBtnM = IIf(cbo30e.Text = "Yes", "Y", "N")
        If cbo30e.Text = "Yes" Then
            objform10bbJson.form10bbnewPrsnBtnIfYM = Val(txt30e.Text)
        End If
        ' For 30(f) only the flag is written; no amount property is assigned.
        objform10bbJson.form10bbnewPrsnBtnN = IIf(cbo30f.Text = "Yes", "Y", "N")

        ' The 31 amount follows the same "Yes"-only rule. For 32 just the flag is written, and the
        ' detail grids follow.
        objform10bbJson.form10bbnewDepprBtnA = IIf(cbo31.Text = "Yes", "Y", "N")
        If cbo31.Text = "Yes" Then
            objform10bbJson.form10bbnewDepprBtnAmtinRs = Val(txt31.Text)
        End If
        objform10bbJson.form10bbnewDepprBtnB = IIf(cbo32.Text = "Yes", "Y", "N")
        objform10bbJson.form10bbnewDepreciationclaimDetail = New List(Of FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewDepreciationclaimDetailJson)
        ' Ten columns per row: column 0 text, column 1 Value, column 2 text, and columns 3 to 9
        ' Val-parsed into amounts A to G.
        For i = 0 To sprSchTDSTCS_Sheet1.NonEmptyRowCount - 1
            Dim objform10bbnewDepreciationclaimDetailJson As New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewDepreciationclaimDetailJson
            objform10bbnewDepreciationclaimDetailJson.form10bbnewDpprTan = sprSchTDSTCS_Sheet1.Cells(i, 0).Text
            objform10bbnewDepreciationclaimDetailJson.form10bbnewDpprSecDtl = sprSchTDSTCS_Sheet1.Cells(i, 1).Value
            objform10bbnewDepreciationclaimDetailJson.form10bbnewDpprSecDtlOther = sprSchTDSTCS_Sheet1.Cells(i, 2).Text
            objform10bbnewDepreciationclaimDetailJson.form10bbnewDpprAmountA = Val(sprSchTDSTCS_Sheet1.Cells(i, 3).Text)
            objform10bbnewDepreciationclaimDetailJson.form10bbnewDpprAmountB = Val(sprSchTDSTCS_Sheet1.Cells(i, 4).Text)
            objform10bbnewDepreciationclaimDetailJson.form10bbnewDpprAmountC = Val(sprSchTDSTCS_Sheet1.Cells(i, 5).Text)
            objform10bbnewDepreciationclaimDetailJson.form10bbnewDpprAmountD = Val(sprSchTDSTCS_Sheet1.Cells(i, 6).Text)
            objform10bbnewDepreciationclaimDetailJson.form10bbnewDpprAmountE = Val(sprSchTDSTCS_Sheet1.Cells(i, 7).Text)
            objform10bbnewDepreciationclaimDetailJson.form10bbnewDpprAmountF = Val(sprSchTDSTCS_Sheet1.Cells(i, 8).Text)
            objform10bbnewDepreciationclaimDetailJson.form10bbnewDpprAmountG = Val(sprSchTDSTCS_Sheet1.Cells(i, 9).Text)
            objform10bbJson.form10bbnewDepreciationclaimDetail.Add(objform10bbnewDepreciationclaimDetailJson)
        Next
        objform10bbJson.form10bbnewDepreciationclaimDetailA = New List(Of FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewDepreciationclaimDetailAJson)
        For i = 0 To sprStateTDSTCS_Sheet1.NonEmptyRowCount - 1
            Dim objform10bbnewDepreciationclaimDetailAJson As New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewDepreciationclaimDetailAJson
            objform10bbnewDepreciationclaimDetailAJson.form10bbnewDpprAtan = sprStateTDSTCS_Sheet1.Cells(i, 0).Text
            objform10bbnewDepreciationclaimDetailAJson.form10bbnewDpprForms = sprStateTDSTCS_Sheet1.Cells(i, 1).Value
            objform10bbnewDepreciationclaimDetailAJson.form10bbnewDpprFormsOther = sprStateTDSTCS_Sheet1.Cells(i, 2).Text
            ' The two date columns are checked independently, so a row can carry one date, both or
            ' neither. Column 5 is copied as display text.
            If IsDate(sprStateTDSTCS_Sheet1.Cells(i, 3).Text) Then
                objform10bbnewDepreciationclaimDetailAJson.form10bbnewDpprDateA = Format(CDate(sprStateTDSTCS_Sheet1.Cells(i, 3).Text), "yyyy-MM-dd")
            End If
            If IsDate(sprStateTDSTCS_Sheet1.Cells(i, 4).Text) Then
                objform10bbnewDepreciationclaimDetailAJson.form10bbnewDpprDateB = Format(CDate(sprStateTDSTCS_Sheet1.Cells(i, 4).Text), "yyyy-MM-dd")
            End If
            objform10bbnewDepreciationclaimDetailAJson.form10bbnewDpprRadioBtn = sprStateTDSTCS_Sheet1.Cells(i, 5).Text
            objform10bbJson.form10bbnewDepreciationclaimDetailA.Add(objform10bbnewDepreciationclaimDetailAJson)
        Next
        objform10bbJson.form10bbnewDepprBtnRadio = IIf(cbo32C.Text = "Yes", "Y", "N")
        objform10bbJson.form10bbnewDepreciationclaimDetailB = New List(Of FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewDepreciationclaimDetailBJson)
        ' The interest rows take two Val amounts and an optional date that is set only when column
        ' 3 parses.
        For i = 0 To sprSchInterestTDSTCS_Sheet1.NonEmptyRowCount - 1
            Dim objform10bbnewDepreciationclaimDetailBJson As New FORM10BB23MainWithMetaDataJson.Form10BB23MainJson.form10bbnewDepreciationclaimDetailBJson
            objform10bbnewDepreciationclaimDetailBJson.form10bbnewDpprBtan1 = sprSchInterestTDSTCS_Sheet1.Cells(i, 0).Text
            objform10bbnewDepreciationclaimDetailBJson.form10bbnewDpprAmountInterest = Val(sprSchInterestTDSTCS_Sheet1.Cells(i, 1).Text)
            objform10bbnewDepreciationclaimDetailBJson.form10bbnewDpprAmountPaid = Val(sprSchInterestTDSTCS_Sheet1.Cells(i, 2).Text)
            If IsDate(sprSchInterestTDSTCS_Sheet1.Cells(i, 3).Text) Then
                objform10bbnewDepreciationclaimDetailBJson.form10bbnewDpprAmtDate = Format(CDate(sprSchInterestTDSTCS_Sheet1.Cells(i, 3).Text), "yyyy-MM-dd")

            End If
            objform10bbJson.form10bbnewDepreciationclaimDetailB.Add(objform10bbnewDepreciationclaimDetailBJson)
        Next

        ' Serialization uses Newtonsoft JsonConvert with this converter instance as its only
        ' converter, and the result overwrites strFileName.
        Dim objDblFrmtCnvrtr As New DoubleFormatConverter
        Dim strJSON As String = JsonConvert.SerializeObject(objform10bbJson, objDblFrmtCnvrtr)
        System.IO.File.WriteAllText(strFileName, strJSON)

        ' The file is read back as UTF-8. File.WriteAllText with no encoding argument writes UTF-8
        ' without a byte order mark, so character 0 is the opening brace of the serialized object.
        Dim jsonString = Encoding.UTF8.GetString(System.IO.File.ReadAllBytes(strFileName))
        ' The filing type defaults to "O". When a return type is selected, the first character of
        ' its text is used instead, so a selection beginning with "R" gives "R".
        Dim Filetype As String = "O"
        If cboReturnType.Text <> "" Then
            Filetype = Trim(cboReturnType.Text.Substring(0, 1))
        End If
        ' refYear is "20" plus the two characters at index 5 of DorraRex.strFY. If those
        ' characters are "24", refYear is 2024. strFY must be at least seven characters long or
        ' Substring throws.
        Dim jsonMetadata As String = """metadata"":{""filingType"":""" + Filetype.ToString() + """,""refYearType"":""AY"",""financialQtr"":0,""refYear"":20" + DorraRex.strFY.Substring(5, 2).ToString() + ",""formName"":""F10BB-NEW""},"
        ' Inserting at index 1 places the metadata right after the opening brace as the first
        ' property. Its trailing comma joins it to the serialized properties, which always exist
        ' because CreationInfo and Form_Details are always assigned.
        jsonString = jsonString.Insert(1, jsonMetadata)
        Dim integrityCheck = jsonString

        ' The spliced text is written back as UTF-8 bytes and replaces the first file, so only the
        ' version with metadata remains on disk.
        System.IO.File.WriteAllBytes(strFileName, Encoding.UTF8.GetBytes(integrityCheck))


        DorraRex.GetSharedFolderPath()
        ' The form-level blnSave flag chooses the route. When it is set, the file goes to the
        ' database helper under the key "Form10BB" and no message is shown. Otherwise the user is
        ' told of success and validation runs.
        If blnSave = True Then
            If DorraRex.blnSaveinDB = True Or DorraRex.blnSaveinDB = False Then
                Dim objClsSaveXMLDB As New clsSaveXMLtoDB
                objClsSaveXMLDB.savefilestoDB("Form10BB", strFileName)
            End If

        Else
            MsgBox("Json File Generated Successfully")
            ' ValidateFile runs after the success message. Any rows left in the error grid make
            ' the method switch to TabPage7 so the problems are visible.
            Call ValidateFile()

            If sprError_Sheet1.NonEmptyRowCount > 0 Then
                TabControl1.SelectedTab = Me.TabPage7
            End If
            ' The file is passed to JsonValidationSW with the "10BB" selection whether or not the
            ' error grid has rows.
            Dim objXmlSw As New JsonValidationSW
            objXmlSw.ITRSelection("10BB", strFileName)
        End If

    End Sub
End Class
