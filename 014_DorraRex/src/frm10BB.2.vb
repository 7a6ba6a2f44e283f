' Validates, exports to JSON and resets a multi-tab data-entry form for a Form 10BB report.
' ValidateFile checks the controls in a fixed order and lists every failure in the error sheet,
' returning True if anything failed. GenerateJsonFile copies the control values into a
' Form10BB22MainJson object and serializes it with Newtonsoft.Json to the chosen path. It then
' either stores the file in the database, when the form-level blnSave flag is set, or reruns
' ValidateFile to choose between showing the error tab and an external JSON validation. The import
' button runs ClearDetails on all four tabs before loading a JSON file, so fields the file lacks
' are left at their reset values.
Imports System.IO.File
Imports System.Xml.Serialization
Imports System.IO

Imports Newtonsoft.Json
Imports BriteRex.API21
Imports Newtonsoft.Json.Linq

Partial Public Class frm10BB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when at least one check failed and False when all passed. Each failure writes
    ''' its message into column 0 of row i of sprError and then advances i, so messages stack in
    ''' check order with no gaps. No check exits early, so every problem is reported in one pass.
    ''' </summary>
    Private Function ValidateFile() As Boolean
        Dim i As Short
        ' Wipes every row and column of the error sheet (data only) first, so that messages from
        ' an earlier run can't linger below a shorter new list.
        sprError_Sheet1.ClearRange(0, 0, sprError_Sheet1.Rows.Count - 1, sprError_Sheet1.ColumnCount - 1, True)

        ' Starts as False and is only ever set to True, so one failed check is enough to make the
        ' method return True.
        Dim flgError As Boolean
        i = 0
        ' Index 0 is treated as a placeholder entry, so both "nothing selected" (-1) and the first
        ' item count as missing. The state, sub-clause and point combos below use the same
        ' two-value test.
        If cbo11.SelectedIndex = -1 Or cbo11.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select an option from the drop down menu."
            flgError = True
            i = i + 1
        End If

        ' The date counts as empty only when its text is exactly the separators "  /  /". A partly
        ' typed value such as "12/  /" passes this check.
        If txt12.Text = "  /  /" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select the date as on which the B/S and P&L A/c has been prepared."
            flgError = True
            i = i + 1
        End If

        If txtName.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the Name of the Assessee."
            flgError = True
            i = i + 1
        End If

        If txtPAN.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the PAN of the Assessee."
            ' Only the PAN message also puts "1" into column 1 of its row. Nothing in this method
            ' reads that column.
            sprError_Sheet1.Cells(i, 1).Text = "1"
            flgError = True
            i = i + 1
        End If


        If txtHeadOfficeLocation.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter place where Head office is situated."
            flgError = True
            i = i + 1
        End If

        If txtPlace.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the place of signing of the report."
            flgError = True
            i = i + 1
        End If

        ' A partial date passes this check too. GenerateJsonFile writes caSignDt and verDt only
        ' when IsDate accepts this text.
        If txtdate.Text = "  /  /" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter a valid date of signing of the report."
            flgError = True
            i = i + 1
        End If

        If CboCAName.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the name of the CA/ signing partner of the firm."
            flgError = True
            i = i + 1
        End If

        ' Rejects empty input and anything shorter than six characters; longer or non-digit values
        ' pass. For example, "12345" fails and "1234567" passes.
        If txtmembership.Text = "" Or txtmembership.Text.Length < 6 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the 6 digit Membership No."
            flgError = True
            i = i + 1
        End If

        If txtCAaddr.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the address of the CA."
            flgError = True
            i = i + 1
        End If

        If txtAnnexAAdd1.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Flat/Door/Block No. is mandatory."
            flgError = True
            i = i + 1
        End If
        If txtAnnexAAdd4.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Area/Locality is mandatory."
            flgError = True
            i = i + 1
        End If
        If txtAnnexAAdd5.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Town/City/District is mandatory."
            flgError = True
            i = i + 1
        End If
        ' cboPoint5 is checked by text here and by index further down, so a blank selection can
        ' add two messages for the same field.
        If cboPoint5.Text = "Select" Or cboPoint5.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select item from Annexture A SrNo.5."
            flgError = True
            i = i + 1
        End If
        ' The -1 case is tested separately below. Only one of the two can fire, because
        ' SelectedIndex has a single value.
        If cboState.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "State is mandatory."
            flgError = True
            i = i + 1
        End If
        If cboState.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(i, 0).Text = "State is mandatory."
            flgError = True
            i = i + 1
        End If
        If txtAnnexAAdd6.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Pin Code is mandatory."
            flgError = True
            i = i + 1
        End If


        If cboAY.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select the assessment year in Annexure Part A."
            flgError = True
            i = i + 1
        End If

        ' Repeats the placeholder test on SelectedIndex. A typed entry that isn't in the list
        ' gives -1 even if the text check above passed.
        If cboPoint5.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select a sub-clause from the options provided in Annexure Part A."
            flgError = True
            i = i + 1
        End If
        If cboPoint5.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select a sub-clause from the options provided in Annexure Part A."
            flgError = True
            i = i + 1
        End If

        ' An empty Point 6 sheet is an error. Otherwise only the date in row 0, column 1 is
        ' checked with IsDate, and later rows are not examined; this matches GenerateJsonFile,
        ' which exports only row 0.
        If sprPoint6_Sheet1.NonEmptyRowCount = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter details of notifications in Annexture A SrNo.6.."
            flgError = True
            i = i + 1
        Else
            If IsDate(sprPoint6_Sheet1.Cells(0, 1).Text) = False Then
                sprError_Sheet1.Cells(i, 0).Text = "Please enter Date in Annexture A SrNo.6."
                flgError = True
                i = i + 1
            End If
        End If


        ' The Point 7 description is required; GenerateJsonFile sends it as actvtyNatr.
        If txtPoint7.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the details in Point 7 of Annexure Part B."
            flgError = True
            i = i + 1
        End If

        ' The firm registration number is optional, but if present it must be exactly 7
        ' characters. For example, a 6-character entry fails and an empty one passes. Focus moves
        ' to the box, while the remaining checks still run.
        If Len(txtFirmRegNo.Text) <> 0 And Len(txtFirmRegNo.Text) <> 7 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter 7 character/digit firm registration No or leave blank."
            flgError = True
            txtFirmRegNo.Focus()
            i = i + 1
        End If
        ' Points 12 to 19 treat index 1 as Yes and index 2 as No, matching the Y/N mapping in
        ' GenerateJsonFile.
        If cboPoint12a.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 12(a) of Annexure Part B."
            flgError = True
            i = i + 1
        End If

        If cboPoint12a.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 12(a) of Annexure Part B."
            flgError = True
            i = i + 1
        End If

        ' When Yes is chosen, the matching (b) detail box must not be empty. If the answer is No,
        ' the detail is not checked.
        If cboPoint12a.SelectedIndex = 1 And txtPoint12b.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the relevant details in point 12(b) of Annexure Part B as you have chosen Yes in Point 12(a)."
            flgError = True
            i = i + 1
        End If

        If cboPoint13a.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 13(a) of Annexure Part B."
            flgError = True
            i = i + 1
        End If


        If cboPoint13a.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 13(a) of Annexure Part B."
            flgError = True
            i = i + 1
        End If

        If cboPoint13a.SelectedIndex = 1 And txtPoint13b.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the relevant details in point 13(b) of Annexure Part B as you have chosen Yes in Point 13(a)."
            flgError = True
            i = i + 1
        End If


        ' The 0 and -1 tests appear here in the reverse order of the other points, which has no
        ' effect on the result.
        If cboPoint14a.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 14(a) of Annexure Part B."
            flgError = True
            i = i + 1
        End If

        If cboPoint14a.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 14(a) of Annexure Part B."
            flgError = True
            i = i + 1
        End If

        If cboPoint14a.SelectedIndex = 1 And txtPoint14b.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the relevant details in point 14(b) of Annexure Part B as you have chosen Yes in Point 14(a)."
            flgError = True
            i = i + 1
        End If

        If cboPoint15a.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 15(a) of Annexure Part C."
            flgError = True
            i = i + 1
        End If

        If cboPoint15a.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 15(a) of Annexure Part C."
            flgError = True
            i = i + 1
        End If

        ' For Point 15, a Yes answer needs at least one filled row in the 15(b) sheet rather than
        ' a text box.
        If cboPoint15a.SelectedIndex = 1 And sprPoint15b_Sheet1.NonEmptyRowCount = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the relevant details in point 15(b) of Annexure Part C as you have chosen Yes in Point 15(a)."
            flgError = True
            i = i + 1
        End If

        If cboPoint16a.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 16(a) of Annexure Part C."
            flgError = True
            i = i + 1
        End If

        If cboPoint16a.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 16(a) of Annexure Part C."
            flgError = True
            i = i + 1
        End If

        ' Points 16(a) and 16(b) only need a non-placeholder answer and have no linked detail
        ' field. GenerateJsonFile also accepts a third answer at index 3 for them.
        If cboPoint16b.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 16(b) of Annexure Part C."
            flgError = True
            i = i + 1
        End If

        If cboPoint16b.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 16(b) of Annexure Part C."
            flgError = True
            i = i + 1
        End If

        If cboPoint17a.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 17(a) of Annexure Part C."
            flgError = True
            i = i + 1
        End If
        If cboPoint17a.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 17(a) of Annexure Part C."
            flgError = True
            i = i + 1
        End If

        ' Same Yes-needs-detail rule for 17 to 19. These detail boxes are later read through Val
        ' as amounts.
        If cboPoint17a.SelectedIndex = 1 And txtPoint17b.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the relevant details in point 17(b) of Annexure Part C as you have chosen Yes in Point 17(a)."
            flgError = True
            i = i + 1
        End If

        If cboPoint18a.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 18(a) of Annexure Part C."
            flgError = True
            i = i + 1
        End If

        If cboPoint18a.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 18(a) of Annexure Part C."
            flgError = True
            i = i + 1
        End If

        If cboPoint18a.SelectedIndex = 1 And txtPoint18b.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the relevant details in point 18(b) of Annexure Part C as you have chosen Yes in Point 18(a)."
            flgError = True
            i = i + 1
        End If

        If cboPoint19a.SelectedIndex = -1 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 19(a) of Annexure Part C."
            flgError = True
            i = i + 1
        End If

        If cboPoint19a.SelectedIndex = 0 Then
            sprError_Sheet1.Cells(i, 0).Text = "Please select one of the options in point 19(a) of Annexure Part C."
            flgError = True
            i = i + 1
        End If

        If cboPoint19a.SelectedIndex = 1 And txtPoint19b.Text = "" Then
            sprError_Sheet1.Cells(i, 0).Text = "Please enter the relevant details in point 19(b) of Annexure Part C as you have chosen Yes in Point 19(a)."
            flgError = True
            i = i + 1
        End If


        ' True here means "errors found"; the caller shows the error tab on True.
        Return flgError
    End Function
    ''' <summary>
    ''' Builds the JSON object field by field from the controls. Dates are written as yyyy-MM-dd,
    ''' amounts go through Val, and Yes/No answers become flag letters taken from combo indices. It
    ''' then writes the file and takes one of two paths depending on blnSave.
    ''' </summary>
    Private Sub GenerateJsonFile(strFileName As String)

        Dim i As Integer
        Dim objForm10BB22Main As New Form10BB22MainJson

        objForm10BB22Main.CreationInfo = New BriteRex.API21.Form10BB22MainJson.CreationinfoJson
        objForm10BB22Main.CreationInfo.SWVersionNo = "1.0"
        objForm10BB22Main.CreationInfo.SWCreatedBy = "<SOFTWARE_ID>"
        objForm10BB22Main.CreationInfo.JSONCreatedBy = "<SOFTWARE_ID>"
        ' Stamped from the local clock at generation time in yyyy-MM-dd form.
        objForm10BB22Main.CreationInfo.JSONCreationDate = Format(DateTime.Now, "yyyy-MM-dd")
        objForm10BB22Main.CreationInfo.IntermediaryCity = "Delhi"

        objForm10BB22Main.Form_Details = New BriteRex.API21.Form10BB22MainJson.Form_DetailsJson
        objForm10BB22Main.Form_Details.schemaVersion = "Ver1.0"
        objForm10BB22Main.Form_Details.formVersion = "Ver1.0"


        objForm10BB22Main.salut1 = cbo11.Text
        objForm10BB22Main.assesseName = txtName.Text
        objForm10BB22Main.pan = txtPAN.Text
        objForm10BB22Main.salut2 = txt21.Text
        objForm10BB22Main.headOfficePlace = txtHeadOfficeLocation.Text
        objForm10BB22Main.branchTxt = txtNoOfBranches.Text

        objForm10BB22Main.salut3 = txt3a1.Text
        objForm10BB22Main.salut4 = txt3a2.Text
        objForm10BB22Main.salut5 = txt3b1.Text
        objForm10BB22Main.salut6 = txt3b2.Text
        objForm10BB22Main.salut7 = txt3c1.Text
        objForm10BB22Main.salut8 = txt3c2.Text
        objForm10BB22Main.salut9 = txt3c3.Text
        ' negRptRsnTxt is assigned only when comments were entered; otherwise the property keeps
        ' whatever default the class gives it.
        If txtComments.Text <> "" Then
            objForm10BB22Main.negRptRsnTxt = txtComments.Text.ToString
        End If

        objForm10BB22Main.caName = CboCAName.Text.ToString
        objForm10BB22Main.caRegNum = txtmembership.Text
        ' CDate parses with the current culture, but the output is always yyyy-MM-dd. If IsDate
        ' rejects the text, auditDt is left unassigned.
        If IsDate(auditDt.Text) Then
            objForm10BB22Main.auditDt = Format(CDate(auditDt.Text), "yyyy-MM-dd")
        End If

        objForm10BB22Main.address2 = txtCAaddr.Text

        objForm10BB22Main.caPlace = txtPlace.Text
        If IsDate(txtdate.Text) Then
            objForm10BB22Main.caSignDt = Format(CDate(txtdate.Text), "yyyy-MM-dd")
        End If

        'Insert Form10BBAddress -Annexture A
        objForm10BB22Main.form10bbAddress = New Form10BB22MainJson.Form10bbaddressJson
        objForm10BB22Main.form10bbAddress.addrLine1 = txtAnnexAAdd1.Text
        objForm10BB22Main.form10bbAddress.addrLine2 = txtAnnexAAdd2.Text

        ' A blank country is treated the same as "INDIA-91". In that case the numeric address
        ' fields are filled, the foreign* fields are not, and zipcode stays unset.
        If cbocountry.Text = "INDIA-91" Or cbocountry.Text = "" Then
            objForm10BB22Main.form10bbAddress.country = CShort("91")
            ' Val skips spaces and stops at the first character that isn't part of a number, so
            ' "123 456" becomes 123456, and an empty box gives 0.
            objForm10BB22Main.form10bbAddress.pincode = Val(txtAnnexAAdd6.Text)
            objForm10BB22Main.form10bbAddress.postOffice = Val(txtAnnexAAdd3.Text)
            objForm10BB22Main.form10bbAddress.locality = Val(txtAnnexAAdd4.Text)
            objForm10BB22Main.form10bbAddress.district = Val(txtAnnexAAdd5.Text)
            ' CShort raises an error if the state code returned by DorraRex.EncodeState can't be
            ' converted to a Short.
            objForm10BB22Main.form10bbAddress.state = CShort(DorraRex.EncodeState(cboState.Text))
        Else
            ' For other countries, the code comes from DorraRex.GetCountry_Code and the text boxes
            ' are copied as typed into the foreign* properties, with the pin box used as zipcode.
            objForm10BB22Main.form10bbAddress.country = CShort(DorraRex.GetCountry_Code(cbocountry.Text))
            objForm10BB22Main.form10bbAddress.zipcode = txtAnnexAAdd6.Text
            objForm10BB22Main.form10bbAddress.foreignPostOffice = txtAnnexAAdd3.Text
            objForm10BB22Main.form10bbAddress.foreignLocality = txtAnnexAAdd4.Text
            objForm10BB22Main.form10bbAddress.foreignDistrict = txtAnnexAAdd5.Text
            objForm10BB22Main.form10bbAddress.foreignState = DorraRex.EncodeState(cboState.Text)
        End If

        objForm10BB22Main.assmentYear = cboAY.Text
        objForm10BB22Main.subClause = cboPoint5.Text
        ' Only the first row of the Point 6 sheet is exported, in line with the single-row check
        ' in ValidateFile.
        objForm10BB22Main.notfNum = sprPoint6_Sheet1.Cells(0, 0).Text

        If IsDate(sprPoint6_Sheet1.Cells(0, 1).Text) Then
            objForm10BB22Main.notfDt = Format(CDate(sprPoint6_Sheet1.Cells(0, 1).Text), "yyyy-MM-dd")
        End If

        objForm10BB22Main.actvtyNatr = txtPoint7.Text
        ' Val returns 0 for blank or non-numeric text, so empty amount boxes appear as 0 in the
        ' JSON.
        objForm10BB22Main.totPrevIncmAmt = Val(txtPoint8.Text)
        objForm10BB22Main.prevIncmAppAmt = Val(txtPoint9.Text)
        objForm10BB22Main.prevIncmAccAmt = Val(txtPoint10.Text)
        objForm10BB22Main.prevIncmExcAmt = Val(txtPoint11.Text)

        ' Index 1 gives "Y" plus the trimmed detail text, and index 2 gives "N". Index 0 or -1
        ' leaves both properties unassigned, and Points 13 and 14 follow the same pattern.
        If cboPoint12a.SelectedIndex = 1 Then
            objForm10BB22Main.incmNotExcAppFlag = "Y"
            objForm10BB22Main.incmNotExcAppTxt = Trim(txtPoint12b.Text)
        ElseIf cboPoint12a.SelectedIndex = 2 Then
            objForm10BB22Main.incmNotExcAppFlag = "N"
        End If

        If cboPoint13a.SelectedIndex = 1 Then
            objForm10BB22Main.incmExcAppFlag = "Y"
            objForm10BB22Main.incmExcAppTxt = Trim(txtPoint13b.Text)
        ElseIf cboPoint13a.SelectedIndex = 2 Then
            objForm10BB22Main.incmExcAppFlag = "N"
        End If

        If cboPoint14a.SelectedIndex = 1 Then
            objForm10BB22Main.incmExcNonUtlFlag = "Y"
            objForm10BB22Main.incmExcNonUtlTxt = Trim(txtPoint14b.Text)
        ElseIf cboPoint14a.SelectedIndex = 2 Then
            objForm10BB22Main.incmExcNonUtlFlag = "N"
        End If

        ' A Yes answer adds one investment entry per row from 0 to NonEmptyRowCount - 1. The
        ' amount is read from the cell's Value through Val, while nature and period are taken as
        ' text.
        If cboPoint15a.SelectedIndex = 1 Then
            objForm10BB22Main.othInvstFlag = "Y"
            ' The list is created only when the sheet has rows, so a Yes with an empty sheet sends
            ' the flag without any details.
            If sprPoint15b_Sheet1.NonEmptyRowCount <> 0 Then
                objForm10BB22Main.form10bbOthInvestDetails = New List(Of Form10BB22MainJson.Form10bbothinvestdetailsJson)
                For i = 0 To sprPoint15b_Sheet1.NonEmptyRowCount - 1
                    Dim ObjOtherInvestJson As New Form10BB22MainJson.Form10bbothinvestdetailsJson
                    ObjOtherInvestJson.invstNatr = sprPoint15b_Sheet1.Cells(i, 0).Text
                    ObjOtherInvestJson.invstAmt = Val(sprPoint15b_Sheet1.Cells(i, 1).Value)
                    ObjOtherInvestJson.invstPrd = sprPoint15b_Sheet1.Cells(i, 2).Text
                    objForm10BB22Main.form10bbOthInvestDetails.Add(ObjOtherInvestJson)
                Next i
            End If
        ElseIf cboPoint15a.SelectedIndex = 2 Then
            objForm10BB22Main.othInvstFlag = "N"
        End If

        ' Points 16(a) and 16(b) have three answers: index 1 is "Y", 2 is "N" and 3 is "X". Any
        ' other index leaves the flag unassigned.
        If cboPoint16a.SelectedIndex = 1 Then
            objForm10BB22Main.bussObjFlag = "Y"
        ElseIf cboPoint16a.SelectedIndex = 2 Then
            objForm10BB22Main.bussObjFlag = "N"
        ElseIf cboPoint16a.SelectedIndex = 3 Then
            objForm10BB22Main.bussObjFlag = "X"
        End If

        If cboPoint16b.SelectedIndex = 1 Then
            objForm10BB22Main.sepBoaFlag = "Y"
        ElseIf cboPoint16b.SelectedIndex = 2 Then
            objForm10BB22Main.sepBoaFlag = "N"
        ElseIf cboPoint16b.SelectedIndex = 3 Then
            objForm10BB22Main.sepBoaFlag = "X"
        End If

        ' Always written, even when blank, in which case Val gives 0.
        objForm10BB22Main.incmAmt = Val(txtPoint16c.Text)

        ' Unlike Points 12 to 14, the detail fields for 17 to 19 are converted with Val, so text
        ' such as "approx 500" becomes 0.
        If cboPoint17a.SelectedIndex = 1 Then
            objForm10BB22Main.prevIncmPaidFlag = "Y"
            objForm10BB22Main.prevIncmPaidTxt = Val(txtPoint17b.Text)
        ElseIf cboPoint17a.SelectedIndex = 2 Then
            objForm10BB22Main.prevIncmPaidFlag = "N"
        End If


        If cboPoint18a.SelectedIndex = 1 Then
            objForm10BB22Main.volContriFlag = "Y"
            objForm10BB22Main.volContriTxt = Val(txtPoint18b.Text)
        ElseIf cboPoint18a.SelectedIndex = 2 Then
            objForm10BB22Main.volContriFlag = "N"
        End If


        If cboPoint19a.SelectedIndex = 1 Then
            objForm10BB22Main.anonDonFlag = "Y"
            objForm10BB22Main.donAmt = Val(txtPoint19b.Text)
        ElseIf cboPoint19a.SelectedIndex = 2 Then
            objForm10BB22Main.anonDonFlag = "N"
        End If

        ' Verification place and date reuse the signing fields, so verPlace and verDt always match
        ' caPlace and caSignDt.
        objForm10BB22Main.verPlace = txtPlace.Text
        If IsDate(txtdate.Text) Then
            objForm10BB22Main.verDt = Format(CDate(txtdate.Text), "yyyy-MM-dd")
        End If
        ' Copied even when blank; ValidateFile accepts an empty firm number.
        objForm10BB22Main.verFirmRegNum = txtFirmRegNo.Text


        'serialize Json file
        Dim output As String = JsonConvert.SerializeObject(objForm10BB22Main, Formatting.Indented)
        ' WriteAllText replaces any existing file at this path. The file is written before
        ' validation runs, so it exists even if checks fail afterwards.
        IO.File.WriteAllText(strFileName, output)
        ' In save mode the file goes to the database only when DorraRex.blnSaveinDB is also set,
        ' and no message or validation follows.
        If blnSave = True Then
            If DorraRex.blnSaveinDB = True Then
                Dim others As clsSaveXMLtoDB
                others = New clsSaveXMLtoDB
                others.savefilestoDB("Form10BB", strFileName)
            End If
        Else
            MsgBox("Json File Generated Successfully..")
            ' True means errors: their messages are already in sprError, and TabPage5 is selected.
            ' Only a clean result goes on to the external validator.
            If ValidateFile() = True Then
                TabControl1.SelectedTab = TabPage5
            Else
                Dim err As JsonValidationSW
                ' Clears the error rows that ValidateFile just filled, then runs
                ' JsonValidationSW.ITRSelection with the "10BB" form code and the written file.
                sprError_Sheet1.ClearRange(0, 0, sprError_Sheet1.NonEmptyRowCount, sprError_Sheet1.ColumnCount, True)
                err = New JsonValidationSW
                err.ITRSelection("10BB", strFileName)
            End If
        End If

    End Sub
    ''' <summary>
    ''' On Error Resume Next also silently skips errors raised by ClearDetails or Import22Json, so a
    ''' failed import can leave the form partly cleared or partly filled.
    ''' </summary>
    Private Sub btnImportXML_Click(sender As Object, e As System.EventArgs) Handles btnImportXML.Click
        On Error Resume Next
        Dim OpenFile As New OpenFileDialog

        OpenFile.DefaultExt = ".Json"
        OpenFile.Filter = "Json File (*.Json)|*.Json"

        ' Cancelling leaves the form as it was; clearing happens only after a file has been
        ' chosen.
        If OpenFile.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            ' Clearing first stops values missing from the imported file from carrying over from
            ' earlier entries.
            ClearDetails()
            Import22Json(OpenFile.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Resets only the direct children of TabPage1 to TabPage4; controls inside nested containers
    ''' on those tabs are not visited. Grid cells and text boxes are set to "", and combos go to
    ''' index 0, with exceptions for each tab.
    ''' </summary>
    Private Sub ClearDetails()
        For Each ct As Control In TabPage1.Controls
            If TypeOf ct Is DataGridView Then
                For cRow As Integer = 0 To DirectCast(ct, DataGridView).RowCount - 1
                    For ccol = 0 To DirectCast(ct, DataGridView).ColumnCount - 1
                        DirectCast(ct, DataGridView).Rows(cRow).Cells(ccol).Value = ""
                    Next
                Next
            End If

            If TypeOf ct Is TextBox Then
                DirectCast(ct, TextBox).Text = ""
            End If
            If TypeOf ct Is ComboBox Then
                ' Setting SelectedIndex to 0 on an empty combo would throw, so on TabPage1 empty
                ' combos get -1 instead.
                If DirectCast(ct, ComboBox).Items.Count <> 0 Then
                    DirectCast(ct, ComboBox).SelectedIndex = 0
                Else
                    DirectCast(ct, ComboBox).SelectedIndex = -1
                End If
            End If
            If TypeOf ct Is MaskedTextBox Then
                DirectCast(ct, MaskedTextBox).Text = ""
            End If
        Next

        For Each ct As Control In TabPage2.Controls
            If TypeOf ct Is DataGridView Then
                For cRow As Integer = 0 To DirectCast(ct, DataGridView).RowCount - 1
                    For ccol = 0 To DirectCast(ct, DataGridView).ColumnCount - 1
                        DirectCast(ct, DataGridView).Rows(cRow).Cells(ccol).Value = ""
                    Next
                Next
            End If

            If TypeOf ct Is TextBox Then
                DirectCast(ct, TextBox).Text = ""
            End If
            If TypeOf ct Is ComboBox Then
                ' cboAY resets to its fourth entry rather than the first, which requires at least
                ' four items in its list.
                If ct.Name = "cboAY" Then
                    DirectCast(ct, ComboBox).SelectedIndex = 3
                Else
                    DirectCast(ct, ComboBox).SelectedIndex = 0
                End If
            End If
            If TypeOf ct Is MaskedTextBox Then
                DirectCast(ct, MaskedTextBox).Text = ""
            End If
        Next

        For Each ct As Control In TabPage3.Controls
            If TypeOf ct Is DataGridView Then
                For cRow As Integer = 0 To DirectCast(ct, DataGridView).RowCount - 1
                    For ccol = 0 To DirectCast(ct, DataGridView).ColumnCount - 1
                        DirectCast(ct, DataGridView).Rows(cRow).Cells(ccol).Value = ""
                    Next
                Next
            End If

            If TypeOf ct Is TextBox Then
                DirectCast(ct, TextBox).Text = ""
            End If
            If TypeOf ct Is ComboBox Then
                ' There is no item-count check on TabPage3 or TabPage4, so each combo on these
                ' tabs must hold at least one item.
                DirectCast(ct, ComboBox).SelectedIndex = 0
            End If
            If TypeOf ct Is MaskedTextBox Then
                DirectCast(ct, MaskedTextBox).Text = ""
            End If
        Next

        For Each ct As Control In TabPage4.Controls
            ' Of the spread controls on TabPage4, only sprPoint15b and sprPoint6 are matched by
            ' name and cleared; any other spread keeps its data. Each clear covers the non-empty
            ' rows across all columns.
            If TypeOf ct Is FarPoint.Win.Spread.FpSpread Then
                Select Case ct.Name
                    Case "sprPoint15b"
                        sprPoint15b_Sheet1.ClearRange(0, 0, sprPoint15b_Sheet1.NonEmptyRowCount, sprPoint15b_Sheet1.ColumnCount, True)
                    Case "sprPoint6"
                        sprPoint6_Sheet1.ClearRange(0, 0, sprPoint6_Sheet1.NonEmptyRowCount, sprPoint6_Sheet1.ColumnCount, True)
                End Select
            End If

            If TypeOf ct Is TextBox Then
                DirectCast(ct, TextBox).Text = ""
            End If
            If TypeOf ct Is ComboBox Then
                DirectCast(ct, ComboBox).SelectedIndex = 0
            End If
            If TypeOf ct Is MaskedTextBox Then
                DirectCast(ct, MaskedTextBox).Text = ""
            End If
        Next

    End Sub


End Class
