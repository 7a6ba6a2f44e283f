' Turns the controls of the frmITR4U_23 form into an ITR4U_23MainJson object graph, serializes it
' with Newtonsoft.Json and writes it to the path it is given. GenerateJson works through the
' return one section at a time. It reads text boxes, combo boxes, masked date boxes and grid
' sheets, and it reads grid rows from index 0 up to NonEmptyRowCount minus one. Amounts pass
' through Val and dates are rewritten as yyyy-MM-dd. Many sub-objects are built only when a combo
' says Yes, an amount is non-zero or a grid has rows. Totals are copied from text boxes, not
' recomputed. The form-level blnSaveReturn flag decides one schedule field, whether the conversion
' step runs after the write, and the return value.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports System.Math
Imports MySql.Data.MySqlClient

Imports Newtonsoft.Json
Imports BriteRex.API21

Partial Public Class frmITR4U_23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' streRF is the output file path, and File.WriteAllText creates or overwrites that file at the
    ''' end. The String result is assigned only when blnSaveReturn is True, where True converts to
    ''' the string "True"; otherwise the function returns Nothing. There is no Try block here, so an
    ''' I/O error from the final write, or any conversion failure along the way, reaches the caller.
    ''' </summary>
    Private Function GenerateJson(streRF As String) As String

        ' Stores the path in the form-level filePath field before anything else, so the field
        ' holds the target even if a later step throws.
        filePath = streRF

        ' This is the root that is serialized at the end, and the whole return lives under
        ' itr4json.ITR.ITR4.
        Dim itr4json As New ITR4U_23MainJson

        ' Each parent node is created before its children are assigned, because a chained
        ' assignment into a node still holding Nothing would throw NullReferenceException. Every
        ' section below follows the same create-then-fill pattern.
        itr4json.ITR = New ITR4U_23MainJson.ITRJson
        itr4json.ITR.ITR4 = New ITR4U_23MainJson.ITRJson.ITR4Json
        itr4json.ITR.ITR4.CreationInfo = New ITR4U_23MainJson.ITRJson.CreationinfoJson
        ' Records the product version of the running application, so the JSON reflects whichever
        ' build produced it.
        itr4json.ITR.ITR4.CreationInfo.SWVersionNo = Application.ProductVersion.ToString
        ' The same TPITRMod1.strSWID value fills both creator fields.
        itr4json.ITR.ITR4.CreationInfo.SWCreatedBy = TPITRMod1.strSWID
        itr4json.ITR.ITR4.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID
        ' The creation date comes from the local clock at generation time, independent of any date
        ' entered on the form.
        itr4json.ITR.ITR4.CreationInfo.JSONCreationDate = Format(Now, "yyyy-MM-dd")

        ' IntermediaryCity is left unset when the box is blank or holds only spaces, instead of
        ' being written as an empty string.
        If Trim(txtIntermediaryCity.Text) <> "" Then itr4json.ITR.ITR4.CreationInfo.IntermediaryCity = Trim(txtIntermediaryCity.Text)
        ' Digest is always the fixed literal "-", and nothing in this method computes it.
        itr4json.ITR.ITR4.CreationInfo.Digest = "-"

        itr4json.ITR.ITR4.Form_ITR4 = New ITR4U_23MainJson.ITRJson.Form_ITR4JSON
        itr4json.ITR.ITR4.Form_ITR4.FormName = "ITR-4"
        itr4json.ITR.ITR4.Form_ITR4.Description = "For Indls having Income from Salary, Pension, family pension and Interest"
        ' Only the first four characters of TPITRMod1.strAY are used, so a value shaped like
        ' "1234-56" gives "1234". Mid returns a shorter string whole without raising an error.
        itr4json.ITR.ITR4.Form_ITR4.AssessmentYear = Mid(TPITRMod1.strAY, 1, 4)

        itr4json.ITR.ITR4.PersonalInfo = New ITR4U_23MainJson.ITRJson.PersonalinfoJson

        itr4json.ITR.ITR4.PersonalInfo.AssesseeName = New ITR4U_23MainJson.ITRJson.PersonalinfoJson.AssesseenameJSON
        ' Name parts are trimmed but not validated, and an empty middle name is written as an
        ' empty string rather than omitted.
        itr4json.ITR.ITR4.PersonalInfo.AssesseeName.FirstName = Trim(txtFirstName.Text)
        itr4json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName = Trim(txtMiddleName.Text)
        itr4json.ITR.ITR4.PersonalInfo.AssesseeName.SurNameOrOrgName = Trim(txtLastName.Text)
        itr4json.ITR.ITR4.PersonalInfo.PAN = Trim(txtPAN.Text)

        itr4json.ITR.ITR4.PersonalInfo.Address = New ITR4U_23MainJson.ITRJson.PersonalinfoJson.AddressJSON

        itr4json.ITR.ITR4.PersonalInfo.Address.ResidenceNo = Trim(txtAddress1.Text)
        itr4json.ITR.ITR4.PersonalInfo.Address.ResidenceName = Trim(txtAddress2.Text)
        itr4json.ITR.ITR4.PersonalInfo.Address.RoadOrStreet = Trim(txtAddress3.Text)
        itr4json.ITR.ITR4.PersonalInfo.Address.LocalityOrArea = Trim(txtAddress4.Text)
        itr4json.ITR.ITR4.PersonalInfo.Address.CityOrTownOrDistrict = Trim(txtCity.Text)
        ' TPITRMod1 helpers convert the state and country combo text to codes, so the display text
        ' itself is never written to these fields.
        itr4json.ITR.ITR4.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text)
        itr4json.ITR.ITR4.PersonalInfo.Address.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text)
        ' Val skips embedded spaces and stops at the first other non-numeric character. So "123
        ' 456" becomes 123456, "56A" becomes 56, and a blank box becomes 0.
        itr4json.ITR.ITR4.PersonalInfo.Address.PinCode = Val(txtPIN.Text)
        ' ZipCode is written only when the country is not India, compared case-insensitively
        ' through UCase; for India the field stays unset. A blank zip box outside India yields the
        ' literal six X characters, so the field is never empty there.
        If UCase(cboCountry.Text) <> "INDIA" And txtZipCode.Text = "" Then
            itr4json.ITR.ITR4.PersonalInfo.Address.ZipCode = "XXXXXX"
        ElseIf UCase(cboCountry.Text) <> "INDIA" And txtZipCode.Text <> "" Then
            itr4json.ITR.ITR4.PersonalInfo.Address.ZipCode = txtZipCode.Text
        End If

        ' The Phone node exists only when a phone number is entered, so an STD code entered on its
        ' own is dropped. Val turns both parts into numbers and loses leading zeros, so "080"
        ' becomes 80.
        If txtPhoneNo.Text.Trim <> "" Then
            itr4json.ITR.ITR4.PersonalInfo.Address.Phone = New ITR4U_23MainJson.ITRJson.PersonalinfoJson.AddressJSON.PhoneJson
            itr4json.ITR.ITR4.PersonalInfo.Address.Phone.STDcode = Val(txtSTDCode.Text)
            itr4json.ITR.ITR4.PersonalInfo.Address.Phone.PhoneNo = Val(Trim(txtPhoneNo.Text))
        End If

        ' The primary mobile fields are written on every run, and a blank box becomes 0 through
        ' Val.
        itr4json.ITR.ITR4.PersonalInfo.Address.CountryCodeMobile = Val(txtMobCon.Text)
        itr4json.ITR.ITR4.PersonalInfo.Address.MobileNo = Val(txtMobileNo1.Text)
        ' Secondary mobile data is added only when its box is non-empty. The test runs on the
        ' untrimmed text, so a box holding only spaces still creates both fields, with value 0.
        If txtMobileNo2.Text <> "" Then
            itr4json.ITR.ITR4.PersonalInfo.Address.CountryCodeMobileNoSec = Val(txtMobCon1.Text)
            itr4json.ITR.ITR4.PersonalInfo.Address.MobileNoSec = Val(Trim(txtMobileNo2.Text))
        End If
        ' Both e-mail fields are written on every run, trimmed, and may be empty strings.
        itr4json.ITR.ITR4.PersonalInfo.Address.EmailAddress = Trim(txtEmail.Text)
        itr4json.ITR.ITR4.PersonalInfo.Address.EmailAddressSec = Trim(txtEmailAddressSec.Text)

        ' DOB is set only when IsDate accepts the masked text under the current culture. An
        ' incomplete mask leaves DOB unset instead of making CDate throw.
        If IsDate(mskDOB.Text) = True Then
            itr4json.ITR.ITR4.PersonalInfo.DOB = Format(CDate(mskDOB.Text), "yyyy-MM-dd")
        End If

        ' When the text contains a colon, the part after the first colon is kept and trimmed:
        ' "Label: CODE" gives "CODE", and anything after a second colon is dropped. Blank text
        ' gives "NA". Non-blank text without a colon leaves the field unset.
        If cboEmployerCategory.Text.Contains(":") Then
            itr4json.ITR.ITR4.PersonalInfo.EmployerCategory = Trim(cboEmployerCategory.Text.Split(":")(1))
        ElseIf cboEmployerCategory.Text = "" Then
            itr4json.ITR.ITR4.PersonalInfo.EmployerCategory = "NA"
        End If
        ' Only the exact strings "HUF" and "Firm" map to H and F; every other value, blank
        ' included, becomes I.
        If cboStatus.Text = "HUF" Then
            itr4json.ITR.ITR4.PersonalInfo.Status = "H"
        ElseIf cboStatus.Text = "Firm" Then
            itr4json.ITR.ITR4.PersonalInfo.Status = "F"
        Else
            itr4json.ITR.ITR4.PersonalInfo.Status = "I"
        End If

        If txtAadharNo.Text <> "" Then itr4json.ITR.ITR4.PersonalInfo.AadhaarCardNo = txtAadharNo.Text
        If txtAadharId.Text <> "" Then itr4json.ITR.ITR4.PersonalInfo.AadhaarEnrolmentId = txtAadharId.Text

        itr4json.ITR.ITR4.FilingStatus = New ITR4U_23MainJson.ITRJson.FilingstatusJson
        ' ReturnFileSec defaults to "21" for a blank combo. Otherwise it takes the text before the
        ' first hyphen, so "17-Label" gives "17", and text without a hyphen is kept whole.
        If cboReturnCode.Text = "" Then
            itr4json.ITR.ITR4.FilingStatus.ReturnFileSec = "21"
        Else
            itr4json.ITR.ITR4.FilingStatus.ReturnFileSec = IIf(cboReturnCode.Text Is Nothing, "21", Split(cboReturnCode.Text, "-", -1, CompareMethod.Binary)(0))
        End If
        ' NewTaxRegime is assigned here and again in the two If blocks below, and the last
        ' assignment is the one serialized. All three use the same exact "Yes" test, so the result
        ' is Y only for "Yes" and N for anything else.
        itr4json.ITR.ITR4.FilingStatus.NewTaxRegime = IIf(cboTaxnew1.Text = "Yes", "Y", "N")

        ' OptingNewTaxRegime takes 3 or 4 under Yes and 1 or 2 otherwise, chosen by rdoContOpt and
        ' rdoOptNow, and the numbers are written as they stand. The rdoNoteligible check further
        ' down can replace any of them with 5.
        If cboTaxnew1.Text = "Yes" Then
            itr4json.ITR.ITR4.FilingStatus.NewTaxRegime = "Y"
            If rdoContOpt.Checked = True Then
                itr4json.ITR.ITR4.FilingStatus.OptingNewTaxRegime = 3
            Else
                itr4json.ITR.ITR4.FilingStatus.OptingNewTaxRegime = 4
            End If
        Else
            itr4json.ITR.ITR4.FilingStatus.NewTaxRegime = "N"
            If rdoOptNow.Checked = True Then
                itr4json.ITR.ITR4.FilingStatus.OptingNewTaxRegime = 1
            Else
                itr4json.ITR.ITR4.FilingStatus.OptingNewTaxRegime = 2
            End If
        End If
        ' The top-level Form10IE date and acknowledgement are optional and do not depend on the
        ' regime choice. An unparseable date or a blank number leaves the matching field unset.
        If IsDate(mskForm10IEDate.Text) = True Then itr4json.ITR.ITR4.FilingStatus.Form10IEDate = Format(CDate(mskForm10IEDate.Text), "yyyy-MM-dd")
        If Trim(txtForm10IEAckNo.Text) <> "" Then itr4json.ITR.ITR4.FilingStatus.Form10IEAckNo = Trim(txtForm10IEAckNo.Text)
        ' Under Yes, a NewTaxRegimeDtls node with its own Form10IE details is built from the
        ' second set of controls: CboAY1, mskForm10IEDate1 and txtForm10IEAckNo1. Its
        ' AssessmentYear is the combo text as shown, not cut to four characters like the header
        ' year.
        If cboTaxnew1.Text = "Yes" Then
            itr4json.ITR.ITR4.FilingStatus.NewTaxRegime = "Y"
            itr4json.ITR.ITR4.FilingStatus.NewTaxRegimeDtls = New ITR4U_23MainJson.ITRJson.FilingstatusJson.NewTaxRegimeDtlsJson
            itr4json.ITR.ITR4.FilingStatus.NewTaxRegimeDtls.AssessmentYear = CboAY1.Text
            itr4json.ITR.ITR4.FilingStatus.NewTaxRegimeDtls.Form10IEDtls = New ITR4U_23MainJson.ITRJson.FilingstatusJson.NewTaxRegimeDtlsJson.Form10IEDtlsJson
            If IsDate(mskForm10IEDate1.Text) = True Then itr4json.ITR.ITR4.FilingStatus.NewTaxRegimeDtls.Form10IEDtls.Form10IEDate = Format(CDate(mskForm10IEDate1.Text), "yyyy-MM-dd")
            If Trim(txtForm10IEAckNo1.Text) <> "" Then itr4json.ITR.ITR4.FilingStatus.NewTaxRegimeDtls.Form10IEDtls.Form10IEAckNo = Trim(txtForm10IEAckNo1.Text)
        Else
            itr4json.ITR.ITR4.FilingStatus.NewTaxRegime = "N"
        End If
        ' The opt-out block mirrors the block above but uses the third set of controls.
        ' OptedOutNewTaxRegime is Y only for exact "Yes", and the details node exists only in that
        ' case.
        If cboTaxnew2.Text = "Yes" Then
            itr4json.ITR.ITR4.FilingStatus.OptedOutNewTaxRegime = "Y"
            itr4json.ITR.ITR4.FilingStatus.OptedOutNewTaxRegimeDtls = New ITR4U_23MainJson.ITRJson.FilingstatusJson.OptedOutNewTaxRegimeDtlsJson
            itr4json.ITR.ITR4.FilingStatus.OptedOutNewTaxRegimeDtls.AssessmentYear = CboAY2.Text

            itr4json.ITR.ITR4.FilingStatus.OptedOutNewTaxRegimeDtls.Form10IEDtls = New ITR4U_23MainJson.ITRJson.FilingstatusJson.OptedOutNewTaxRegimeDtlsJson.Form10IEDtlsJson
            If IsDate(mskForm10IEDate2.Text) = True Then itr4json.ITR.ITR4.FilingStatus.OptedOutNewTaxRegimeDtls.Form10IEDtls.Form10IEDate = Format(CDate(mskForm10IEDate2.Text), "yyyy-MM-dd")
            If Trim(txtForm10IEAckNo2.Text) <> "" Then itr4json.ITR.ITR4.FilingStatus.OptedOutNewTaxRegimeDtls.Form10IEDtls.Form10IEAckNo = Trim(txtForm10IEAckNo2.Text)

        Else
            itr4json.ITR.ITR4.FilingStatus.OptedOutNewTaxRegime = "N"
        End If
        ' This check runs after both regime blocks, so a checked rdoNoteligible replaces whichever
        ' of 1 to 4 was chosen with 5.
        If rdoNoteligible.Checked = True Then itr4json.ITR.ITR4.FilingStatus.OptingNewTaxRegime = 5
        ' Every seventh-provisio flag and amount is written inside the Yes branch. With "No" or a
        ' blank combo, only SeventhProvisio139 = "N" is written and all the related fields stay
        ' unset.
        If cboSevenProvo.Text = "Yes" Then
            itr4json.ITR.ITR4.FilingStatus.SeventhProvisio139 = "Y"
            ' The deposit flag is Y when the combo says Yes or the amount is positive, so an
            ' amount of 2 with the combo at No still gives Y and writes 2. When the flag is N, the
            ' amount field is not written.
            If cboDiposited1Crore.Text = "Yes" Or Val(txtDiposited1Crore.Text) > 0 Then
                itr4json.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y"
                itr4json.ITR.ITR4.FilingStatus.AmtSeventhProvisio139i = Val(txtDiposited1Crore.Text)
            Else
                itr4json.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "N"
            End If
            ' Unlike the deposit test, the travel and electricity flags follow the combo alone, so
            ' an amount typed while the combo is at No is ignored.
            If cboTravelExpenses.Text = "Yes" Then
                itr4json.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y"
                itr4json.ITR.ITR4.FilingStatus.AmtSeventhProvisio139ii = Val(txtTravelExpenses.Text)
            Else
                itr4json.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N"
            End If
            If cboElectric.Text = "Yes" Then
                itr4json.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y"
                itr4json.ITR.ITR4.FilingStatus.AmtSeventhProvisio139iii = Val(txtElectric.Text)
            Else
                itr4json.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N"
            End If
            If cboclauseiv7provisio139i.Text = "Yes" Then itr4json.ITR.ITR4.FilingStatus.clauseiv7provisio139i = "Y" Else itr4json.ITR.ITR4.FilingStatus.clauseiv7provisio139i = "N"
            ' Each row of the clause iv grid becomes one list entry, with column 0 as the nature
            ' and column 1 as the amount through Val. Rows are read from index 0 to
            ' NonEmptyRowCount minus one, so filled rows must sit at the top with no blank rows
            ' between them.
            If sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0 Then
                ' The list is created only inside this row check, so clauseiv7provisio139iDtls
                ' stays Nothing when the grid is empty.
                itr4json.ITR.ITR4.FilingStatus.clauseiv7provisio139iDtls = New List(Of ITR4U_23MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson)
                For i = 0 To sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1
                    Dim clauseiv7provisio139iDtlsJson As New ITR4U_23MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson
                    clauseiv7provisio139iDtlsJson.clauseiv7provisio139iNature = sprclauseiv7provisio139iType_Sheet1.Cells(i, 0).Value
                    clauseiv7provisio139iDtlsJson.clauseiv7provisio139iAmount = Val(sprclauseiv7provisio139iType_Sheet1.Cells(i, 1).Value)
                    itr4json.ITR.ITR4.FilingStatus.clauseiv7provisio139iDtls.Add(clauseiv7provisio139iDtlsJson)
                Next
            End If
        Else
            itr4json.ITR.ITR4.FilingStatus.SeventhProvisio139 = "N"
        End If
        ' The receipt number, notice number and notice date are each optional, and blank or
        ' unparseable input leaves the field unset. OrigRetFiledDate reads a plain text box rather
        ' than a masked one, behind the same IsDate guard.
        If txtAcknowNo.Text.Trim <> "" Then itr4json.ITR.ITR4.FilingStatus.ReceiptNo = Trim(txtAcknowNo.Text)
        If txtNoticeNo.Text.Trim <> "" Then itr4json.ITR.ITR4.FilingStatus.NoticeNo = Trim(txtNoticeNo.Text)
        If IsDate(txtRetDate.Text) = True Then itr4json.ITR.ITR4.FilingStatus.OrigRetFiledDate = Format(CDate(txtRetDate.Text), "yyyy-MM-dd")

        If IsDate(mskNoticeDate.Text) = True Then itr4json.ITR.ITR4.FilingStatus.NoticeDateUnderSec = Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd")
        ' The representative node is created only for exact "Yes"; otherwise only the N flag is
        ' written.
        If cboAsseseeRepFlg.Text = "Yes" Then
            itr4json.ITR.ITR4.FilingStatus.AsseseeRepFlg = "Y"
            itr4json.ITR.ITR4.FilingStatus.AssesseeRep = New ITR4U_23MainJson.ITRJson.AssesseeRepJson
            itr4json.ITR.ITR4.FilingStatus.AssesseeRep.RepName = Trim(txtReprName.Text)
            ' RepCapacity is the first character of the combo text in upper case, so an entry
            ' starting with "r" gives "R". The blank check guards Substring, which would throw on
            ' an empty string.
            If cboRepCapacity.Text <> "" Then
                itr4json.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = UCase(cboRepCapacity.Text.Substring(0, 1).ToString)
            Else
                itr4json.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = ""
            End If


            ' The representative address is written untrimmed, and the PAN from the masked box is
            ' upper-cased.
            itr4json.ITR.ITR4.FilingStatus.AssesseeRep.RepAddress = txtReprAddress.Text
            itr4json.ITR.ITR4.FilingStatus.AssesseeRep.RepPAN = UCase(mskReprPAN.Text)
            ' The representative's Aadhaar is optional. The emptiness test uses the raw text,
            ' while the value written is trimmed.
            If txtReprAadhar.Text <> "" Then itr4json.ITR.ITR4.FilingStatus.AssesseeRep.RepAadhaar = Trim(txtReprAadhar.Text)
        Else
            itr4json.ITR.ITR4.FilingStatus.AsseseeRepFlg = "N"
        End If

        ' PartA_139_8A is created and filled on every run, whatever the return code. Its PAN, name
        ' and Aadhaar come from the separate ITRU controls, not from PersonalInfo.
        itr4json.ITR.ITR4.PartA_139_8A = New ITR4U_23MainJson.ITRJson.ITR4Json.PartA_139_8AJson

        itr4json.ITR.ITR4.PartA_139_8A.PAN = mskITRUpan.Text
        itr4json.ITR.ITR4.PartA_139_8A.Name = Trim(txtITRUAssesseeName.Text)
        itr4json.ITR.ITR4.PartA_139_8A.AadhaarCardNo = txtITRUAdhaarNo.Text
        If txtAadharId.Text <> "" Then itr4json.ITR.ITR4.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text

        ' AadhaarEnrolmentId ends up as txtITRUAdhaarId.Text in every case, including an empty
        ' string.
        itr4json.ITR.ITR4.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text
        ' Strings.Left gives the same four-character year that the Mid call produced for
        ' Form_ITR4.
        itr4json.ITR.ITR4.PartA_139_8A.AssessmentYear = Strings.Left(TPITRMod1.strAY, 4)
        ' Only exact "Yes" gives Y; blank or any other text gives N. LaidOutIn_139_8A below
        ' follows the same IIf rule.
        itr4json.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY = IIf(cboITRUAssyr.Text = "Yes", "Y", "N")
        ' Splitting on "-" keeps the text before the first hyphen. An empty combo yields an empty
        ' string, because splitting "" returns one empty element, so indexing 0 does not fail.
        itr4json.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split("-")(0)
        ' The earlier-filing node is built only when an entry has been picked in cboITRUField139.
        ' Its date is optional, and the ITR form and acknowledgement are copied as typed.
        If cboITRUField139.Text <> "" Then

            itr4json.ITR.ITR4.PartA_139_8A.Applicable_139_8A = New ITR4U_23MainJson.ITRJson.ITR4Json.PartA_139_8AJson.Applicable_139_8AJson
            itr4json.ITR.ITR4.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text
            itr4json.ITR.ITR4.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text

            If IsDate(mskITRUDate.Text) = True Then itr4json.ITR.ITR4.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Format(CDate(mskITRUDate.Text), "yyyy-MM-dd")
        End If

        itr4json.ITR.ITR4.PartA_139_8A.LaidOutIn_139_8A = IIf(cboITRUfill139.Text = "Yes", "Y", "N")
        ' ITRFormUpdatingInc is the fixed literal "ITR4".
        itr4json.ITR.ITR4.PartA_139_8A.ITRFormUpdatingInc = "ITR4"
        ' Each non-empty row of the reasons grid adds one reason, taken from the Value object of
        ' column 0.
        If sprITRUReasons_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.PartA_139_8A.UpdatingInc = New ITR4U_23MainJson.ITRJson.ITR4Json.PartA_139_8AJson.UpdatingIncJson
            itr4json.ITR.ITR4.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = New List(Of ITR4U_23MainJson.ITRJson.ITR4Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson)
            For i = 0 To sprITRUReasons_Sheet1.NonEmptyRowCount - 1
                Dim ReasonsForUpdatingIncDtls As New ITR4U_23MainJson.ITRJson.ITR4Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson
                ReasonsForUpdatingIncDtls.ReasonsForUpdatingIncome = sprITRUReasons_Sheet1.Cells(i, 0).Value
                itr4json.ITR.ITR4.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(ReasonsForUpdatingIncDtls)

            Next

        End If
        ' UpdatingInc exists only if reason rows were found, so it is created here if it is still
        ' Nothing. Without this step, the DIN assignment would throw NullReferenceException on a
        ' return with no reasons.
        If itr4json.ITR.ITR4.PartA_139_8A.UpdatingInc Is Nothing Then itr4json.ITR.ITR4.PartA_139_8A.UpdatingInc = New ITR4U_23MainJson.ITRJson.ITR4Json.PartA_139_8AJson.UpdatingIncJson
        itr4json.ITR.ITR4.PartA_139_8A.UpdatingInc.DIN = txtDINNo.Text
        ' DateofNotice is optional and is set only for a parseable date.
        If IsDate(mskDate148.Text) = True Then itr4json.ITR.ITR4.PartA_139_8A.UpdatingInc.DateofNotice = Format(CDate(mskDate148.Text), "yyyy-MM-dd")

        ' Keeps the text before the first hyphen, and an empty combo gives an empty string.
        itr4json.ITR.ITR4.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split("-")(0)

        ' The carried-forward node is built when either the combo is filled or the grid has rows.
        ' With rows but a blank combo, UnabsorbedDepreciation is written as N.
        If cboITRU12.Text <> "" Or sprITRUReturn_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL = New ITR4U_23MainJson.ITRJson.ITR4Json.PartA_139_8AJson.RetrntoRedCarriedFLJson
            itr4json.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = IIf(cboITRU12.Text = "Yes", "Y", "N")
            ' Each row supplies the year, the filed-effect flag and the return type from columns 0
            ' to 2, copied as raw cell Values without conversion.
            If sprITRUReturn_Sheet1.NonEmptyRowCount > 0 Then
                itr4json.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear = New ITR4U_23MainJson.ITRJson.ITR4Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson
                itr4json.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls = New List(Of ITR4U_23MainJson.ITRJson.ITR4Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson)
                For i = 0 To sprITRUReturn_Sheet1.NonEmptyRowCount - 1
                    Dim UDYear As New ITR4U_23MainJson.ITRJson.ITR4Json.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson
                    UDYear.UnabsorbedDepreciationYear = sprITRUReturn_Sheet1.Cells(i, 0).Value
                    UDYear.ReturnFiledEffectFlg = sprITRUReturn_Sheet1.Cells(i, 1).Value
                    UDYear.ReturnType = sprITRUReturn_Sheet1.Cells(i, 2).Value
                    itr4json.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls.Add(UDYear)
                Next
            End If
        End If

        ' The Part B figures are written on every run. Each comes from its text box through Val,
        ' so a blank box gives 0, and nothing here recomputes or cross-checks them.
        itr4json.ITR.ITR4.PartB_ATI = New ITR4U_23MainJson.ITRJson.ITR4Json.PartB_ATIJson
        itr4json.ITR.ITR4.PartB_ATI.HeadOfInc = New ITR4U_23MainJson.ITRJson.ITR4Json.PartB_ATIJson.HeadOfIncJson
        itr4json.ITR.ITR4.PartB_ATI.HeadOfInc.Salaries = Val(txtITRUSal.Text)
        itr4json.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromHP = Val(txtITRUHP.Text)
        itr4json.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromBP = Val(txtITRUBP.Text)
        itr4json.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromCG = Val(txtITRUCG.Text)
        itr4json.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromOS = Val(txtITRUOS.Text)
        itr4json.ITR.ITR4.PartB_ATI.HeadOfInc.Total = Val(txtITRUTotHead.Text)
        itr4json.ITR.ITR4.PartB_ATI.LatestTotInc = Val(txtITRUtotInconLastValidRet.Text)
        itr4json.ITR.ITR4.PartB_ATI.UpdatedTotInc = Val(txtITRUTotIncPartBTI.Text)
        itr4json.ITR.ITR4.PartB_ATI.AmtPayable = Val(txtITRUAmtPayable.Text)
        itr4json.ITR.ITR4.PartB_ATI.AmtRefundable = Val(txtITRUAmtRefundable.Text)
        itr4json.ITR.ITR4.PartB_ATI.LastAmtPayable = Val(txtITRUAmtPayableonLastValidRet.Text)
        itr4json.ITR.ITR4.PartB_ATI.Refund = Val(txtITRURefundClaimed.Text)
        itr4json.ITR.ITR4.PartB_ATI.TotRefund = Val(txtITRURefundIssue.Text)
        itr4json.ITR.ITR4.PartB_ATI.FeeIncUS234F = Val(txtITRU234F.Text)
        itr4json.ITR.ITR4.PartB_ATI.RegAssessementTAX = Val(txtITRURegularSA.Text)
        itr4json.ITR.ITR4.PartB_ATI.AggrLiabilityRefund = Val(txtITRUAggTaxLiaRefundIssue.Text)
        itr4json.ITR.ITR4.PartB_ATI.AggrLiabilityNoRefund = Val(txtITRUAggTaxLiaRefundNotIssue.Text)
        itr4json.ITR.ITR4.PartB_ATI.AddtnlIncTax = Val(txtITRUAddiTaxLia.Text)
        itr4json.ITR.ITR4.PartB_ATI.NetPayable = Val(txtITRUNetAmtPayable.Text)
        itr4json.ITR.ITR4.PartB_ATI.TaxUS140B = Val(txtITRUTax140B.Text)
        itr4json.ITR.ITR4.PartB_ATI.TaxDue10_11 = Val(txtITRUTaxDue.Text)


        ' Schedule IT1 exists only when its grid has rows. Serial numbers are 1-based strings, so
        ' the third row gets "3".
        If sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.PartB_ATI.ScheduleIT1 = New ITR4U_23MainJson.ITRJson.ITR4Json.PartB_ATIJson.ScheduleIT1Json
            itr4json.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1 = New ITR4U_23MainJson.ITRJson.ITR4Json.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json
            itr4json.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments = New List(Of ITR4U_23MainJson.ITRJson.ITR4Json.PartB_ATIJson.ITTaxPaymentsJson)
            For i = 0 To sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1
                Dim ITTaxPayments As New ITR4U_23MainJson.ITRJson.ITR4Json.PartB_ATIJson.ITTaxPaymentsJson
                ITTaxPayments.slno = (i + 1).ToString
                ' A blank BSR cell is replaced with the number 0; otherwise the cell text is
                ' passed through unconverted.
                ITTaxPayments.BSRCode = IIf(sprITRUTxPayment_Sheet1.Cells(i, 0).Text = "", 0, sprITRUTxPayment_Sheet1.Cells(i, 0).Text)
                ' The deposit date is written only when the cell text parses as a date; otherwise
                ' DateDep stays unset for that row.
                If IsDate(sprITRUTxPayment_Sheet1.Cells(i, 1).Text) = True Then ITTaxPayments.DateDep = Format(CDate(sprITRUTxPayment_Sheet1.Cells(i, 1).Text), "yyyy-MM-dd")
                ITTaxPayments.SrlNoOfChaln = sprITRUTxPayment_Sheet1.Cells(i, 2).Value
                ' The challan serial and the amount take the cell's Value object as it is, without
                ' Val, so any conversion is left to the property types.
                ITTaxPayments.Amt = sprITRUTxPayment_Sheet1.Cells(i, 3).Value
                itr4json.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments.Add(ITTaxPayments)
            Next
            ' The schedule total comes from txtITRU140B, not from summing the rows added above.
            itr4json.ITR.ITR4.PartB_ATI.ScheduleIT1.Total = Val(txtITRU140B.Text)
        End If

        ' Schedule IT2 repeats the IT1 logic with its own grid and total box, and numbers its rows
        ' from 1 again.
        If sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.PartB_ATI.ScheduleIT2 = New ITR4U_23MainJson.ITRJson.ITR4Json.PartB_ATIJson.ScheduleIT2Json
            itr4json.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2 = New ITR4U_23MainJson.ITRJson.ITR4Json.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json
            itr4json.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments = New List(Of ITR4U_23MainJson.ITRJson.ITR4Json.PartB_ATIJson.ITTaxPaymentsJson)
            For i = 0 To sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1
                Dim ITTaxPayments As New ITR4U_23MainJson.ITRJson.ITR4Json.PartB_ATIJson.ITTaxPaymentsJson
                ITTaxPayments.slno = (i + 1).ToString
                ITTaxPayments.BSRCode = IIf(sprITRUTxPayment2_Sheet1.Cells(i, 0).Text = "", 0, sprITRUTxPayment2_Sheet1.Cells(i, 0).Text)
                If IsDate(sprITRUTxPayment2_Sheet1.Cells(i, 1).Text) = True Then ITTaxPayments.DateDep = Format(CDate(sprITRUTxPayment2_Sheet1.Cells(i, 1).Text), "yyyy-MM-dd")
                ITTaxPayments.SrlNoOfChaln = sprITRUTxPayment2_Sheet1.Cells(i, 2).Value
                ITTaxPayments.Amt = sprITRUTxPayment2_Sheet1.Cells(i, 3).Value
                itr4json.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments.Add(ITTaxPayments)
            Next
            itr4json.ITR.ITR4.PartB_ATI.ScheduleIT2.Total = Val(txtITRU140B2.Text)
        End If

        ' ReleifUS89 belongs to Part B and is written before the IncomeDeductions section is
        ' started.
        itr4json.ITR.ITR4.PartB_ATI.ReleifUS89 = Val(txtITRURelifamt.Text)
        ' IncomeDeductions is created on every run, and its scalar fields are written even when
        ' they are zero.
        itr4json.ITR.ITR4.IncomeDeductions = New ITR4U_23MainJson.ITRJson.IncomedeductionsJson

        itr4json.ITR.ITR4.IncomeDeductions.IncomeFromBusinessProf = Val(txtBusinessIncome.Text)

        ' GrossSalary is summed here from the three component boxes, so 500000 + 20000 + 0 gives
        ' 520000. The three components are also written separately.
        itr4json.ITR.ITR4.IncomeDeductions.GrossSalary = Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text)
        itr4json.ITR.ITR4.IncomeDeductions.Salary = Val(txtSal.Text)
        itr4json.ITR.ITR4.IncomeDeductions.PerquisitesValue = Val(txtSalPer.Text)
        itr4json.ITR.ITR4.IncomeDeductions.ProfitsInSalary = Val(txtSalLieu.Text)
        itr4json.ITR.ITR4.IncomeDeductions.IncomeNotified89A = Val(txtSalNotified89A.Text)
        ' The 89A country list is created only for a positive notified amount. Its rows come from
        ' sprSal89A with no separate row check, so when that grid has no rows the list is created
        ' empty.
        If Val(txtSalNotified89A.Text) > 0 Then
            itr4json.ITR.ITR4.IncomeDeductions.IncomeNotified89AType = New List(Of ITR4U_23MainJson.ITRJson.IncomedeductionsJson.IncomeNotified89ATypeJson)
            For i = 0 To sprSal89A_Sheet1.NonEmptyRowCount - 1
                Dim IncomeNotified89ATypeJson As New ITR4U_23MainJson.ITRJson.IncomedeductionsJson.IncomeNotified89ATypeJson
                IncomeNotified89ATypeJson.NOT89ACountrycode = sprSal89A_Sheet1.Cells(i, 0).Value
                IncomeNotified89ATypeJson.NOT89AAmount = Val(sprSal89A_Sheet1.Cells(i, 1).Value)
                itr4json.ITR.ITR4.IncomeDeductions.IncomeNotified89AType.Add(IncomeNotified89ATypeJson)
            Next
        End If

        itr4json.ITR.ITR4.IncomeDeductions.IncomeNotifiedOther89A = Val(txtSalOthNotified89A.Text)
        ' Allowance rows whose column 0 text starts with "Sec" pass that Value through as the
        ' nature. Any other row is written as "OTH", with its description from column 1. Column 2
        ' supplies the amount in both cases.
        If sprSalAllowance_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.IncomeDeductions.AllwncExemptUs10 = New ITR4U_23MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json
            itr4json.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls = New List(Of ITR4U_23MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson)
            For i = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
                Dim AllwncExemptUs10DtlsJson As New ITR4U_23MainJson.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson

                If sprSalAllowance_Sheet1.Cells(i, 0).Text.StartsWith("Sec") Then
                    AllwncExemptUs10DtlsJson.SalNatureDesc = sprSalAllowance_Sheet1.Cells(i, 0).Value
                Else
                    AllwncExemptUs10DtlsJson.SalNatureDesc = "OTH"
                    AllwncExemptUs10DtlsJson.SalOthNatOfInc = sprSalAllowance_Sheet1.Cells(i, 1).Text
                End If

                AllwncExemptUs10DtlsJson.SalOthAmount = Val(sprSalAllowance_Sheet1.Cells(i, 2).Value)
                itr4json.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Add(AllwncExemptUs10DtlsJson)
            Next

            ' The allowance total is read from txtSalAllow, not summed from the rows.
            itr4json.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10 = Val(txtSalAllow.Text)
        End If

        itr4json.ITR.ITR4.IncomeDeductions.Increliefus89A = Val(txtIncreliefus89A.Text)

        itr4json.ITR.ITR4.IncomeDeductions.NetSalary = Val(txtSalNet.Text)
        ' DeductionUs16 is the sum of the three sub-deductions, so 50000 + 0 + 2500 gives 52500.
        ' Each part is also written separately.
        itr4json.ITR.ITR4.IncomeDeductions.DeductionUs16 = Val(txtSal16iaDed.Text) + Val(txtSal16iiDed.Text) + Val(txtSal16iiiDed.Text)
        itr4json.ITR.ITR4.IncomeDeductions.DeductionUs16ia = Val(txtSal16iaDed.Text)
        itr4json.ITR.ITR4.IncomeDeductions.EntertainmntalwncUs16ii = Val(txtSal16iiDed.Text)
        itr4json.ITR.ITR4.IncomeDeductions.ProfessionalTaxUs16iii = Val(txtSal16iiiDed.Text)
        itr4json.ITR.ITR4.IncomeDeductions.IncomeFromSal = Val(txtSalIncome.Text)

        ' TypeOfHP is considered only when some house-property figure is non-zero or a type is
        ' chosen; otherwise it stays unset. Negative figures count as non-zero.
        If Not Val(txtHouseIncome.Text) = 0 Or Not Val(txtHpInterest.Text) = 0 Or Not Val(txtHPRent.Text) = 0 Or cboHPType.Text <> "" Then
            ' With figures present but no type chosen, an empty string is written. With a type
            ' chosen, only its first character is kept.
            If cboHPType.Text = "" Then
                itr4json.ITR.ITR4.IncomeDeductions.TypeOfHP = ""
            Else
                itr4json.ITR.ITR4.IncomeDeductions.TypeOfHP = cboHPType.Text.Substring(0, 1)
            End If

        End If

        ' These house-property amounts are written on every run, as 0 when their boxes are blank.
        itr4json.ITR.ITR4.IncomeDeductions.GrossRentReceived = Val(txtHPRent.Text)
        itr4json.ITR.ITR4.IncomeDeductions.TaxPaidlocalAuth = Val(txtHPMuncipal.Text)
        itr4json.ITR.ITR4.IncomeDeductions.AnnualValue = Val(txtHPAnnu.Text)
        itr4json.ITR.ITR4.IncomeDeductions.AnnualValue30Percent = Val(txtHP30.Text)
        itr4json.ITR.ITR4.IncomeDeductions.InterestPayable = Val(txtHpInterest.Text)
        itr4json.ITR.ITR4.IncomeDeductions.ArrearsUnrealizedRentRcvd = Val(txtHPUnrealiseRent.Text)
        itr4json.ITR.ITR4.IncomeDeductions.TotalIncomeOfHP = Val(txtHouseIncome.Text)
        itr4json.ITR.ITR4.IncomeDeductions.IncomeOthSrc = Val(txtOtherIncom.Text)

        ' Other-source rows take one of three shapes, decided by column 0. "NOT89A" carries a
        ' country-and-amount list, "OTH" takes its description from column 1, and any other code
        ' is passed through as the nature. Column 2 holds the amount in all three cases.
        If sprOS_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.IncomeDeductions.OthersInc = New ITR4U_23MainJson.ITRJson.IncomedeductionsJson.OthersincJson
            itr4json.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc = New List(Of ITR4U_23MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype)
            For i = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
                Dim OthersIncDtlsOthSrctype As New ITR4U_23MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype
                If sprOS_Sheet1.Cells(i, 0).Value = "NOT89A" Then
                    OthersIncDtlsOthSrctype.OthSrcNatureDesc = sprOS_Sheet1.Cells(i, 0).Value

                    OthersIncDtlsOthSrctype.NOT89A = New List(Of ITR4U_23MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AJson)
                    Dim NOT89AJson As New ITR4U_23MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AJson
                    ' When the cell contains a hyphen, the country code is the trimmed text before
                    ' it, so "AB - Name" gives "AB". Otherwise the whole cell text is used.
                    If sprOS_Sheet1.Cells(i, 1).Text.Contains("-") Then
                        NOT89AJson.NOT89ACountrycode = Trim(sprOS_Sheet1.Cells(i, 1).Text.Split("-")(0))
                    Else
                        NOT89AJson.NOT89ACountrycode = sprOS_Sheet1.Cells(i, 1).Text
                    End If

                    NOT89AJson.NOT89AAmount = Val(sprOS_Sheet1.Cells(i, 2).Value)
                    ' Each NOT89A row gets its own list holding a single element.
                    OthersIncDtlsOthSrctype.NOT89A.Add(NOT89AJson)
                ElseIf sprOS_Sheet1.Cells(i, 0).Value <> "OTH" Then
                    OthersIncDtlsOthSrctype.OthSrcNatureDesc = sprOS_Sheet1.Cells(i, 0).Value
                Else
                    OthersIncDtlsOthSrctype.OthSrcNatureDesc = "OTH"
                    OthersIncDtlsOthSrctype.OthSrcOthNatOfInc = sprOS_Sheet1.Cells(i, 1).Text
                End If
                ' OthSrcOthAmount is set for every row, including NOT89A rows whose amount also
                ' went into the country entry.
                OthersIncDtlsOthSrctype.OthSrcOthAmount = Val(sprOS_Sheet1.Cells(i, 2).Value)
                itr4json.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.Add(OthersIncDtlsOthSrctype)

                ' A DIV row takes its five accrual buckets from row 0, columns 1 to 5, of
                ' sprOSAccruDtls, so every DIV row receives the same figures from row 0.
                If sprOS_Sheet1.Cells(i, 0).Value = "DIV" Then
                    OthersIncDtlsOthSrctype.DividendInc = New ITR4U_23MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson
                    OthersIncDtlsOthSrctype.DividendInc.DateRange = New ITR4U_23MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson.DaterangeJSon

                    OthersIncDtlsOthSrctype.DividendInc.DateRange.Upto15Of6 = Val(sprOSAccruDtls_Sheet1.Cells(0, 1).Value)
                    OthersIncDtlsOthSrctype.DividendInc.DateRange.Upto15Of9 = Val(sprOSAccruDtls_Sheet1.Cells(0, 2).Value)
                    OthersIncDtlsOthSrctype.DividendInc.DateRange.Up16Of9To15Of12 = Val(sprOSAccruDtls_Sheet1.Cells(0, 3).Value)
                    OthersIncDtlsOthSrctype.DividendInc.DateRange.Up16Of12To15Of3 = Val(sprOSAccruDtls_Sheet1.Cells(0, 4).Value)
                    OthersIncDtlsOthSrctype.DividendInc.DateRange.Up16Of3To31Of3 = Val(sprOSAccruDtls_Sheet1.Cells(0, 5).Value)
                End If

                ' A NOT89A row reads its accrual buckets from row 1 of the same grid. Row 0
                ' therefore serves dividends and row 1 serves NOT89A income.
                If sprOS_Sheet1.Cells(i, 0).Value = "NOT89A" Then
                    OthersIncDtlsOthSrctype.NOT89AInc = New ITR4U_23MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AIncJson
                    OthersIncDtlsOthSrctype.NOT89AInc.DateRange = New ITR4U_23MainJson.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.NOT89AIncJson.DaterangeJSon

                    OthersIncDtlsOthSrctype.NOT89AInc.DateRange.Upto15Of6 = Val(sprOSAccruDtls_Sheet1.Cells(1, 1).Value)
                    OthersIncDtlsOthSrctype.NOT89AInc.DateRange.Upto15Of9 = Val(sprOSAccruDtls_Sheet1.Cells(1, 2).Value)
                    OthersIncDtlsOthSrctype.NOT89AInc.DateRange.Up16Of9To15Of12 = Val(sprOSAccruDtls_Sheet1.Cells(1, 3).Value)
                    OthersIncDtlsOthSrctype.NOT89AInc.DateRange.Up16Of12To15Of3 = Val(sprOSAccruDtls_Sheet1.Cells(1, 4).Value)
                    OthersIncDtlsOthSrctype.NOT89AInc.DateRange.Up16Of3To31Of3 = Val(sprOSAccruDtls_Sheet1.Cells(1, 5).Value)
                End If

            Next
        End If
        ' These three values are copied from their boxes, and GrossTotIncome is not recomputed
        ' from the income heads above.
        itr4json.ITR.ITR4.IncomeDeductions.DeductionUs57iia = Val(txtDed57iia.Text)
        itr4json.ITR.ITR4.IncomeDeductions.Increliefus89AOS = Val(txtIncreliefus89AOS.Text)
        itr4json.ITR.ITR4.IncomeDeductions.GrossTotIncome = Val(txtGrossTotalIncome.Text)

        ' The UsrDeductUndChapVIA block is created on every run and filled from column 1 of the
        ' deduction grid. Codes not listed in the Select Case are skipped, and when a code appears
        ' twice the later row wins.
        itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA = New ITR4U_23MainJson.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            Select Case sprDeduction_Sheet1.Cells(i, 0).Text
                Case "80C"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80C = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80CCC"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCC = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80CCDEmployeeOrSE"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80CCD1B"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80CCDEmployer"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80D"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80D = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80DD"
                    ' 80DD, 80DDB and 80U also record a user type: the text of column 3 is trimmed
                    ' and passed to a helper, and the helper's result is stored.
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDUsrType = get80DDUserTypeInt(Trim(sprDeduction_Sheet1.Cells(i, 3).Text))
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DD = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80DDB"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType = get80DDBUserTypeInt(Trim(sprDeduction_Sheet1.Cells(i, 3).Text))
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDB = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80E"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80E = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80EE"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EE = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80EEA"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEA = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80EEB"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80G"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80G = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80GG"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GG = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80GGC"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80U"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80UUsrType = get80UUserTypeInt(Trim(sprDeduction_Sheet1.Cells(i, 3).Text))
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80U = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80TTA"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTA = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80TTB"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTB = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                Case "80CCH"
                    itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH = Val(sprDeduction_Sheet1.Cells(i, 1).Value)
            End Select
        Next
        itr4json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions = Val(txtDeduction.Text)

        ' The second pass reads the same rows but takes column 2 and fills DeductUndChapVIA. Its
        ' code list matches the first pass, except that no user types are written here.
        itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA = New ITR4U_23MainJson.ITRJson.IncomedeductionsJson.DeductundchapviaJson
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            Select Case sprDeduction_Sheet1.Cells(i, 0).Text
                Case "80C"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80C = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80CCC"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCC = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80CCDEmployeeOrSE"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80CCD1B"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCD1B = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80CCDEmployer"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80D"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80D = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80DD"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DD = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80DDB"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DDB = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80E"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80E = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80EE"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EE = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80EEA"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEA = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80EEB"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEB = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80G"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80G = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80GG"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GG = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80GGC"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GGC = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80U"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80U = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80TTA"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTA = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80TTB"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTB = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80CCH"
                    itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH = Val(sprDeduction_Sheet1.Cells(i, 2).Value)
            End Select
        Next
        ' Each deduction block has its own total box, txtDeduction for the first and
        ' txtTotalDeduction for the second, and neither total is summed from the grid.
        itr4json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions = Val(txtTotalDeduction.Text)
        itr4json.ITR.ITR4.IncomeDeductions.TotalIncome = Val(txtTotalIncome.Text)

        ' The tax computation figures are copied from the form's result boxes; this method
        ' calculates no tax.
        itr4json.ITR.ITR4.TaxComputation = New ITR4U_23MainJson.ITRJson.TaxcomputationJson
        itr4json.ITR.ITR4.TaxComputation.TotalTaxPayable = Val(txtTaxPayableIncome.Text)
        itr4json.ITR.ITR4.TaxComputation.Rebate87A = Val(txt87A.Text)
        itr4json.ITR.ITR4.TaxComputation.TaxPayableOnRebate = Val(txtTaxPayableAfterRebate.Text)
        itr4json.ITR.ITR4.TaxComputation.EducationCess = Val(txtEducationCess.Text)
        itr4json.ITR.ITR4.TaxComputation.GrossTaxLiability = Val(txtTaxPlusSCEduCess.Text)
        ' Section89 is written only when non-zero, so a zero relief leaves the field unset instead
        ' of writing 0.
        If Val(txtRelief89.Text) <> 0 Then itr4json.ITR.ITR4.TaxComputation.Section89 = Val(txtRelief89.Text)
        itr4json.ITR.ITR4.TaxComputation.NetTaxLiability = Val(txtBalanceTaxPayable.Text)
        ' The interest and late-fee fields are written on every run, as 0 when their boxes are
        ' blank.
        itr4json.ITR.ITR4.TaxComputation.IntrstPay = New ITR4U_23MainJson.ITRJson.TaxcomputationJson.IntrstpayJson
        itr4json.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234A = Val(txtInterest234A.Text)
        itr4json.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234B = Val(txtInterest234B.Text)
        itr4json.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234C = Val(txtInterest234C.Text)
        itr4json.ITR.ITR4.TaxComputation.IntrstPay.LateFilingFee234F = Val(txtInterest234F.Text)
        itr4json.ITR.ITR4.TaxComputation.TotTaxPlusIntrstPay = Val(txtTotTxplsIntrst.Text)
        ' Taxes paid and the balance payable are copied as displayed, and TotalTaxesPaid is not
        ' checked against its parts.
        itr4json.ITR.ITR4.TaxPaid = New ITR4U_23MainJson.ITRJson.TaxpaidJson
        itr4json.ITR.ITR4.TaxPaid.TaxesPaid = New ITR4U_23MainJson.ITRJson.TaxpaidJson.TaxespaidJson
        itr4json.ITR.ITR4.TaxPaid.TaxesPaid.AdvanceTax = Val(txtAdvTaxPaid.Text)
        itr4json.ITR.ITR4.TaxPaid.TaxesPaid.TDS = Val(txtTDSPaid.Text)
        itr4json.ITR.ITR4.TaxPaid.TaxesPaid.TCS = Val(txtTCSPaid.Text)
        itr4json.ITR.ITR4.TaxPaid.TaxesPaid.SelfAssessmentTax = Val(txtSATaxPaid.Text)
        itr4json.ITR.ITR4.TaxPaid.TaxesPaid.TotalTaxesPaid = Val(txtTotalTaxPaid.Text)
        itr4json.ITR.ITR4.TaxPaid.BalTaxPayable = Val(txtTaxPayable.Text)
        itr4json.ITR.ITR4.Refund = New ITR4U_23MainJson.ITRJson.RefundJson
        itr4json.ITR.ITR4.Refund.RefundDue = Val(txtRefund.Text)
        ' The bank list is created on every run, so a return with no bank rows still carries an
        ' empty AddtnlBankDetails list.
        itr4json.ITR.ITR4.Refund.BankAccountDtls = New ITR4U_23MainJson.ITRJson.RefundJson.BankaccountdtlsJson
        itr4json.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails = New List(Of ITR4U_23MainJson.ITRJson.RefundJson.BankaccountdtlsJson.AddtnlbankdetailJson)
        For i = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            Dim AddtnlbankdetailJSON As New ITR4U_23MainJson.ITRJson.RefundJson.BankaccountdtlsJson.AddtnlbankdetailJson
            ' The IFSC is trimmed and upper-cased, while the bank name and account number are only
            ' trimmed.
            AddtnlbankdetailJSON.IFSCCode = UCase(Trim(sprSchBA_Sheet1.Cells(i, 0).Text))
            AddtnlbankdetailJSON.BankName = Trim(sprSchBA_Sheet1.Cells(i, 1).Text)
            AddtnlbankdetailJSON.BankAccountNo = Trim(sprSchBA_Sheet1.Cells(i, 2).Text)
            ' UseForRefund holds the strings "true" or "false", not Boolean values, and only exact
            ' "Yes" in column 3 gives "true".
            AddtnlbankdetailJSON.UseForRefund = IIf(sprSchBA_Sheet1.Cells(i, 3).Text = "Yes", "true", "false")
            itr4json.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails.Add(AddtnlbankdetailJSON)
        Next


        ' Schedule 80G exists only when the total or the eligible donation is positive. Inside it,
        ' each of the four donee groups is added only when its own grid has rows.
        If Val(txtTotalDonat80G.Text) > 0 Or Val(txtTotEligibleDonat80G.Text) > 0 Then
            itr4json.ITR.ITR4.Schedule80G = New ITR4U_23MainJson.ITRJson.Schedule80gJson
            If spr80GA_Sheet1.NonEmptyRowCount > 0 Then
                itr4json.ITR.ITR4.Schedule80G.Don100Percent = New ITR4U_23MainJson.ITRJson.Schedule80gJson.Don100percentJson
                itr4json.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan = New List(Of ITR4U_23MainJson.ITRJson.Schedule80gJson.DoneewithpanJson)
                ' All four donee grids share one column layout: 0 name, 1 address, 2 city, 3
                ' state, 4 PIN, 5 PAN, 6 ARN, 7 cash, 8 other mode, 9 total and 10 eligible
                ' amount.
                For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                    Dim DoneewithpanJson As New ITR4U_23MainJson.ITRJson.Schedule80gJson.DoneewithpanJson

                    DoneewithpanJson.DoneeWithPanName = spr80GA_Sheet1.Cells(i, 0).Text

                    DoneewithpanJson.DoneePAN = spr80GA_Sheet1.Cells(i, 5).Text
                    DoneewithpanJson.ArnNbr = spr80GA_Sheet1.Cells(i, 6).Text
                    DoneewithpanJson.AddressDetail = New ITR4U_23MainJson.ITRJson.AddressdetailJson
                    DoneewithpanJson.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells(i, 1).Text
                    DoneewithpanJson.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells(i, 2).Text
                    DoneewithpanJson.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells(i, 3).Text)
                    ' The PIN goes through Val, so a blank cell gives 0, and the state cell text
                    ' was converted by TPITRMod1.EncodeState.
                    DoneewithpanJson.AddressDetail.PinCode = Val(spr80GA_Sheet1.Cells(i, 4).Text)
                    DoneewithpanJson.DonationAmtCash = Val(spr80GA_Sheet1.Cells(i, 7).Value)
                    DoneewithpanJson.DonationAmtOtherMode = Val(spr80GA_Sheet1.Cells(i, 8).Value)
                    DoneewithpanJson.DonationAmt = Val(spr80GA_Sheet1.Cells(i, 9).Value)
                    DoneewithpanJson.EligibleDonationAmt = Val(spr80GA_Sheet1.Cells(i, 10).Value)
                    itr4json.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan.Add(DoneewithpanJson)
                Next
                ' Group totals come from the boxes with the A suffix, not from the rows. Groups B,
                ' C and D below use their own suffixed boxes in the same way.
                itr4json.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentCash = Val(txtCashDonationA.Text)
                itr4json.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentOtherMode = Val(txtOthDonationA.Text)
                itr4json.ITR.ITR4.Schedule80G.Don100Percent.TotDon100Percent = Val(txtAmtDonationA.Text)
                itr4json.ITR.ITR4.Schedule80G.Don100Percent.TotEligibleDon100Percent = Val(txtELgAmtDonationA.Text)
            End If
            ' Group B applies the same row mapping to spr80GB and the B boxes.
            If spr80GB_Sheet1.NonEmptyRowCount > 0 Then
                itr4json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd = New ITR4U_23MainJson.ITRJson.Schedule80gJson.Don50percentnoapprreqdJson
                itr4json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = New List(Of ITR4U_23MainJson.ITRJson.Schedule80gJson.DoneewithpanJson)
                For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                    Dim DoneewithpanJson As New ITR4U_23MainJson.ITRJson.Schedule80gJson.DoneewithpanJson
                    DoneewithpanJson.DoneeWithPanName = spr80GB_Sheet1.Cells(i, 0).Text
                    DoneewithpanJson.DoneePAN = spr80GB_Sheet1.Cells(i, 5).Text
                    DoneewithpanJson.ArnNbr = spr80GB_Sheet1.Cells(i, 6).Text

                    DoneewithpanJson.AddressDetail = New ITR4U_23MainJson.ITRJson.AddressdetailJson
                    DoneewithpanJson.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells(i, 1).Text
                    DoneewithpanJson.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells(i, 2).Text
                    DoneewithpanJson.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells(i, 3).Text)
                    DoneewithpanJson.AddressDetail.PinCode = Val(spr80GB_Sheet1.Cells(i, 4).Text)
                    DoneewithpanJson.DonationAmtCash = Val(spr80GB_Sheet1.Cells(i, 7).Value)
                    DoneewithpanJson.DonationAmtOtherMode = Val(spr80GB_Sheet1.Cells(i, 8).Value)
                    DoneewithpanJson.DonationAmt = Val(spr80GB_Sheet1.Cells(i, 9).Value)
                    DoneewithpanJson.EligibleDonationAmt = Val(spr80GB_Sheet1.Cells(i, 10).Value)
                    itr4json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(DoneewithpanJson)
                Next
                itr4json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = Val(txtCashDonationB.Text)
                itr4json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = Val(txtOthDonationB.Text)
                itr4json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = Val(txtAmtDonationB.Text)
                itr4json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = Val(txtELgAmtDonationB.Text)
            End If
            ' Group C applies the same mapping to spr80GC and the C boxes.
            If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
                itr4json.ITR.ITR4.Schedule80G.Don100PercentApprReqd = New ITR4U_23MainJson.ITRJson.Schedule80gJson.Don100percentapprreqdJson
                itr4json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan = New List(Of ITR4U_23MainJson.ITRJson.Schedule80gJson.DoneewithpanJson)
                If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
                    For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                        Dim DoneewithpanJson As New ITR4U_23MainJson.ITRJson.Schedule80gJson.DoneewithpanJson
                        DoneewithpanJson.DoneeWithPanName = spr80GC_Sheet1.Cells(i, 0).Text
                        DoneewithpanJson.DoneePAN = spr80GC_Sheet1.Cells(i, 5).Text
                        DoneewithpanJson.ArnNbr = spr80GC_Sheet1.Cells(i, 6).Text

                        DoneewithpanJson.AddressDetail = New ITR4U_23MainJson.ITRJson.AddressdetailJson
                        DoneewithpanJson.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells(i, 1).Text
                        DoneewithpanJson.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells(i, 2).Text
                        DoneewithpanJson.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells(i, 3).Text)
                        DoneewithpanJson.AddressDetail.PinCode = Val(spr80GC_Sheet1.Cells(i, 4).Text)
                        DoneewithpanJson.DonationAmtCash = Val(spr80GC_Sheet1.Cells(i, 7).Value)
                        DoneewithpanJson.DonationAmtOtherMode = Val(spr80GC_Sheet1.Cells(i, 8).Value)
                        DoneewithpanJson.DonationAmt = Val(spr80GC_Sheet1.Cells(i, 9).Value)
                        DoneewithpanJson.EligibleDonationAmt = Val(spr80GC_Sheet1.Cells(i, 10).Value)
                        itr4json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(DoneewithpanJson)
                    Next
                End If
                itr4json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = Val(txtCashDonationC.Text)
                itr4json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = Val(txtOthDonationC.Text)
                itr4json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = Val(txtAmtDonationC.Text)
                itr4json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = Val(txtELgAmtDonationC.Text)
            End If
            ' Group D applies the same mapping to spr80GD and the D boxes.
            If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
                itr4json.ITR.ITR4.Schedule80G.Don50PercentApprReqd = New ITR4U_23MainJson.ITRJson.Schedule80gJson.Don50percentapprreqdJson
                itr4json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan = New List(Of ITR4U_23MainJson.ITRJson.Schedule80gJson.DoneewithpanJson)
                If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
                    For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                        Dim DoneewithpanJson As New ITR4U_23MainJson.ITRJson.Schedule80gJson.DoneewithpanJson

                        DoneewithpanJson.DoneeWithPanName = spr80GD_Sheet1.Cells(i, 0).Text
                        DoneewithpanJson.DoneePAN = spr80GD_Sheet1.Cells(i, 5).Text
                        DoneewithpanJson.ArnNbr = spr80GD_Sheet1.Cells(i, 6).Text
                        DoneewithpanJson.AddressDetail = New ITR4U_23MainJson.ITRJson.AddressdetailJson
                        DoneewithpanJson.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells(i, 1).Text
                        DoneewithpanJson.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells(i, 2).Text
                        DoneewithpanJson.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells(i, 3).Text)
                        DoneewithpanJson.AddressDetail.PinCode = Val(spr80GD_Sheet1.Cells(i, 4).Text)
                        DoneewithpanJson.DonationAmtCash = Val(spr80GD_Sheet1.Cells(i, 7).Value)
                        DoneewithpanJson.DonationAmtOtherMode = Val(spr80GD_Sheet1.Cells(i, 8).Value)
                        DoneewithpanJson.DonationAmt = Val(spr80GD_Sheet1.Cells(i, 9).Value)
                        DoneewithpanJson.EligibleDonationAmt = Val(spr80GD_Sheet1.Cells(i, 10).Value)
                        itr4json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(DoneewithpanJson)
                    Next
                End If
                itr4json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = Val(txtCashDonationd.Text)
                itr4json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = Val(txtOthDonationD.Text)
                itr4json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = Val(txtAmtDonationD.Text)
                itr4json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = Val(txtELgAmtDonationD.Text)
            End If


            ' The grand totals for Schedule 80G are copied from the four summary boxes.
            itr4json.ITR.ITR4.Schedule80G.TotalDonationsUs80GCash = Val(txtTotalCashDonat80G.Text)
            itr4json.ITR.ITR4.Schedule80G.TotalDonationsUs80GOtherMode = Val(txtTotalOthDonat80G.Text)
            itr4json.ITR.ITR4.Schedule80G.TotalDonationsUs80G = Val(txtTotalDonat80G.Text)
            itr4json.ITR.ITR4.Schedule80G.TotalEligibleDonationsUs80G = Val(txtTotEligibleDonat80G.Text)
        End If

        ' Schedule 80D is built for every status except exact "Firm".
        If cboStatus.Text <> "Firm" Then
            itr4json.ITR.ITR4.Schedule80D = New ITR4U_23MainJson.ITRJson.Schedule80dJson
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth = New ITR4U_23MainJson.ITRJson.Schedule80dJson.Sec80dselffamsrctznhealthJson
            ' Yes maps to Y and No to N, and any other text, blank included, gives S. The parents
            ' flag below follows the same pattern but falls back to P.
            If cboSeniorCitizenFlag.Text = "Yes" Then
                itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y"
            ElseIf cboSeniorCitizenFlag.Text = "No" Then
                itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N"
            Else : itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S"
            End If
            ' The self-and-family amounts are written whatever the senior-citizen flag says, each
            ' as 0 when its box is blank.
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = Val(txtSelfAndFamily.Text)

            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = Val(txtHealthInsPremSlfFam.Text)
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = Val(txtPrevHlthChckUpSlfFam.Text)
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = Val(txtSelfAndFamilySeniorCitizen.Text)
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = Val(txtHlthInsPremSlfFamSrCtzn.Text)
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = Val(txtPrevHlthChckUpSlfFamSrCtzn.Text)
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = Val(txtMedicalExpSlfFamSrCtzn.Text)
            If cboParentsSeniorCitizenFlag.Text = "Yes" Then
                itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y"
            ElseIf cboParentsSeniorCitizenFlag.Text = "No" Then
                itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N"
            Else : itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P"
            End If

            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = Val(txtParents.Text)
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = Val(txtHlthInsPremParents.Text)
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = Val(txtPrevHlthChckUpParents.Text)
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = Val(txtParentsSeniorCitizen.Text)


            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = Val(txtHlthInsPremParentsSrCtzn.Text)
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = Val(txtPrevHlthChckUpParentsSrCtzn.Text)
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = Val(txtMedicalExpParentsSrCtzn.Text)
            ' EligibleAmountOfDedn comes from its own box and is not derived from the amounts
            ' above.
            itr4json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = Val(txtEligibleAmountOfDedn.Text)
        End If

        ' Exempt rows whose text starts with "Sec", or reads exactly "Agriculture Income", pass
        ' their column 0 Value through. All other rows become "OTH", with the description from
        ' column 1. Column 2 supplies the amount.
        If sprExemptIncome_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.TaxExmpIntIncDtls = New ITR4U_23MainJson.ITRJson.TaxexmpintincdtlsJson
            itr4json.ITR.ITR4.TaxExmpIntIncDtls.OthersInc = New ITR4U_23MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson
            itr4json.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls = New List(Of ITR4U_23MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson)
            For i = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                Dim OthersIncDtlsJson As New ITR4U_23MainJson.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson
                If sprExemptIncome_Sheet1.Cells(i, 0).Text.StartsWith("Sec") Or sprExemptIncome_Sheet1.Cells(i, 0).Text = "Agriculture Income" Then
                    OthersIncDtlsJson.NatureDesc = sprExemptIncome_Sheet1.Cells(i, 0).Value
                Else
                    OthersIncDtlsJson.NatureDesc = "OTH"
                    OthersIncDtlsJson.OthNatOfInc = sprExemptIncome_Sheet1.Cells(i, 1).Text
                End If
                OthersIncDtlsJson.OthAmount = Val(sprExemptIncome_Sheet1.Cells(i, 2).Value)
                itr4json.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls.Add(OthersIncDtlsJson)
            Next

            ' The exempt-income total comes from txtExemptOth, not from the rows.
            itr4json.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersTotalTaxExe = Val(txtExemptOth.Text)
        End If


        ' Verification is written on every run, with the name, father name and PAN trimmed.
        itr4json.ITR.ITR4.Verification = New ITR4U_23MainJson.ITRJson.VerificationJson
        itr4json.ITR.ITR4.Verification.Declaration = New ITR4U_23MainJson.ITRJson.VerificationJson.DeclarationJson
        itr4json.ITR.ITR4.Verification.Declaration.AssesseeVerName = Trim(txtFullName.Text)
        itr4json.ITR.ITR4.Verification.Declaration.FatherName = Trim(txtFatherName.Text)
        itr4json.ITR.ITR4.Verification.Declaration.AssesseeVerPAN = Trim(txtVerificationPAN.Text)
        ' Capacity is the text before the first hyphen. Without a hyphen it is an empty string, so
        ' a bare label is never written.
        If cboCapacity.Text.Contains("-") Then
            itr4json.ITR.ITR4.Verification.Capacity = cboCapacity.Text.Split("-")(0)
        Else
            itr4json.ITR.ITR4.Verification.Capacity = ""
        End If
        itr4json.ITR.ITR4.Verification.Place = txtFormPlace.Text.Trim
        ' The preparer block is added only when an identification number is entered. The number is
        ' written untrimmed, and the amount goes through Val.
        If txtTRPIDNo.Text <> "" Then
            itr4json.ITR.ITR4.TaxReturnPreparer = New ITR4U_23MainJson.ITRJson.TaxReturnPreparerJson
            itr4json.ITR.ITR4.TaxReturnPreparer.IdentificationNoOfTRP = txtTRPIDNo.Text
            itr4json.ITR.ITR4.TaxReturnPreparer.NameOfTRP = Trim(txtNameOfTRP.Text)
            itr4json.ITR.ITR4.TaxReturnPreparer.ReImbFrmGov = Val(txtTRPAmount.Text)
        End If
        ' ScheduleBP is created on every run. BusinessName is a scratch variable reused for both
        ' the name and the description of every nature entry.
        itr4json.ITR.ITR4.ScheduleBP = New ITR4U_23MainJson.ITRJson.SchedulebpJson
        Dim BusinessName As String = ""
        ' The 44AD list is built only when the nature grid has rows and the 44AD total is
        ' positive. Only rows whose column 3 reads exactly "44AD" are added, so the list can end
        ' up empty. VB's And evaluates both conditions.
        If sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 And Val(txtTotal44AD.Text) > 0 Then
            itr4json.ITR.ITR4.ScheduleBP.NatOfBus44AD = New List(Of ITR4U_23MainJson.ITRJson.SchedulebpJson.Natofbus44adJson)
            For i = 0 To sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1
                If sprNatureOfBusiness_Sheet1.Cells(i, 3).Text = "44AD" Then
                    Dim Natofbus44ad As New ITR4U_23MainJson.ITRJson.SchedulebpJson.Natofbus44adJson
                    ' En dash characters are removed from the name and the description, while
                    ' ordinary hyphens are kept. Column 0 supplies the code.
                    BusinessName = Replace(sprNatureOfBusiness_Sheet1.Cells(i, 1).Text, "–", "")

                    Natofbus44ad.NameOfBusiness = BusinessName

                    Natofbus44ad.CodeAD = sprNatureOfBusiness_Sheet1.Cells(i, 0).Text
                    BusinessName = Replace(sprNatureOfBusiness_Sheet1.Cells(i, 2).Text, "–", "")
                    Natofbus44ad.Description = BusinessName
                    itr4json.ITR.ITR4.ScheduleBP.NatOfBus44AD.Add(Natofbus44ad)
                End If
            Next
        End If
        ' The 44AD income figures are written on every run, zeros included, whether or not any
        ' nature rows were added.
        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD = New ITR4U_23MainJson.ITRJson.SchedulebpJson.Persumptiveinc44adJson

        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverBank = Val(txtGTOaccount.Text)
        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverAnyOthMode = Val(txtGTOother.Text)
        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD6Per = Val(txtGTO6Per.Text)
        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD8Per = Val(txtGTO8Per.Text)
        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.TotPersumptiveInc44AD = Val(txtTotal44AD.Text)

        ' The 44ADA list is gated by the gross-receipts box rather than a total, and it takes rows
        ' tagged "44ADA" in column 3.
        If sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 And Val(txtGTO44ADA.Text) > 0 Then
            itr4json.ITR.ITR4.ScheduleBP.NatOfBus44ADA = New List(Of ITR4U_23MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson)
            For i = 0 To sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1
                If sprNatureOfBusiness_Sheet1.Cells(i, 3).Text = "44ADA" Then
                    Dim Natofbus44ada As New ITR4U_23MainJson.ITRJson.SchedulebpJson.Natofbus44adaJson
                    BusinessName = Replace(sprNatureOfBusiness_Sheet1.Cells(i, 1).Text, "–", "")

                    Natofbus44ada.NameOfBusiness = BusinessName
                    Natofbus44ada.CodeADA = sprNatureOfBusiness_Sheet1.Cells(i, 0).Text
                    BusinessName = Replace(sprNatureOfBusiness_Sheet1.Cells(i, 2).Text, "–", "")
                    Natofbus44ada.Description = BusinessName
                    itr4json.ITR.ITR4.ScheduleBP.NatOfBus44ADA.Add(Natofbus44ada)
                End If
            Next
        End If
        ' The 44ADA figures are written on every run.
        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA = New ITR4U_23MainJson.ITRJson.SchedulebpJson.PersumptiveInc44ADAJson
        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsReceipt = Val(txtGTO44ADA.Text)
        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.TotPersumptiveInc44ADA = Val(txt44ADA.Text)

        ' The 44AE list is gated by txtPIncFrmHVehicles and takes rows tagged "44AE" in column 3.
        If sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 And Val(txtPIncFrmHVehicles.Text) > 0 Then
            itr4json.ITR.ITR4.ScheduleBP.NatOfBus44AE = New List(Of ITR4U_23MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson)
            For i = 0 To sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1
                If sprNatureOfBusiness_Sheet1.Cells(i, 3).Text = "44AE" Then
                    Dim Natofbus44ae As New ITR4U_23MainJson.ITRJson.SchedulebpJson.Natofbus44aeJson
                    BusinessName = Replace(sprNatureOfBusiness_Sheet1.Cells(i, 1).Text, "–", "")

                    Natofbus44ae.NameOfBusiness = BusinessName
                    Natofbus44ae.CodeAE = sprNatureOfBusiness_Sheet1.Cells(i, 0).Text
                    BusinessName = Replace(sprNatureOfBusiness_Sheet1.Cells(i, 2).Text, "–", "")
                    Natofbus44ae.Description = BusinessName
                    itr4json.ITR.ITR4.ScheduleBP.NatOfBus44AE.Add(Natofbus44ae)
                End If
            Next
        End If

        ' Goods carriage rows are added whenever their grid has rows, independent of the 44AE gate
        ' above. The columns are 0 registration, 1 flag as a raw Value, 2 tonnage, 3 holding
        ' period and 4 income.
        If spr44AE_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE = New List(Of ITR4U_23MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson)
            For i = 0 To spr44AE_Sheet1.NonEmptyRowCount - 1
                Dim Goodsdtlsus44aeJSon As New ITR4U_23MainJson.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson
                Goodsdtlsus44aeJSon.RegNumberGoodsCarriage = spr44AE_Sheet1.Cells(i, 0).Text
                Goodsdtlsus44aeJSon.OwnedLeasedHiredFlag = spr44AE_Sheet1.Cells(i, 1).Value

                Goodsdtlsus44aeJSon.TonnageCapacity = Val(spr44AE_Sheet1.Cells(i, 2).Value)
                Goodsdtlsus44aeJSon.HoldingPeriod = Val(spr44AE_Sheet1.Cells(i, 3).Value)
                Goodsdtlsus44aeJSon.PresumptiveIncome = Val(spr44AE_Sheet1.Cells(i, 4).Value)
                itr4json.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE.Add(Goodsdtlsus44aeJSon)
            Next
        End If
        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE = New ITR4U_23MainJson.ITRJson.SchedulebpJson.Persumptiveinc44aeJson
        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotPersumInc44AE = Val(txtPIncFrmHVehicles.Text)
        ' SalInterestByFirm is written only for status "Firm"; for other statuses it stays unset.
        If cboStatus.Text = "Firm" Then
            itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.SalInterestByFirm = Val(txtSalaryInterestPaid.Text)
        End If

        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotalPersumptiveInc = Val(txtTotal44AE.Text)
        ' IncChargeableUnderBus is copied from txtTotalBP, not added up from the presumptive
        ' figures.
        itr4json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.IncChargeableUnderBus = Val(txtTotalBP.Text)

        ' The GST turnover rows and their total are added only when the grid has rows.
        If sprGST_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN = New List(Of ITR4U_23MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson)
            For i = 0 To sprGST_Sheet1.NonEmptyRowCount - 1
                Dim TurnoverGrsRcptForGSTINJson As New ITR4U_23MainJson.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson
                TurnoverGrsRcptForGSTINJson.GSTINNo = sprGST_Sheet1.Cells(i, 0).Text
                TurnoverGrsRcptForGSTINJson.AmtTurnGrossRcptGSTIN = Val(sprGST_Sheet1.Cells(i, 1).Value)
                itr4json.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN.Add(TurnoverGrsRcptForGSTINJson)
            Next
            itr4json.ITR.ITR4.ScheduleBP.TotalTurnoverGrsRcptGSTIN = Val(txtGSTTot.Text)
        End If
        ' Optional balance-sheet items are written only when non-zero. Sundry creditors,
        ' inventories, sundry debtors, cash in hand and both totals are written on every run, even
        ' as 0.
        itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness = New ITR4U_23MainJson.ITRJson.SchedulebpJson.FinanclpartclrofbusinessJson
        If Val(txtFinPartner.Text) <> 0 Then itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.PartnerMemberOwnCapital = Val(txtFinPartner.Text)
        If Val(txtFinSecured.Text) <> 0 Then itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SecuredLoans = Val(txtFinSecured.Text)
        If Val(txtFinUnsecured.Text) <> 0 Then itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.UnSecuredLoans = Val(txtFinUnsecured.Text)
        If Val(txtFinAdvance.Text) <> 0 Then itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Advances = Val(txtFinAdvance.Text)
        itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryCreditors = Val(txtFinSundryCre.Text)
        If Val(txtFinLia.Text) <> 0 Then itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OthrCurrLiab = Val(txtFinLia.Text)
        itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotCapLiabilities = Val(txtFinTotCapi.Text)
        If Val(txtFinFixed.Text) <> 0 Then itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.FixedAssets = Val(txtFinFixed.Text)
        itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Inventories = Val(txtFinInventory.Text)
        itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryDebtors = Val(txtFinDebtors.Text)
        If Val(txtFinBankBalance.Text) <> 0 Then itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.BalWithBanks = Val(txtFinBankBalance.Text)
        itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.CashInHand = Val(txtFinCash.Text)
        If Val(txtFinLoans.Text) <> 0 Then itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.LoansAndAdvances = Val(txtFinLoans.Text)
        If Val(txtFinOtherAsset.Text) <> 0 Then itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OtherAssets = Val(txtFinOtherAsset.Text)
        itr4json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotalAssets = Val(txtFinTotAsset.Text)


        ' Schedule IT exists only when there are payment rows. The columns are 0 payment type, 1
        ' BSR code, 2 date, 3 challan serial and 4 amount.
        If sprTaxPayment_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.ScheduleIT = New ITR4U_23MainJson.ITRJson.ScheduleitJson
            itr4json.ITR.ITR4.ScheduleIT.TaxPayment = New List(Of ITR4U_23MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon)
            For i = 0 To sprTaxPayment_Sheet1.NonEmptyRowCount - 1
                Dim TaxPaymentsJSon As New ITR4U_23MainJson.ITRJson.ScheduleitJson.TaxpaymentsJSon
                ' PaymentType is filled only when the form-level blnSaveReturn flag is True, so
                ' the same grid produces a different row shape in the two modes.
                If blnSaveReturn = True Then TaxPaymentsJSon.PaymentType = sprTaxPayment_Sheet1.Cells(i, 0).Text
                TaxPaymentsJSon.BSRCode = sprTaxPayment_Sheet1.Cells(i, 1).Text
                If IsDate(sprTaxPayment_Sheet1.Cells(i, 2).Text) = True Then TaxPaymentsJSon.DateDep = Format(CDate(sprTaxPayment_Sheet1.Cells(i, 2).Text), "yyyy-MM-dd")
                ' A blank challan serial becomes the number 0, and a filled one is passed as text.
                ' BSRCode here stays as the cell text even when blank.
                TaxPaymentsJSon.SrlNoOfChaln = IIf(sprTaxPayment_Sheet1.Cells(i, 3).Text = "", 0, sprTaxPayment_Sheet1.Cells(i, 3).Text)
                TaxPaymentsJSon.Amt = Val(sprTaxPayment_Sheet1.Cells(i, 4).Value)
                itr4json.ITR.ITR4.ScheduleIT.TaxPayment.Add(TaxPaymentsJSon)
            Next
            ' The total comes from txtTotAdvTxAmt, not from summing the Amt values.
            itr4json.ITR.ITR4.ScheduleIT.TotalTaxPayments = Val(txtTotAdvTxAmt.Text)
        End If

        ' Each TCS row gives the TAN and collector name in columns 0 and 1, then the 26AS amount,
        ' the total TCS and the amount claimed this year in columns 2 to 4.
        If sprTCS_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.ScheduleTCS = New ITR4U_23MainJson.ITRJson.ScheduletcsJson
            itr4json.ITR.ITR4.ScheduleTCS.TCS = New List(Of ITR4U_23MainJson.ITRJson.ScheduletcsJson.TCSJson)
            For i = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                Dim TCSJson As New ITR4U_23MainJson.ITRJson.ScheduletcsJson.TCSJson
                TCSJson.EmployerOrDeductorOrCollectDetl = New ITR4U_23MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson
                TCSJson.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells(i, 0).Text
                TCSJson.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTCS_Sheet1.Cells(i, 1).Text
                TCSJson.Amtfrom26AS = Val(sprTCS_Sheet1.Cells(i, 2).Value)
                TCSJson.TotalTCS = Val(sprTCS_Sheet1.Cells(i, 3).Value)
                TCSJson.AmtTCSClaimedThisYear = Val(sprTCS_Sheet1.Cells(i, 4).Value)
                itr4json.ITR.ITR4.ScheduleTCS.TCS.Add(TCSJson)
            Next
            ' TotalSchTCS is read from txtTCSTotAmtClaimed rather than summed from the rows.
            itr4json.ITR.ITR4.ScheduleTCS.TotalSchTCS = Val(txtTCSTotAmtClaimed.Text)
        End If

        ' Each salary TDS row uses columns 0 and 1 for the TAN and employer name, 2 for income
        ' chargeable and 3 for TDS. The total comes from txtTotTaxDeductedFrmSal.
        If sprTDSOnSalary_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.TDSonSalaries = New ITR4U_23MainJson.ITRJson.TdsonsalariesJson
            itr4json.ITR.ITR4.TDSonSalaries.TDSonSalary = New List(Of ITR4U_23MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson)
            For i = 0 To sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                Dim TDSonSalaryJson As New ITR4U_23MainJson.ITRJson.TdsonsalariesJson.TDSonSalaryJson
                TDSonSalaryJson.EmployerOrDeductorOrCollectDetl = New ITR4U_23MainJson.ITRJson.EmployerOrDeductorOrCollectDetlJson
                TDSonSalaryJson.EmployerOrDeductorOrCollectDetl.TAN = sprTDSOnSalary_Sheet1.Cells(i, 0).Text
                TDSonSalaryJson.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTDSOnSalary_Sheet1.Cells(i, 1).Text
                TDSonSalaryJson.IncChrgSal = Val(sprTDSOnSalary_Sheet1.Cells(i, 2).Value)
                TDSonSalaryJson.TotalTDSSal = Val(sprTDSOnSalary_Sheet1.Cells(i, 3).Value)
                itr4json.ITR.ITR4.TDSonSalaries.TDSonSalary.Add(TDSonSalaryJson)
            Next
            itr4json.ITR.ITR4.TDSonSalaries.TotalTDSonSalaries = Val(txtTotTaxDeductedFrmSal.Text)
        End If
        If sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.TDSonOthThanSals = New ITR4U_23MainJson.ITRJson.TdsonoththansalsJson
            itr4json.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls = New List(Of ITR4U_23MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson)
            For i = 0 To sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1
                Dim TDSonOthThanSalDtlsJson As New ITR4U_23MainJson.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson

                TDSonOthThanSalDtlsJson.TANOfDeductor = sprTDSOnOthThanSal_Sheet1.Cells(i, 0).Text
                ' The year and brought-forward amount are written only when column 2 holds a
                ' non-zero amount, so a year typed next to a zero amount is dropped.
                If Val(sprTDSOnOthThanSal_Sheet1.Cells(i, 2).Value) <> 0 Then
                    TDSonOthThanSalDtlsJson.DeductedYr = sprTDSOnOthThanSal_Sheet1.Cells(i, 1).Value
                    TDSonOthThanSalDtlsJson.BroughtFwdTDSAmt = Val(sprTDSOnOthThanSal_Sheet1.Cells(i, 2).Value)
                End If

                ' Columns 3 to 7 supply the deducted, claimed and gross amounts, the head of
                ' income as a raw Value, and the carried-forward amount.
                TDSonOthThanSalDtlsJson.TDSDeducted = Val(sprTDSOnOthThanSal_Sheet1.Cells(i, 3).Value)
                TDSonOthThanSalDtlsJson.TDSClaimed = Val(sprTDSOnOthThanSal_Sheet1.Cells(i, 4).Value)
                TDSonOthThanSalDtlsJson.GrossAmount = Val(sprTDSOnOthThanSal_Sheet1.Cells(i, 5).Value)
                TDSonOthThanSalDtlsJson.HeadOfIncome = sprTDSOnOthThanSal_Sheet1.Cells(i, 6).Value
                TDSonOthThanSalDtlsJson.TDSCreditCarriedFwd = Val(sprTDSOnOthThanSal_Sheet1.Cells(i, 7).Value)
                itr4json.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls.Add(TDSonOthThanSalDtlsJson)
            Next
            ' The total claimed comes from txtTotAmtClaimed.
            itr4json.ITR.ITR4.TDSonOthThanSals.TotalTDSonOthThanSals = Val(txtTotAmtClaimed.Text)
        End If

        ' This schedule mirrors the one above but has one extra column for the tenant's Aadhaar,
        ' so every later column sits one place to the right.
        If sprTDS26QC_Sheet1.NonEmptyRowCount > 0 Then
            itr4json.ITR.ITR4.ScheduleTDS3Dtls = New ITR4U_23MainJson.ITRJson.Scheduletds3dtlsJson
            itr4json.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details = New List(Of ITR4U_23MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson)
            For i = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                Dim TDS3DetailsJson As New ITR4U_23MainJson.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson
                TDS3DetailsJson.PANofTenant = sprTDS26QC_Sheet1.Cells(i, 0).Text
                ' The tenant's Aadhaar is set only when the cell is non-empty.
                If sprTDS26QC_Sheet1.Cells(i, 1).Text <> "" Then TDS3DetailsJson.AadhaarofTenant = sprTDS26QC_Sheet1.Cells(i, 1).Text
                ' As above, the year and brought-forward amount require a non-zero amount, here in
                ' column 3.
                If Val(sprTDS26QC_Sheet1.Cells(i, 3).Value) <> 0 Then
                    TDS3DetailsJson.DeductedYr = sprTDS26QC_Sheet1.Cells(i, 2).Value
                    TDS3DetailsJson.BroughtFwdTDSAmt = Val(sprTDS26QC_Sheet1.Cells(i, 3).Value)
                End If
                TDS3DetailsJson.TDSDeducted = Val(sprTDS26QC_Sheet1.Cells(i, 4).Value)
                TDS3DetailsJson.TDSClaimed = Val(sprTDS26QC_Sheet1.Cells(i, 5).Value)
                TDS3DetailsJson.GrossAmount = Val(sprTDS26QC_Sheet1.Cells(i, 6).Value)
                TDS3DetailsJson.HeadOfIncome = sprTDS26QC_Sheet1.Cells(i, 7).Value
                TDS3DetailsJson.TDSCreditCarriedFwd = Val(sprTDS26QC_Sheet1.Cells(i, 8).Value)
                itr4json.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details.Add(TDS3DetailsJson)
            Next
            ' The total for this schedule comes from txtTDS26QC.
            itr4json.ITR.ITR4.ScheduleTDS3Dtls.TotalTDS3Details = Val(txtTDS26QC.Text)
        End If


        ' SerializeObject runs with default settings, so the output is unindented. Members left as
        ' Nothing are written as null unless the classes' own attributes say otherwise.
        Dim jsonFile As String = JsonConvert.SerializeObject(itr4json)
        ' WriteAllText creates the file at streRF, or overwrites it if it already exists.
        System.IO.File.WriteAllText(streRF, jsonFile)
        ' Outside save mode, the written path is handed to ConvertJSONToString together with 4.
        ' This call runs only after the file is on disk.
        If blnSaveReturn <> True Then ConvertJSONToString(streRF, 4)
        ' In save mode the function returns True converted to the string "True". Otherwise no
        ' return value is assigned, so the caller receives Nothing, and blnSaveReturn is set to
        ' False.
        If blnSaveReturn = True Then
            GenerateJson = True
        Else
            blnSaveReturn = False
        End If
    End Function

End Class
