' Turns everything entered on the form into one nested object tree, serializes it to JSON with
' Newtonsoft.Json and writes the text to the path the caller passes in. GenerateJson reads
' controls in a fixed order: header and creation info, personal details, filing status, Part A and
' Part B of the updated-return section, income and deductions, tax computation and payments,
' refund banks, the 80G, 80D and exempt-income schedules, verification, ScheduleBP, and the
' tax-payment, TCS and TDS grids. Most amounts come from text boxes that already show computed
' totals, run through Val. Grid rows become list entries, and many optional sections are created
' only when their grid has rows or their amount is non-zero. The form-level flag blnSaveReturn
' picks the finish: a plain save returns right after writing, otherwise the written file goes on
' to ConvertJSONToString and the flag is reset.
Imports System.IO
Imports System.Math
Imports Microsoft.Office.Interop
Imports BriteRex.API21
Imports Newtonsoft.Json
Partial Public Class frmITR4_ITRU_21
    Inherits Form

    ''' <summary>
    ''' Takes the output file path and returns nothing on the conversion path. On the save path it
    ''' returns the string form of True. Every value comes from controls on this form and from the
    ''' form-level fields strSWID and blnSaveReturn. Amounts are parsed with Val, so an empty or
    ''' non-numeric box gives 0 and "1,250" gives 1, because parsing stops at the comma.
    ''' </summary>
    Private Function GenerateJson(streRF As String) As String
        ' Stores the target path in the form-level filePath field, so other members of the form
        ' can find the file this call writes.
        filePath = streRF
        Dim obj As New ITR4_U_21_Json
        obj.ITR = New ITR4_U_21_Json.ITRJson
        obj.ITR.ITR4 = New ITR4_U_21_Json.ITRJson.ITR4Json
        obj.ITR.ITR4.CreationInfo = New ITR4_U_21_Json.ITRJson.CreationinfoJson
        ' The creation block records the running application's version, the value of strSWID as
        ' both software and JSON creator, and today's date. For example, a run made on the fifth
        ' of March of some year writes that date in yyyy-MM-dd form, as 20xx-03-05.
        obj.ITR.ITR4.CreationInfo.SWVersionNo = Application.ProductVersion.ToString
        obj.ITR.ITR4.CreationInfo.SWCreatedBy = strSWID
        obj.ITR.ITR4.CreationInfo.JSONCreatedBy = strSWID
        obj.ITR.ITR4.CreationInfo.JSONCreationDate = Format(Now(), "yyyy-MM-dd")
        ' IntermediaryCity is assigned only when the trimmed box has text, so a blank city leaves
        ' the property unset rather than set to an empty string.
        If Trim(txtIntermediaryCity.Text) <> "" Then
            obj.ITR.ITR4.CreationInfo.IntermediaryCity = Trim(txtIntermediaryCity.Text)
        End If
        ' Digest is always written as a single hyphen here, and nothing later in this method
        ' changes it.
        obj.ITR.ITR4.CreationInfo.Digest = "-"
        obj.ITR.ITR4.Form_ITR4 = New ITR4_U_21_Json.ITRJson.Form_ITR4JSON()
        obj.ITR.ITR4.Form_ITR4.FormName = "ITR-4"
        obj.ITR.ITR4.Form_ITR4.Description = "For Indls having Income from Salary, Pension, family pension and Interest"
        ' Only the first four characters of the assessment-year box are kept. An entry of
        ' "2021-22" becomes "2021", and a shorter entry is passed through whole, because Mid does
        ' not pad.
        obj.ITR.ITR4.Form_ITR4.AssessmentYear = Mid(txtAY.Text, 1, 4)
        obj.ITR.ITR4.Form_ITR4.SchemaVer = "Ver1.2"
        obj.ITR.ITR4.Form_ITR4.FormVer = "Ver1.2"

        obj.ITR.ITR4.PersonalInfo = New ITR4_U_21_Json.ITRJson.PersonalinfoJson()
        obj.ITR.ITR4.PersonalInfo.AssesseeName = New ITR4_U_21_Json.ITRJson.PersonalinfoJson.AssesseenameJSON
        obj.ITR.ITR4.PersonalInfo.AssesseeName.FirstName = Trim(txtFirstName.Text)
        obj.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName = Trim(txtMiddleName.Text)
        obj.ITR.ITR4.PersonalInfo.AssesseeName.SurNameOrOrgName = Trim(txtLastName.Text)
        obj.ITR.ITR4.PersonalInfo.PAN = Trim(txtPAN.Text)
        obj.ITR.ITR4.PersonalInfo.Address = New ITR4_U_21_Json.ITRJson.PersonalinfoJson.AddressJSON
        obj.ITR.ITR4.PersonalInfo.Address.ResidenceNo = Trim(txtAddress1.Text)
        obj.ITR.ITR4.PersonalInfo.Address.ResidenceName = Trim(txtAddress2.Text)
        obj.ITR.ITR4.PersonalInfo.Address.RoadOrStreet = Trim(txtAddress3.Text)
        obj.ITR.ITR4.PersonalInfo.Address.LocalityOrArea = Trim(txtAddress4.Text)
        obj.ITR.ITR4.PersonalInfo.Address.CityOrTownOrDistrict = Trim(txtCity.Text)
        ' The state and country names shown in the combo boxes are turned into codes by
        ' EncodeState and GetCountryCode. The PIN passes through Val, so "560 001" becomes 560,
        ' since Val skips spaces only in its own parsing rules and stops at the first character it
        ' cannot use.
        obj.ITR.ITR4.PersonalInfo.Address.StateCode = EncodeState(cboState.Text)
        obj.ITR.ITR4.PersonalInfo.Address.CountryCode = GetCountryCode(cboCountry.Text)
        obj.ITR.ITR4.PersonalInfo.Address.PinCode = Val(Trim(txtPIN.Text))
        ' Country is compared after UCase, so "India", "india" and "INDIA" all count as domestic
        ' and leave ZipCode unset. Any other country gets the zip box text, or "XXXXXX" when that
        ' box is empty.
        If UCase(cboCountry.Text) <> "INDIA" And txtZipCode.Text = "" Then
            obj.ITR.ITR4.PersonalInfo.Address.ZipCode = "XXXXXX"
        ElseIf UCase(cboCountry.Text) <> "INDIA" And txtZipCode.Text <> "" Then
            obj.ITR.ITR4.PersonalInfo.Address.ZipCode = txtZipCode.Text
        End If

        ' The landline object is created only when the trimmed phone number is non-blank. STD code
        ' and number both go through Val, so a leading zero in the STD code, as in "080", is
        ' dropped and 80 is stored.
        If txtPhoneNo.Text.Trim <> "" Then
            obj.ITR.ITR4.PersonalInfo.Address.Phone = New ITR4_U_21_Json.ITRJson.PersonalinfoJson.AddressJSON.PhoneJson
            obj.ITR.ITR4.PersonalInfo.Address.Phone.STDcode = Val(txtSTDCode.Text)
            obj.ITR.ITR4.PersonalInfo.Address.Phone.PhoneNo = Val(Trim(txtPhoneNo.Text))
        End If
        ' The primary mobile and its country code are always written, even when empty, and then
        ' become 0 through Val. The secondary pair is added only when the second mobile box is not
        ' exactly empty; that test does not trim, so a box holding only spaces still adds it.
        obj.ITR.ITR4.PersonalInfo.Address.CountryCodeMobile = Val(txtMobCon.Text)
        obj.ITR.ITR4.PersonalInfo.Address.MobileNo = Val(txtMobileNo1.Text)
        If txtMobileNo2.Text <> "" Then
            obj.ITR.ITR4.PersonalInfo.Address.CountryCodeMobileNoSec = Val(txtMobCon1.Text)
            obj.ITR.ITR4.PersonalInfo.Address.MobileNoSec = Val(Trim(txtMobileNo2.Text))
        End If
        obj.ITR.ITR4.PersonalInfo.Address.EmailAddress = Trim(txtEmail.Text)
        obj.ITR.ITR4.PersonalInfo.Address.EmailAddressSec = Trim(txtEmailAddressSec.Text)
        ' DOB is written only when the masked text parses as a date. An unfilled or invalid mask
        ' leaves the property unset instead of raising an error from CDate.
        If IsDate(mskDOB.Text) = True Then
            obj.ITR.ITR4.PersonalInfo.DOB = Format(CDate(mskDOB.Text), "yyyy-MM-dd")
        End If

        Dim EmpCat As String
        ' Maps the five exact combo captions to short category codes. Any other text, including an
        ' empty selection or a caption that differs in case, falls to "NA".
        Select Case cboEmployerCategory.Text
            Case "Central Government"
                EmpCat = "CGOV"
            Case "State Government"
                EmpCat = "SGOV"
            Case "Public Sector Unit"
                EmpCat = "PSU"
            Case "Pensioners"
                EmpCat = "PE"
            Case "Others"
                EmpCat = "OTH"
            Case Else
                EmpCat = "NA"
        End Select
        obj.ITR.ITR4.PersonalInfo.EmployerCategory = EmpCat
        ' Status is "H" or "F" only for the exact captions "HUF" and "Firm". Every other value,
        ' including blank, is reported as "I". The same "Firm" test later decides whether
        ' ScheduleBP includes salary and interest paid by a firm.
        If cboStatus.Text = "HUF" Then
            obj.ITR.ITR4.PersonalInfo.Status = "H"
        ElseIf cboStatus.Text = "Firm" Then
            obj.ITR.ITR4.PersonalInfo.Status = "F"
        Else
            obj.ITR.ITR4.PersonalInfo.Status = "I"
        End If
        ' Aadhaar number and enrolment id are each added only when their box is not empty; empty
        ' boxes leave the properties unset.
        If txtAadharNo.Text <> "" Then
            obj.ITR.ITR4.PersonalInfo.AadhaarCardNo = txtAadharNo.Text
        End If
        If txtAadharId.Text <> "" Then
            obj.ITR.ITR4.PersonalInfo.AadhaarEnrolmentId = txtAadharId.Text
        End If
        obj.ITR.ITR4.FilingStatus = New ITR4_U_21_Json.ITRJson.FilingstatusJson
        ' With no return code selected, ReturnFileSec defaults to "11". Otherwise only the text
        ' before the first hyphen is kept, so a caption such as "12-Description" gives "12".
        If cboReturnCode.Text = "" Then

            obj.ITR.ITR4.FilingStatus.ReturnFileSec = "11"
        Else
            obj.ITR.ITR4.FilingStatus.ReturnFileSec = IIf(cboReturnCode.Text Is Nothing, "11", Split(Me.cboReturnCode.Text, "-")(0))
        End If

        ' Only the exact caption "Yes" produces "Y". Blank or any other value gives "N", so the
        ' new-regime flag is never left empty.
        obj.ITR.ITR4.FilingStatus.NewTaxRegime = IIf(cboNewTaxRegime.Text = "Yes", "Y", "N")
        ' The Form 10IE date and acknowledgement are optional. The date is written only when it
        ' parses, and the acknowledgement only when its trimmed text is non-blank.
        If IsDate(mskForm10IEDate.Text) = True Then
            obj.ITR.ITR4.FilingStatus.Form10IEDate = Format(CDate(mskForm10IEDate.Text), "yyyy-MM-dd")
        End If
        If Trim(txtForm10IEAckNo.Text) <> "" Then
            obj.ITR.ITR4.FilingStatus.Form10IEAckNo = Trim(txtForm10IEAckNo.Text)
        End If
        ' The three seventh-proviso sub-flags and their amounts are written only when the main
        ' answer is "Yes"; with "No" or blank, just SeventhProvisio139 = "N" is written.
        If cboSevenProvo.Text = "Yes" Then
            obj.ITR.ITR4.FilingStatus.SeventhProvisio139 = "Y"
            ' The deposit flag turns "Y" either from the combo or from a positive amount alone.
            ' For example, the combo left at "No" with 15000000 in the amount box still gives "Y"
            ' with that amount. A flag of "N" leaves AmtSeventhProvisio139i unset.
            If cboDiposited1Crore.Text = "Yes" Or Val(txtDiposited1Crore.Text) > 0 Then
                obj.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y"
                obj.ITR.ITR4.FilingStatus.AmtSeventhProvisio139i = Val(txtDiposited1Crore.Text)
            Else
                obj.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "N"
            End If
            ' Unlike the deposit test above, the travel and electricity flags depend only on their
            ' combos. An amount typed while the combo says "No" is not written.
            If cboTravelExpenses.Text = "Yes" Then
                obj.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y"
                obj.ITR.ITR4.FilingStatus.AmtSeventhProvisio139ii = Val(txtTravelExpenses.Text)
            Else
                obj.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N"
            End If
            If cboElectric.Text = "Yes" Then
                obj.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y"
                obj.ITR.ITR4.FilingStatus.AmtSeventhProvisio139iii = Val(txtElectric.Text)
            Else
                obj.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N"
            End If
        Else
            obj.ITR.ITR4.FilingStatus.SeventhProvisio139 = "N"
        End If

        ' The acknowledgement number, notice number and the two dates are each optional. Text is
        ' trimmed and dates are reformatted to yyyy-MM-dd only when IsDate accepts them.
        If txtAcknowNo.Text.Trim <> "" Then
            obj.ITR.ITR4.FilingStatus.ReceiptNo = Trim(txtAcknowNo.Text)
        End If
        If txtNoticeNo.Text.Trim <> "" Then
            obj.ITR.ITR4.FilingStatus.NoticeNo = Trim(txtNoticeNo.Text)
        End If
        If IsDate(txtRetDate.Text) Then
            obj.ITR.ITR4.FilingStatus.OrigRetFiledDate = Format(CDate(txtRetDate.Text), "yyyy-MM-dd")
        End If
        If IsDate(mskNoticeDate.Text) Then
            obj.ITR.ITR4.FilingStatus.NoticeDateUnderSec = Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd")
        End If

        ' The representative block exists only when the flag is "Yes"; otherwise only
        ' AsseseeRepFlg = "N" is written and AssesseeRep stays unset.
        If cboAsseseeRepFlg.Text = "Yes" Then
            obj.ITR.ITR4.FilingStatus.AsseseeRepFlg = "Y"

            obj.ITR.ITR4.FilingStatus.AssesseeRep = New ITR4_U_21_Json.ITRJson.AssesseeRepJson
            obj.ITR.ITR4.FilingStatus.AssesseeRep.RepName = Trim(txtReprName.Text)
            ' The capacity code is the upper-cased first character of the combo caption, so "xyz"
            ' becomes "X". An empty combo writes an empty string, which also avoids Substring
            ' failing on a zero-length string.
            If cboRepCapacity.Text <> "" Then
                obj.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = UCase(cboRepCapacity.Text.Substring(0, 1).ToString)
            Else
                obj.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = ""
            End If
            obj.ITR.ITR4.FilingStatus.AssesseeRep.RepAddress = txtReprAddress.Text
            ' The representative PAN is upper-cased but not trimmed, and the address is written
            ' exactly as typed. The representative's Aadhaar is included only when the box is
            ' non-empty.
            obj.ITR.ITR4.FilingStatus.AssesseeRep.RepPAN = UCase(mskReprPAN.Text)
            If txtReprAadhar.Text <> "" Then
                obj.ITR.ITR4.FilingStatus.AssesseeRep.RepAadhaar = Trim(txtReprAadhar.Text)
            End If

        Else
            obj.ITR.ITR4.FilingStatus.AsseseeRepFlg = "N"
        End If

        ' Part A of the updated-return section is always created. Its PAN, name and Aadhaar come
        ' from a separate group of boxes, not from the personal-information fields filled above.
        obj.ITR.ITR4.PartA_139_8A = New ITR4_U_21_Json.ITRJson.PartA_139_8AJson

        obj.ITR.ITR4.PartA_139_8A.PAN = mskITRUpan.Text
        obj.ITR.ITR4.PartA_139_8A.Name = Trim(txtITRUAssesseeName.Text)
        obj.ITR.ITR4.PartA_139_8A.AadhaarCardNo = txtITRUAdhaarNo.Text
        If txtAadharId.Text <> "" Then
            obj.ITR.ITR4.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text
        End If

        obj.ITR.ITR4.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text
        ' The assessment year in this part is the fixed string "2021" and does not follow the
        ' assessment-year box read earlier.
        obj.ITR.ITR4.PartA_139_8A.AssessmentYear = "2021"
        ' PreviouslyFiledForThisAY is "Y" only for the exact caption "Yes". For the sub-section
        ' code, an empty combo yields an empty string, because splitting "" returns a single empty
        ' element, so no exception is raised.
        obj.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY = IIf(cboITRUAssyr.Text = "Yes", "Y", "N")
        obj.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split("-")(0)
        ' The details of the earlier return (form type, acknowledgement and optional filing date)
        ' are attached only when a sub-section has been chosen. The form type is sent as the
        ' combo's full caption.
        If cboITRUField139.Text <> "" Then
            obj.ITR.ITR4.PartA_139_8A.Applicable_139_8A = New ITR4_U_21_Json.ITRJson.PartA_139_8AJson.Applicable_139_8AJson
            obj.ITR.ITR4.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text
            obj.ITR.ITR4.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text
            If IsDate(mskITRUDate.Text) Then
                obj.ITR.ITR4.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Format(CDate(mskITRUDate.Text), "yyyy-MM-dd")
            End If
        End If

        ' The laid-out flag follows the same rule as the other yes/no combos: "Yes" gives "Y",
        ' anything else gives "N".
        obj.ITR.ITR4.PartA_139_8A.LaidOutIn_139_8A = IIf(cboITRUfill139.Text = "Yes", "Y", "N")

        obj.ITR.ITR4.PartA_139_8A.ITRFormUpdatingInc = "ITR4"
        ' Each reason row contributes only its first column. Rows are read from index 0 up to
        ' NonEmptyRowCount - 1, so the list keeps the grid's top-down order. With no rows,
        ' UpdatingInc stays unset rather than holding an empty list.
        If sprITRUReasons_Sheet1.NonEmptyRowCount > 0 Then
            obj.ITR.ITR4.PartA_139_8A.UpdatingInc = New ITR4_U_21_Json.ITRJson.PartA_139_8AJson.UpdatingIncJson
            obj.ITR.ITR4.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = New List(Of ITR4_U_21_Json.ITRJson.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson)

            For j = 0 To sprITRUReasons_Sheet1.NonEmptyRowCount - 1
                Dim objReason As New ITR4_U_21_Json.ITRJson.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson

                ' The cell's raw Value is assigned, not its display text, so whatever object the
                ' grid stores is what reaches the JSON.
                objReason.ReasonsForUpdatingIncome = sprITRUReasons_Sheet1.Cells(j, 0).Value

                obj.ITR.ITR4.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(objReason)
            Next
        End If


        ' As with the sub-section code above, only the part before the first hyphen is kept, and a
        ' blank combo yields an empty string.
        obj.ITR.ITR4.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split("-")(0)

        ' The carried-forward block is created when either the combo has any text or the year grid
        ' has rows. UnabsorbedDepreciation is "Y" only for "Yes", so a filled grid with a blank
        ' combo still writes "N".
        If cboITRUTaxcredit.Text <> "" Or sprITRUReturn_Sheet1.NonEmptyRowCount > 0 Then
            obj.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL = New ITR4_U_21_Json.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson
            obj.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = IIf(cboITRUTaxcredit.Text = "Yes", "Y", "N")
            ' Each year row supplies the year as display text in column 0, and the revised- and
            ' updated-return values as raw cell values in columns 1 and 2.
            If sprITRUReturn_Sheet1.NonEmptyRowCount > 0 Then
                obj.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear = New ITR4_U_21_Json.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson()
                obj.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls = New List(Of ITR4_U_21_Json.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson)
                For j = 0 To sprITRUReturn_Sheet1.NonEmptyRowCount - 1
                    Dim objUDYear As New ITR4_U_21_Json.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson
                    objUDYear.UnabsorbedDepreciationYear = sprITRUReturn_Sheet1.Cells(j, 0).Text

                    objUDYear.RevisedReturnFile = sprITRUReturn_Sheet1.Cells(j, 1).Value
                    objUDYear.UpdatedReturnFile = sprITRUReturn_Sheet1.Cells(j, 2).Value

                    obj.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls.Add(objUDYear)
                Next
            End If
        End If


        ' Part B amounts are copied from boxes that already show totals. Nothing is added or
        ' checked here, so Total is whatever txtITRUTotHead shows, even if it differs from the sum
        ' of the five heads above it.
        obj.ITR.ITR4.PartB_ATI = New ITR4_U_21_Json.ITRJson.PartB_ATIJson

        obj.ITR.ITR4.PartB_ATI.HeadOfInc = New ITR4_U_21_Json.ITRJson.PartB_ATIJson.HeadOfIncJson()
        obj.ITR.ITR4.PartB_ATI.HeadOfInc.Salaries = Val(txtITRUSal.Text)
        obj.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromHP = Val(txtITRUHP.Text)
        obj.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromBP = Val(txtITRUBP.Text)
        obj.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromCG = Val(txtITRUCG.Text)
        obj.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromOS = Val(txtITRUOS.Text)
        obj.ITR.ITR4.PartB_ATI.HeadOfInc.Total = Val(txtITRUTotHead.Text)
        obj.ITR.ITR4.PartB_ATI.LatestTotInc = Val(txtITRUtotInconLastValidRet.Text)
        obj.ITR.ITR4.PartB_ATI.UpdatedTotInc = Val(txtITRUTotIncPartBTI.Text)
        obj.ITR.ITR4.PartB_ATI.AmtPayable = Val(txtITRUAmtPayable.Text)
        obj.ITR.ITR4.PartB_ATI.AmtRefundable = Val(txtITRUAmtRefundable.Text)
        obj.ITR.ITR4.PartB_ATI.LastAmtPayable = Val(txtITRUAmtPayableonLastValidRet.Text)
        obj.ITR.ITR4.PartB_ATI.Refund = Val(txtITRURefundClaimed.Text)
        obj.ITR.ITR4.PartB_ATI.TotRefund = Val(txtITRURefundIssue.Text)
        obj.ITR.ITR4.PartB_ATI.FeeIncUS234F = Val(txtITRU234F.Text)
        obj.ITR.ITR4.PartB_ATI.RegAssessementTAX = Val(txtITRURegularSA.Text)
        obj.ITR.ITR4.PartB_ATI.AggrLiabilityRefund = Val(txtITRUAggTaxLiaRefundIssue.Text)
        obj.ITR.ITR4.PartB_ATI.AggrLiabilityNoRefund = Val(txtITRUAggTaxLiaRefundNotIssue.Text)
        obj.ITR.ITR4.PartB_ATI.AddtnlIncTax = Val(txtITRUAddiTaxLia.Text)
        obj.ITR.ITR4.PartB_ATI.NetPayable = Val(txtITRUNetAmtPayable.Text)
        obj.ITR.ITR4.PartB_ATI.TaxUS140B = Val(txtITRUTax140B.Text)
        obj.ITR.ITR4.PartB_ATI.TaxDue10_11 = Val(txtITRUTaxDue.Text)

        ' The first tax-payment grid becomes ScheduleIT1 only when it has rows. Its Total comes
        ' from txtITRU140B, not from adding up the row amounts.
        If sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0 Then
            obj.ITR.ITR4.PartB_ATI.ScheduleIT1 = New ITR4_U_21_Json.ITRJson.PartB_ATIJson.ScheduleIT1Json
            obj.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1 = New ITR4_U_21_Json.ITRJson.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json
            obj.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments = New List(Of ITR4_U_21_Json.ITRJson.PartB_ATIJson.ITTaxPaymentsJson)
            For j = 0 To sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1
                Dim objTaxPayment As New ITR4_U_21_Json.ITRJson.PartB_ATIJson.ITTaxPaymentsJson
                ' Serial numbers are 1-based strings built from the loop index, so the third row
                ' gets "3", whatever the grid shows.
                objTaxPayment.slno = (j + 1).ToString
                ' An empty BSR code cell is sent as 0; otherwise the display text is passed
                ' unchanged. The challan serial and amount use raw cell values without Val.
                objTaxPayment.BSRCode = IIf(sprITRUTxPayment_Sheet1.Cells(j, 0).Text = "", 0, sprITRUTxPayment_Sheet1.Cells(j, 0).Text)

                ' A deposit date that does not parse is left unset rather than raising an error. A
                ' valid one is written as yyyy-MM-dd.
                If IsDate(sprITRUTxPayment_Sheet1.Cells(j, 1).Text) Then
                    objTaxPayment.DateDep = Format(CDate(sprITRUTxPayment_Sheet1.Cells(j, 1).Text), "yyyy-MM-dd")
                End If
                objTaxPayment.SrlNoOfChaln = sprITRUTxPayment_Sheet1.Cells(j, 2).Value
                objTaxPayment.Amt = sprITRUTxPayment_Sheet1.Cells(j, 3).Value

                obj.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments.Add(objTaxPayment)
            Next
            obj.ITR.ITR4.PartB_ATI.ScheduleIT1.Total = Val(txtITRU140B.Text)

        End If
        ' Second payment grid: same row layout and rules as ScheduleIT1 above, with its total read
        ' from txtITRU140B2.
        If sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0 Then
            obj.ITR.ITR4.PartB_ATI.ScheduleIT2 = New ITR4_U_21_Json.ITRJson.PartB_ATIJson.ScheduleIT2Json
            obj.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2 = New ITR4_U_21_Json.ITRJson.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json
            obj.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments = New List(Of ITR4_U_21_Json.ITRJson.PartB_ATIJson.ITTaxPaymentsJson)
            For j = 0 To sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1
                Dim objTaxPayment As New ITR4_U_21_Json.ITRJson.PartB_ATIJson.ITTaxPaymentsJson
                objTaxPayment.slno = (j + 1).ToString
                objTaxPayment.BSRCode = IIf(sprITRUTxPayment2_Sheet1.Cells(j, 0).Text = "", 0, sprITRUTxPayment2_Sheet1.Cells(j, 0).Text)

                If IsDate(sprITRUTxPayment2_Sheet1.Cells(j, 1).Text) Then
                    objTaxPayment.DateDep = Format(CDate(sprITRUTxPayment2_Sheet1.Cells(j, 1).Text), "yyyy-MM-dd")
                End If
                objTaxPayment.SrlNoOfChaln = sprITRUTxPayment2_Sheet1.Cells(j, 2).Value
                objTaxPayment.Amt = sprITRUTxPayment2_Sheet1.Cells(j, 3).Value

                obj.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments.Add(objTaxPayment)
            Next
            obj.ITR.ITR4.PartB_ATI.ScheduleIT2.Total = Val(txtITRU140B2.Text)

        End If

        ' Relief under section 89 for Part B is always written, and an empty box gives 0.
        obj.ITR.ITR4.PartB_ATI.ReleifUS89 = Val(txtITRURelifamt.Text)

        ' The income block is always built, and its If True condition lets every statement in it
        ' run.
        obj.ITR.ITR4.IncomeDeductions = New ITR4_U_21_Json.ITRJson.IncomedeductionsJson
        If True Then
            obj.ITR.ITR4.IncomeDeductions.IncomeFromBusinessProf = Val(txtBusinessIncome.Text)
            ' GrossSalary is the only figure in this group that is computed here. For example,
            ' salary 500000, perquisites 20000 and an empty profits box give 520000. The three
            ' parts are also written individually below.
            obj.ITR.ITR4.IncomeDeductions.GrossSalary = Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text)
            obj.ITR.ITR4.IncomeDeductions.Salary = Val(txtSal.Text)
            obj.ITR.ITR4.IncomeDeductions.PerquisitesValue = Val(txtSalPer.Text)
            obj.ITR.ITR4.IncomeDeductions.ProfitsInSalary = Val(txtSalLieu.Text)
            ' Exempt allowances are listed only when the grid has rows. The total comes from
            ' txtSalAllow, not from adding up the rows.
            If sprSalAllowance_Sheet1.NonEmptyRowCount > 0 Then
                obj.ITR.ITR4.IncomeDeductions.AllwncExemptUs10 = New ITR4_U_21_Json.ITRJson.IncomedeductionsJson.Allwncexemptus10Json
                obj.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls = New List(Of ITR4_U_21_Json.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson)
                For j = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
                    Dim objAllowance As New ITR4_U_21_Json.ITRJson.IncomedeductionsJson.Allwncexemptus10Json.AllwncExemptUs10DtlsJson
                    ' A row whose column 0 text starts with "Sec" (case-sensitive) passes that
                    ' cell's value as the nature code. Any other entry is reported as "OTH", with
                    ' the description taken from column 1 text.
                    If sprSalAllowance_Sheet1.Cells(j, 0).Text.StartsWith("Sec") Then
                        objAllowance.SalNatureDesc = sprSalAllowance_Sheet1.Cells(j, 0).Value
                    Else
                        objAllowance.SalNatureDesc = "OTH"
                        objAllowance.SalOthNatOfInc = sprSalAllowance_Sheet1.Cells(j, 1).Text
                    End If
                    ' The amount in column 2 goes through Val, so a blank cell gives 0 instead of
                    ' failing.
                    objAllowance.SalOthAmount = Val(sprSalAllowance_Sheet1.Cells(j, 2).Value)

                    obj.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Add(objAllowance)
                Next
                obj.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10 = Val(txtSalAllow.Text)
            End If
            obj.ITR.ITR4.IncomeDeductions.NetSalary = Val(txtSalNet.Text)
            ' Like GrossSalary, DeductionUs16 is summed here from the three boxes that are also
            ' written separately. For example, 50000 + 0 + 2500 = 52500.
            obj.ITR.ITR4.IncomeDeductions.DeductionUs16 = Val(txtSal16iaDed.Text) + Val(txtSal16iiDed.Text) + Val(txtSal16iiiDed.Text)
            obj.ITR.ITR4.IncomeDeductions.DeductionUs16ia = Val(txtSal16iaDed.Text)
            obj.ITR.ITR4.IncomeDeductions.EntertainmntalwncUs16ii = Val(txtSal16iiDed.Text)
            obj.ITR.ITR4.IncomeDeductions.ProfessionalTaxUs16iii = Val(txtSal16iiiDed.Text)
            obj.ITR.ITR4.IncomeDeductions.IncomeFromSal = Val(txtSalIncome.Text)

            ' TypeOfHP is written only when some house-property amount is non-zero or a type is
            ' chosen. It is the first character of the type caption, or an empty string when the
            ' combo is blank. With no house-property data at all, it stays unset.
            If Val(txtHouseIncome.Text) <> 0 Or Val(txtHpInterest.Text) <> 0 Or Val(txtHPRent.Text) <> 0 Or cboHPType.Text <> "" Then
                If cboHPType.Text = "" Then
                    obj.ITR.ITR4.IncomeDeductions.TypeOfHP = ""
                Else
                    obj.ITR.ITR4.IncomeDeductions.TypeOfHP = cboHPType.Text.Substring(0, 1)
                End If
            End If
            ' The remaining house-property and other-source amounts are always written, so
            ' untouched boxes appear as 0.
            obj.ITR.ITR4.IncomeDeductions.GrossRentReceived = Val(txtHPRent.Text)
            obj.ITR.ITR4.IncomeDeductions.TaxPaidlocalAuth = Val(txtHPMuncipal.Text)
            obj.ITR.ITR4.IncomeDeductions.AnnualValue = Val(txtHPAnnu.Text)
            obj.ITR.ITR4.IncomeDeductions.AnnualValue30Percent = Val(txtHP30.Text)
            obj.ITR.ITR4.IncomeDeductions.InterestPayable = Val(txtHpInterest.Text)
            obj.ITR.ITR4.IncomeDeductions.ArrearsUnrealizedRentRcvd = Val(txtHPUnrealiseRent.Text)
            obj.ITR.ITR4.IncomeDeductions.TotalIncomeOfHP = Val(txtHouseIncome.Text)
            obj.ITR.ITR4.IncomeDeductions.IncomeOthSrc = Val(txtOtherIncom.Text)

            ' Other-source rows are written only when the grid has rows. totamount1 starts at 0
            ' and nothing in this loop updates it.
            If sprOS_Sheet1.NonEmptyRowCount > 0 Then
                Dim totamount1 As Double = 0
                obj.ITR.ITR4.IncomeDeductions.OthersInc = New ITR4_U_21_Json.ITRJson.IncomedeductionsJson.OthersincJson
                obj.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc = New List(Of ITR4_U_21_Json.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype)
                For j = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
                    Dim objOtherSource As New ITR4_U_21_Json.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype

                    ' Any code other than "OTH" is passed through as the nature. For "OTH", the
                    ' free-text description from column 1 is added.
                    If sprOS_Sheet1.Cells(j, 0).Value <> "OTH" Then
                        objOtherSource.OthSrcNatureDesc = sprOS_Sheet1.Cells(j, 0).Value
                    Else
                        objOtherSource.OthSrcNatureDesc = "OTH"
                        objOtherSource.OthSrcOthNatOfInc = sprOS_Sheet1.Cells(j, 1).Text
                    End If
                    objOtherSource.OthSrcOthAmount = Val(sprOS_Sheet1.Cells(j, 2).Value)

                    obj.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.Add(objOtherSource)

                    ' A row coded "DIV" gets a date-range breakdown. That breakdown is always read
                    ' from row 0, columns 1 to 5, of the accrual grid, so every "DIV" row receives
                    ' the same five amounts.
                    If sprOS_Sheet1.Cells(j, 0).Value = "DIV" Then
                        objOtherSource.DividendInc = New ITR4_U_21_Json.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson
                        objOtherSource.DividendInc.DateRange = New ITR4_U_21_Json.ITRJson.IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrctype.DividendIncJson.DaterangeJSon()
                        objOtherSource.DividendInc.DateRange.Upto15Of6 = Val(sprOSAccruDtls_Sheet1.Cells(0, 1).Value)
                        objOtherSource.DividendInc.DateRange.Upto15Of9 = Val(sprOSAccruDtls_Sheet1.Cells(0, 2).Value)
                        objOtherSource.DividendInc.DateRange.Up16Of9To15Of12 = Val(sprOSAccruDtls_Sheet1.Cells(0, 3).Value)
                        objOtherSource.DividendInc.DateRange.Up16Of12To15Of3 = Val(sprOSAccruDtls_Sheet1.Cells(0, 4).Value)
                        objOtherSource.DividendInc.DateRange.Up16Of3To31Of3 = Val(sprOSAccruDtls_Sheet1.Cells(0, 5).Value)

                    End If
                Next
            End If
            ' The deduction under 57(iia) and gross total income are copied from their display
            ' boxes.
            obj.ITR.ITR4.IncomeDeductions.DeductionUs57iia = Val(txtDed57iia.Text)
            obj.ITR.ITR4.IncomeDeductions.GrossTotIncome = Val(txtGrossTotalIncome.Text)

            ' The grid is scanned twice. The first pass fills the claimed amounts from column 1,
            ' the second fills the allowed amounts from column 2. Codes not listed in a Case are
            ' ignored. If a code appears on two rows, the later row overwrites the earlier one.
            obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA = New ITR4_U_21_Json.ITRJson.IncomedeductionsJson.UsrdeductundchapviaJson

            For j = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                Dim tString As String
                tString = sprDeduction_Sheet1.Cells(j, 0).Text
                Select Case tString
                    Case "80C"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80C = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80CCC"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCC = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80CCDEmployeeOrSE"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80CCD1B"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80CCDEmployer"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80D"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80D = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80DD"
                        ' For 80DD, 80DDB and 80U, column 3's trimmed text is also turned into a
                        ' user-type value by the matching helper, and that happens before the
                        ' amount is stored.
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDUsrType = get80DDUserTypeInt(Trim(sprDeduction_Sheet1.Cells(j, 3).Text))
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DD = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80DDB"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType = get80DDBUserTypeInt(Trim(sprDeduction_Sheet1.Cells(j, 3).Text))
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDB = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80E"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80E = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80EE"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EE = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80EEA"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEA = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80EEB"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80G"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80G = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80GG"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GG = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80GGC"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80U"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80UUsrType = get80UUserTypeInt(Trim(sprDeduction_Sheet1.Cells(j, 3).Text))
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80U = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80TTA"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTA = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                    Case "80TTB"
                        obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTB = Val(sprDeduction_Sheet1.Cells(j, 1).Value)
                End Select
            Next
            ' The claimed total comes from txtDeduction. It is not the sum of the cases matched
            ' above, so an unknown code in the grid can make the two differ.
            obj.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions = Val(txtDeduction.Text)

            obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA = New ITR4_U_21_Json.ITRJson.IncomedeductionsJson.DeductundchapviaJson
            ' Second pass over the same rows, now reading column 2. The user-type fields are set
            ' only in the first pass.
            For j = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                Dim tString As String
                tString = sprDeduction_Sheet1.Cells(j, 0).Text
                Select Case tString
                    Case "80C"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80C = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80CCC"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCC = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80CCDEmployeeOrSE"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80CCD1B"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCD1B = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80CCDEmployer"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80D"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80D = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80DD"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DD = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80DDB"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DDB = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80E"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80E = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80EE"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EE = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80EEA"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEA = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80EEB"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEB = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80G"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80G = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80GG"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GG = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80GGC"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GGC = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80U"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80U = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80TTA"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTA = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                    Case "80TTB"
                        obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTB = Val(sprDeduction_Sheet1.Cells(j, 2).Value)
                End Select
            Next
            ' The allowed total and total income are taken from their boxes, txtTotalDeduction and
            ' txtTotalIncome.
            obj.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions = Val(txtTotalDeduction.Text)
            obj.ITR.ITR4.IncomeDeductions.TotalIncome = Val(txtTotalIncome.Text)
        End If

        ' The tax computation figures are copied from the calculation boxes on the form. Section89
        ' is written only when the relief is non-zero, so a zero relief leaves it unset rather
        ' than 0.
        obj.ITR.ITR4.TaxComputation = New ITR4_U_21_Json.ITRJson.TaxcomputationJson
        obj.ITR.ITR4.TaxComputation.TotalTaxPayable = Val(txtTaxPayableIncome.Text)
        obj.ITR.ITR4.TaxComputation.Rebate87A = Val(txt87A.Text)
        obj.ITR.ITR4.TaxComputation.TaxPayableOnRebate = Val(txtTaxPayableAfterRebate.Text)
        obj.ITR.ITR4.TaxComputation.EducationCess = Val(txtEducationCess.Text)
        obj.ITR.ITR4.TaxComputation.GrossTaxLiability = Val(txtTaxPlusSCEduCess.Text)
        If Val(txtRelief89.Text) <> 0 Then
            obj.ITR.ITR4.TaxComputation.Section89 = Val(txtRelief89.Text)
        End If

        obj.ITR.ITR4.TaxComputation.NetTaxLiability = Val(txtBalanceTaxPayable.Text)
        ' The interest block is always created, and the four interest and fee amounts default to 0
        ' when their boxes are empty.
        obj.ITR.ITR4.TaxComputation.IntrstPay = New ITR4_U_21_Json.ITRJson.TaxcomputationJson.IntrstpayJson
        obj.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234A = Val(txtInterest234A.Text)
        obj.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234B = Val(txtInterest234B.Text)
        obj.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234C = Val(txtInterest234C.Text)
        obj.ITR.ITR4.TaxComputation.IntrstPay.LateFilingFee234F = Val(txtInterest234F.Text)
        obj.ITR.ITR4.TaxComputation.TotTaxPlusIntrstPay = Val(txtTotTxplsIntrst.Text)

        ' Taxes paid and the balance payable are copied from their boxes without being recomputed
        ' here.
        obj.ITR.ITR4.TaxPaid = New ITR4_U_21_Json.ITRJson.TaxpaidJson
        obj.ITR.ITR4.TaxPaid.TaxesPaid = New ITR4_U_21_Json.ITRJson.TaxpaidJson.TaxespaidJson
        obj.ITR.ITR4.TaxPaid.TaxesPaid.AdvanceTax = Val(txtAdvTaxPaid.Text)
        obj.ITR.ITR4.TaxPaid.TaxesPaid.TDS = Val(txtTDSPaid.Text)
        obj.ITR.ITR4.TaxPaid.TaxesPaid.TCS = Val(txtTCSPaid.Text)
        obj.ITR.ITR4.TaxPaid.TaxesPaid.SelfAssessmentTax = Val(txtSATaxPaid.Text)
        obj.ITR.ITR4.TaxPaid.TaxesPaid.TotalTaxesPaid = Val(txtTotalTaxPaid.Text)
        obj.ITR.ITR4.TaxPaid.BalTaxPayable = Val(txtTaxPayable.Text)

        ' The refund due is always written. Each row of the bank grid becomes one bank entry, and
        ' an empty grid leaves AddtnlBankDetails as an empty list rather than unset.
        obj.ITR.ITR4.Refund = New ITR4_U_21_Json.ITRJson.RefundJson
        obj.ITR.ITR4.Refund.RefundDue = Val(txtRefund.Text)

        obj.ITR.ITR4.Refund.BankAccountDtls = New ITR4_U_21_Json.ITRJson.RefundJson.BankaccountdtlsJson
        obj.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails = New List(Of ITR4_U_21_Json.ITRJson.RefundJson.BankaccountdtlsJson.AddtnlbankdetailJson)
        For j = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            Dim objBank As New ITR4_U_21_Json.ITRJson.RefundJson.BankaccountdtlsJson.AddtnlbankdetailJson
            ' IFSC codes are upper-cased and trimmed; the bank name and account number are only
            ' trimmed.
            objBank.IFSCCode = UCase(Trim(sprSchBA_Sheet1.Cells(j, 0).Text))
            objBank.BankName = Trim(sprSchBA_Sheet1.Cells(j, 1).Text)
            objBank.BankAccountNo = Trim(sprSchBA_Sheet1.Cells(j, 2).Text)
            ' UseForRefund is the string "true" or "false", not a Boolean. Only the exact cell
            ' text "Yes" gives "true".
            objBank.UseForRefund = IIf(sprSchBA_Sheet1.Cells(j, 3).Text = "Yes", "true", "false")
            obj.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails.Add(objBank)

        Next
        ' Schedule80G exists only when the total donation or total eligible donation is positive.
        ' Each of the four donee grids below is then included only when it has rows.
        If Val(txtTotalDonat80G.Text) > 0 Or Val(txtTotEligibleDonat80G.Text) > 0 Then
            obj.ITR.ITR4.Schedule80G = New ITR4_U_21_Json.ITRJson.Schedule80gJson
            If spr80GA_Sheet1.NonEmptyRowCount > 0 Then
                obj.ITR.ITR4.Schedule80G.Don100Percent = New ITR4_U_21_Json.ITRJson.Schedule80gJson.Don100percentJson
                obj.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan = New List(Of ITR4_U_21_Json.ITRJson.Schedule80gJson.DoneewithpanJson)

                ' Every donee grid has the same column layout: 0 name, 1 address, 2 city, 3 state
                ' name (encoded by EncodeState), 4 PIN, 5 PAN, 6 cash amount, 7 other-mode amount,
                ' 8 total and 9 eligible amount.
                For j = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                    Dim objDonee As New ITR4_U_21_Json.ITRJson.Schedule80gJson.DoneewithpanJson
                    objDonee.DoneeWithPanName = spr80GA_Sheet1.Cells(j, 0).Text
                    objDonee.DoneePAN = spr80GA_Sheet1.Cells(j, 5).Text
                    objDonee.AddressDetail = New ITR4_U_21_Json.ITRJson.AddressdetailJson
                    objDonee.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells(j, 1).Text
                    objDonee.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells(j, 2).Text
                    objDonee.AddressDetail.StateCode = EncodeState(spr80GA_Sheet1.Cells(j, 3).Text)

                    ' PIN and amounts go through Val, so a blank cell gives 0 instead of an error.
                    objDonee.AddressDetail.PinCode = Val(spr80GA_Sheet1.Cells(j, 4).Text)
                    objDonee.DonationAmtCash = Val(spr80GA_Sheet1.Cells(j, 6).Value)
                    objDonee.DonationAmtOtherMode = Val(spr80GA_Sheet1.Cells(j, 7).Value)
                    objDonee.DonationAmt = Val(spr80GA_Sheet1.Cells(j, 8).Value)
                    objDonee.EligibleDonationAmt = Val(spr80GA_Sheet1.Cells(j, 9).Value)

                    obj.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan.Add(objDonee)
                Next
                ' The section totals come from the form's total boxes for that grid, not from
                ' adding up the rows just written.
                obj.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentCash = Val(txtCashDonationA.Text)
                obj.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentOtherMode = Val(txtOthDonationA.Text)
                obj.ITR.ITR4.Schedule80G.Don100Percent.TotDon100Percent = Val(txtAmtDonationA.Text)
                obj.ITR.ITR4.Schedule80G.Don100Percent.TotEligibleDon100Percent = Val(txtELgAmtDonationA.Text)
            End If
            ' The second donee grid follows the same layout and rules, with totals from the B
            ' boxes.
            If spr80GB_Sheet1.NonEmptyRowCount > 0 Then
                obj.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd = New ITR4_U_21_Json.ITRJson.Schedule80gJson.Don50percentnoapprreqdJson()
                obj.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = New List(Of ITR4_U_21_Json.ITRJson.Schedule80gJson.DoneewithpanJson)
                For j = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                    Dim objDonee As New ITR4_U_21_Json.ITRJson.Schedule80gJson.DoneewithpanJson
                    objDonee.DoneeWithPanName = spr80GB_Sheet1.Cells(j, 0).Text
                    objDonee.DoneePAN = spr80GB_Sheet1.Cells(j, 5).Text
                    objDonee.AddressDetail = New ITR4_U_21_Json.ITRJson.AddressdetailJson
                    objDonee.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells(j, 1).Text
                    objDonee.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells(j, 2).Text
                    objDonee.AddressDetail.StateCode = EncodeState(spr80GB_Sheet1.Cells(j, 3).Text)

                    objDonee.AddressDetail.PinCode = Val(spr80GB_Sheet1.Cells(j, 4).Text)
                    objDonee.DonationAmtCash = Val(spr80GB_Sheet1.Cells(j, 6).Value)
                    objDonee.DonationAmtOtherMode = Val(spr80GB_Sheet1.Cells(j, 7).Value)
                    objDonee.DonationAmt = Val(spr80GB_Sheet1.Cells(j, 8).Value)
                    objDonee.EligibleDonationAmt = Val(spr80GB_Sheet1.Cells(j, 9).Value)

                    obj.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(objDonee)
                Next
                obj.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = Val(txtCashDonationB.Text)
                obj.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = Val(txtOthDonationB.Text)
                obj.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = Val(txtAmtDonationB.Text)
                obj.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = Val(txtELgAmtDonationB.Text)
            End If

            ' The third grid follows the same layout, with totals from the C boxes. Its inner
            ' row-count test repeats the outer one, so it always holds here.
            If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
                obj.ITR.ITR4.Schedule80G.Don100PercentApprReqd = New ITR4_U_21_Json.ITRJson.Schedule80gJson.Don100percentapprreqdJson()
                obj.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan = New List(Of ITR4_U_21_Json.ITRJson.Schedule80gJson.DoneewithpanJson)
                If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
                    For j = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                        Dim objDonee As New ITR4_U_21_Json.ITRJson.Schedule80gJson.DoneewithpanJson
                        objDonee.DoneeWithPanName = spr80GC_Sheet1.Cells(j, 0).Text
                        objDonee.DoneePAN = spr80GC_Sheet1.Cells(j, 5).Text
                        objDonee.AddressDetail = New ITR4_U_21_Json.ITRJson.AddressdetailJson
                        objDonee.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells(j, 1).Text
                        objDonee.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells(j, 2).Text
                        objDonee.AddressDetail.StateCode = EncodeState(spr80GC_Sheet1.Cells(j, 3).Text)

                        objDonee.AddressDetail.PinCode = Val(spr80GC_Sheet1.Cells(j, 4).Text)
                        objDonee.DonationAmtCash = Val(spr80GC_Sheet1.Cells(j, 6).Value)
                        objDonee.DonationAmtOtherMode = Val(spr80GC_Sheet1.Cells(j, 7).Value)
                        objDonee.DonationAmt = Val(spr80GC_Sheet1.Cells(j, 8).Value)
                        objDonee.EligibleDonationAmt = Val(spr80GC_Sheet1.Cells(j, 9).Value)

                        obj.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(objDonee)
                    Next
                End If
                obj.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = Val(txtCashDonationC.Text)
                obj.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = Val(txtOthDonationC.Text)
                obj.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = Val(txtAmtDonationC.Text)
                obj.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = Val(txtELgAmtDonationC.Text)
            End If
            ' The fourth grid follows the same pattern, with totals from the D boxes.
            If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
                obj.ITR.ITR4.Schedule80G.Don50PercentApprReqd = New ITR4_U_21_Json.ITRJson.Schedule80gJson.Don50percentapprreqdJson
                obj.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan = New List(Of ITR4_U_21_Json.ITRJson.Schedule80gJson.DoneewithpanJson)
                If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
                    For j = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                        Dim objDonee As New ITR4_U_21_Json.ITRJson.Schedule80gJson.DoneewithpanJson
                        objDonee.DoneeWithPanName = spr80GD_Sheet1.Cells(j, 0).Text
                        objDonee.DoneePAN = spr80GD_Sheet1.Cells(j, 5).Text
                        objDonee.AddressDetail = New ITR4_U_21_Json.ITRJson.AddressdetailJson
                        objDonee.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells(j, 1).Text
                        objDonee.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells(j, 2).Text
                        objDonee.AddressDetail.StateCode = EncodeState(spr80GD_Sheet1.Cells(j, 3).Text)

                        objDonee.AddressDetail.PinCode = Val(spr80GD_Sheet1.Cells(j, 4).Text)
                        objDonee.DonationAmtCash = Val(spr80GD_Sheet1.Cells(j, 6).Value)
                        objDonee.DonationAmtOtherMode = Val(spr80GD_Sheet1.Cells(j, 7).Value)
                        objDonee.DonationAmt = Val(spr80GD_Sheet1.Cells(j, 8).Value)
                        objDonee.EligibleDonationAmt = Val(spr80GD_Sheet1.Cells(j, 9).Value)

                        obj.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(objDonee)
                    Next
                End If
                obj.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = Val(txtCashDonationd.Text)
                obj.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = Val(txtOthDonationD.Text)
                obj.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = Val(txtAmtDonationD.Text)
                obj.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = Val(txtELgAmtDonationD.Text)
            End If
            ' Overall 80G totals come from the four summary boxes, not from adding up the four
            ' sections.
            obj.ITR.ITR4.Schedule80G.TotalDonationsUs80GCash = Val(txtTotalCashDonat80G.Text)
            obj.ITR.ITR4.Schedule80G.TotalDonationsUs80GOtherMode = Val(txtTotalOthDonat80G.Text)
            obj.ITR.ITR4.Schedule80G.TotalDonationsUs80G = Val(txtTotalDonat80G.Text)
            obj.ITR.ITR4.Schedule80G.TotalEligibleDonationsUs80G = Val(txtTotEligibleDonat80G.Text)
        End If

        ' Schedule80D is always written, even when every amount is empty, in which case each
        ' amount becomes 0.
        obj.ITR.ITR4.Schedule80D = New ITR4_U_21_Json.ITRJson.Schedule80dJson
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth = New ITR4_U_21_Json.ITRJson.Schedule80dJson.Sec80dselffamsrctznhealthJson()

        ' The self/family senior flag is "Y" for "Yes", "N" for "No", and "S" for anything else,
        ' including blank.
        If cboSeniorCitizenFlag.Text = "Yes" Then
            obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y"
        ElseIf cboSeniorCitizenFlag.Text = "No" Then
            obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N"
        Else
            obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S"
        End If
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = Val(txtSelfAndFamily.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = Val(txtHealthInsPremSlfFam.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = Val(txtPrevHlthChckUpSlfFam.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = Val(txtSelfAndFamilySeniorCitizen.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = Val(txtHlthInsPremSlfFamSrCtzn.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = Val(txtPrevHlthChckUpSlfFamSrCtzn.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = Val(txtMedicalExpSlfFamSrCtzn.Text)
        ' The parents' flag uses the same rule, but its fallback for any other value is "P".
        If cboParentsSeniorCitizenFlag.Text = "Yes" Then
            obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y"
        ElseIf cboParentsSeniorCitizenFlag.Text = "No" Then
            obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N"
        Else
            obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P"

        End If
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = Val(txtParents.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = Val(txtHlthInsPremParents.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = Val(txtPrevHlthChckUpParents.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = Val(txtParentsSeniorCitizen.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = Val(txtHlthInsPremParentsSrCtzn.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = Val(txtPrevHlthChckUpParentsSrCtzn.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = Val(txtMedicalExpParentsSrCtzn.Text)
        obj.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = Val(txtEligibleAmountOfDedn.Text)

        ' The exempt-income details exist only when that grid has rows. Their total comes from
        ' txtExemptOth.
        If sprExemptIncome_Sheet1.NonEmptyRowCount > 0 Then
            obj.ITR.ITR4.TaxExmpIntIncDtls = New ITR4_U_21_Json.ITRJson.TaxexmpintincdtlsJson
            obj.ITR.ITR4.TaxExmpIntIncDtls.OthersInc = New ITR4_U_21_Json.ITRJson.TaxexmpintincdtlsJson.OthersIncJson
            obj.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls = New List(Of ITR4_U_21_Json.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson)
            For j = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                Dim objExempt As New ITR4_U_21_Json.ITRJson.TaxexmpintincdtlsJson.OthersIncJson.OthersIncDtlsJson
                ' A row keeps its own nature value when its text starts with "Sec" or is exactly
                ' "Agriculture Income". Any other row becomes "OTH", with the description from
                ' column 1.
                If sprExemptIncome_Sheet1.Cells(j, 0).Text.StartsWith("Sec") Or sprExemptIncome_Sheet1.Cells(j, 0).Text = "Agriculture Income" Then
                    objExempt.NatureDesc = sprExemptIncome_Sheet1.Cells(j, 0).Value
                Else
                    objExempt.NatureDesc = "OTH"
                    objExempt.OthNatOfInc = sprExemptIncome_Sheet1.Cells(j, 1).Text
                End If
                objExempt.OthAmount = Val(sprExemptIncome_Sheet1.Cells(j, 2).Value)

                obj.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls.Add(objExempt)
            Next
            obj.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersTotalTaxExe = Val(txtExemptOth.Text)
        End If

        ' Verification name, father's name and PAN are trimmed. The place is trimmed with the
        ' String method, so the result is the same.
        obj.ITR.ITR4.Verification = New ITR4_U_21_Json.ITRJson.VerificationJson
        obj.ITR.ITR4.Verification.Declaration = New ITR4_U_21_Json.ITRJson.VerificationJson.DeclarationJson
        obj.ITR.ITR4.Verification.Declaration.AssesseeVerName = Trim(txtFullName.Text)
        obj.ITR.ITR4.Verification.Declaration.FatherName = Trim(txtFatherName.Text)
        obj.ITR.ITR4.Verification.Declaration.AssesseeVerPAN = Trim(txtVerificationPAN.Text)
        ' Capacity keeps only the text before the first hyphen. A caption without a hyphen,
        ' including a blank one, writes an empty string.
        If cboCapacity.Text.Contains("-") Then
            obj.ITR.ITR4.Verification.Capacity = cboCapacity.Text.Split("-")(0)
        Else
            obj.ITR.ITR4.Verification.Capacity = ""

        End If
        obj.ITR.ITR4.Verification.Place = txtFormPlace.Text.Trim
        ' The preparer block is added only when the ID box is not empty. The reimbursement amount
        ' goes through Val.
        If txtTRPIDNo.Text <> "" Then
            obj.ITR.ITR4.TaxReturnPreparer = New ITR4_U_21_Json.ITRJson.TaxReturnPreparerJson
            obj.ITR.ITR4.TaxReturnPreparer.IdentificationNoOfTRP = txtTRPIDNo.Text
            obj.ITR.ITR4.TaxReturnPreparer.NameOfTRP = Trim(txtNameOfTRP.Text)
            obj.ITR.ITR4.TaxReturnPreparer.ReImbFrmGov = Val(txtTRPAmount.Text)

        End If
        ' ScheduleBP is always created. One nature-of-business grid feeds three lists, and column
        ' 3 of each row holds the tag ("44AD", "44ADA" or "44AE") that sends the row to one list.
        obj.ITR.ITR4.ScheduleBP = New ITR4_U_21_Json.ITRJson.SchedulebpJson
        Dim str As String = ""
        ' The 44AD list is built only when the grid has rows and the 44AD total is positive. If no
        ' row carries the "44AD" tag, the list is still created and stays empty.
        If sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 And Val(txtTotal44AD.Text) > 0 Then
            obj.ITR.ITR4.ScheduleBP.NatOfBus44AD = New List(Of ITR4_U_21_Json.ITRJson.SchedulebpJson.Natofbus44adJson)

            For j = 0 To sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1
                ' The tag match is exact, so a row tagged "44ADA" does not land in the 44AD list.
                If sprNatureOfBusiness_Sheet1.Cells(j, 3).Text = "44AD" Then
                    Dim saba As New ITR4_U_21_Json.ITRJson.SchedulebpJson.Natofbus44adJson
                    ' Every en dash is removed from the name and description before they are
                    ' stored. For example, "Retail – grocery" becomes "Retail  grocery", with two
                    ' spaces left. The code in column 0 is kept as it is.
                    str = Replace(sprNatureOfBusiness_Sheet1.Cells(j, 1).Text, "–", "")
                    saba.NameOfBusiness = str
                    saba.CodeAD = sprNatureOfBusiness_Sheet1.Cells(j, 0).Text
                    str = Replace(sprNatureOfBusiness_Sheet1.Cells(j, 2).Text, "–", "")
                    saba.Description = str
                    obj.ITR.ITR4.ScheduleBP.NatOfBus44AD.Add(saba)
                End If
            Next

        End If
        ' The 44AD income figures are always written, whether or not the list above was built.
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44AD = New ITR4_U_21_Json.ITRJson.SchedulebpJson.Persumptiveinc44adJson
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverBank = Val(txtGTOaccount.Text)
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverAnyOthMode = Val(txtGTOother.Text)
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD6Per = Val(txtGTO6Per.Text)
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD8Per = Val(txtGTO8Per.Text)
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.TotPersumptiveInc44AD = Val(txtTotal44AD.Text)

        ' The 44ADA list depends on the gross-receipt box being positive, not on the 44ADA income
        ' box. Its rows are filtered on the exact tag "44ADA".
        If sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 And Val(txtGTO44ADA.Text) > 0 Then
            obj.ITR.ITR4.ScheduleBP.NatOfBus44ADA = New List(Of ITR4_U_21_Json.ITRJson.SchedulebpJson.Natofbus44adaJson)
            For j = 0 To sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1
                If sprNatureOfBusiness_Sheet1.Cells(j, 3).Text = "44ADA" Then
                    Dim saba As New ITR4_U_21_Json.ITRJson.SchedulebpJson.Natofbus44adaJson
                    str = Replace(sprNatureOfBusiness_Sheet1.Cells(j, 1).Text, "–", "")
                    saba.NameOfBusiness = str
                    saba.CodeADA = sprNatureOfBusiness_Sheet1.Cells(j, 0).Text
                    str = Replace(sprNatureOfBusiness_Sheet1.Cells(j, 2).Text, "–", "")
                    saba.Description = str
                    obj.ITR.ITR4.ScheduleBP.NatOfBus44ADA.Add(saba)
                End If
            Next
        End If
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA = New ITR4_U_21_Json.ITRJson.SchedulebpJson.PersumptiveInc44ADAJson
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsReceipt = Val(txtGTO44ADA.Text)
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.TotPersumptiveInc44ADA = Val(txt44ADA.Text)

        ' The 44AE list is built when the heavy-vehicle income box is positive, and rows are
        ' filtered on "44AE".
        If sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0 And Val(txtPIncFrmHVehicles.Text) > 0 Then
            obj.ITR.ITR4.ScheduleBP.NatOfBus44AE = New List(Of ITR4_U_21_Json.ITRJson.SchedulebpJson.Natofbus44aeJson)
            For j = 0 To sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1
                If sprNatureOfBusiness_Sheet1.Cells(j, 3).Text = "44AE" Then
                    Dim saba As New ITR4_U_21_Json.ITRJson.SchedulebpJson.Natofbus44aeJson
                    str = Replace(sprNatureOfBusiness_Sheet1.Cells(j, 1).Text, "–", "")
                    saba.NameOfBusiness = str
                    saba.CodeAE = sprNatureOfBusiness_Sheet1.Cells(j, 0).Text
                    str = Replace(sprNatureOfBusiness_Sheet1.Cells(j, 2).Text, "–", "")
                    saba.Description = str
                    obj.ITR.ITR4.ScheduleBP.NatOfBus44AE.Add(saba)
                End If
            Next
        End If


        ' Each goods-carriage row supplies the registration as text, the ownership flag as the raw
        ' cell value, and tonnage, holding period and presumptive income through Val.
        If spr44AE_Sheet1.NonEmptyRowCount > 0 Then
            obj.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE = New List(Of ITR4_U_21_Json.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson)
            For j = 0 To spr44AE_Sheet1.NonEmptyRowCount - 1
                Dim saba As New ITR4_U_21_Json.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson
                saba.RegNumberGoodsCarriage = spr44AE_Sheet1.Cells(j, 0).Text
                saba.OwnedLeasedHiredFlag = spr44AE_Sheet1.Cells(j, 1).Value
                saba.TonnageCapacity = Val(spr44AE_Sheet1.Cells(j, 2).Value)

                saba.HoldingPeriod = Val(spr44AE_Sheet1.Cells(j, 3).Value)
                saba.PresumptiveIncome = Val(spr44AE_Sheet1.Cells(j, 4).Value)

                obj.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE.Add(saba)
            Next
        End If

        ' The 44AE totals are always written, but SalInterestByFirm is added only when the status
        ' combo reads "Firm".
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44AE = New ITR4_U_21_Json.ITRJson.SchedulebpJson.Persumptiveinc44aeJson
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotPersumInc44AE = Val(txtPIncFrmHVehicles.Text)
        If cboStatus.Text = "Firm" Then
            obj.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.SalInterestByFirm = Val(txtSalaryInterestPaid.Text)

        End If
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotalPersumptiveInc = Val(txtTotal44AE.Text)
        obj.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.IncChargeableUnderBus = Val(txtTotalBP.Text)

        ' GSTIN turnover rows and their total are included only when that grid has rows.
        If sprGST_Sheet1.NonEmptyRowCount > 0 Then
            obj.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN = New List(Of ITR4_U_21_Json.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson)
            For j = 0 To sprGST_Sheet1.NonEmptyRowCount - 1
                Dim ssr As New ITR4_U_21_Json.ITRJson.SchedulebpJson.TurnoverGrsRcptForGSTINJson
                ssr.GSTINNo = sprGST_Sheet1.Cells(j, 0).Text
                ssr.AmtTurnGrossRcptGSTIN = Val(sprGST_Sheet1.Cells(j, 1).Value)

                obj.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN.Add(ssr)
            Next
            obj.ITR.ITR4.ScheduleBP.TotalTurnoverGrsRcptGSTIN = Val(txtGSTTot.Text)
        End If

        ' In the financial particulars, some items are written only when non-zero and stay unset
        ' otherwise. Sundry creditors, both totals, inventories, sundry debtors and cash in hand
        ' are always written, so they show 0 when their boxes are empty.
        obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness = New ITR4_U_21_Json.ITRJson.SchedulebpJson.FinanclpartclrofbusinessJson
        If Val(txtFinPartner.Text) <> 0 Then
            obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.PartnerMemberOwnCapital = Val(txtFinPartner.Text)
        End If

        If Val(txtFinSecured.Text) <> 0 Then
            obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SecuredLoans = Val(txtFinSecured.Text)
        End If
        If Val(txtFinUnsecured.Text) <> 0 Then
            obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.UnSecuredLoans = Val(txtFinUnsecured.Text)
        End If
        If Val(txtFinAdvance.Text) <> 0 Then
            obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Advances = Val(txtFinAdvance.Text)
        End If
        obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryCreditors = Val(txtFinSundryCre.Text)
        If Val(txtFinLia.Text) <> 0 Then
            obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OthrCurrLiab = Val(txtFinLia.Text)
        End If
        obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotCapLiabilities = Val(txtFinTotCapi.Text)

        If Val(txtFinFixed.Text) <> 0 Then
            obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.FixedAssets = Val(txtFinFixed.Text)
        End If
        obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Inventories = Val(txtFinInventory.Text)
        obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryDebtors = Val(txtFinDebtors.Text)
        If Val(txtFinBankBalance.Text) <> 0 Then
            obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.BalWithBanks = Val(txtFinBankBalance.Text)
        End If
        obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.CashInHand = Val(txtFinCash.Text)
        If Val(txtFinLoans.Text) <> 0 Then
            obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.LoansAndAdvances = Val(txtFinLoans.Text)
        End If
        If Val(txtFinOtherAsset.Text) <> 0 Then
            obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OtherAssets = Val(txtFinOtherAsset.Text)
        End If
        obj.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotalAssets = Val(txtFinTotAsset.Text)

        ' Advance and self-assessment tax rows go to ScheduleIT only when that grid has rows. The
        ' total comes from txtTotAdvTxAmt.
        If sprTaxPayment_Sheet1.NonEmptyRowCount > 0 Then

            obj.ITR.ITR4.ScheduleIT = New ITR4_U_21_Json.ITRJson.ScheduleitJson
            obj.ITR.ITR4.ScheduleIT.TaxPayment = New List(Of ITR4_U_21_Json.ITRJson.ScheduleitJson.TaxpaymentsJSon)

            For j = 0 To sprTaxPayment_Sheet1.NonEmptyRowCount - 1
                Dim objScheduleIT As New ITR4_U_21_Json.ITRJson.ScheduleitJson.TaxpaymentsJSon

                ' The payment type from column 0 is included only when blnSaveReturn is True, so a
                ' file written for conversion leaves PaymentType unset.
                If blnSaveReturn = True Then
                    objScheduleIT.PaymentType = sprTaxPayment_Sheet1.Cells(j, 0).Text
                End If
                objScheduleIT.BSRCode = sprTaxPayment_Sheet1.Cells(j, 1).Text
                If IsDate(sprTaxPayment_Sheet1.Cells(j, 2).Text) Then
                    objScheduleIT.DateDep = Format(CDate(sprTaxPayment_Sheet1.Cells(j, 2).Text), "yyyy-MM-dd")
                End If
                ' An empty challan serial cell is sent as 0. Otherwise its display text is kept,
                ' while the amount in column 4 goes through Val.
                objScheduleIT.SrlNoOfChaln = IIf(sprTaxPayment_Sheet1.Cells(j, 3).Text = "", 0, sprTaxPayment_Sheet1.Cells(j, 3).Text)

                objScheduleIT.Amt = Val(sprTaxPayment_Sheet1.Cells(j, 4).Value)


                obj.ITR.ITR4.ScheduleIT.TaxPayment.Add(objScheduleIT)
            Next
            obj.ITR.ITR4.ScheduleIT.TotalTaxPayments = Val(txtTotAdvTxAmt.Text)

        End If

        ' Each TCS row supplies the collector's TAN and name as text, and three amounts through
        ' Val. The total claimed is read from txtTCSTotAmtClaimed.
        If sprTCS_Sheet1.NonEmptyRowCount > 0 Then
            obj.ITR.ITR4.ScheduleTCS = New ITR4_U_21_Json.ITRJson.ScheduletcsJson
            obj.ITR.ITR4.ScheduleTCS.TCS = New List(Of ITR4_U_21_Json.ITRJson.ScheduletcsJson.TCSJson)
            For j = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                Dim objTCS As New ITR4_U_21_Json.ITRJson.ScheduletcsJson.TCSJson
                objTCS.EmployerOrDeductorOrCollectDetl = New ITR4_U_21_Json.ITRJson.EmployerOrDeductorOrCollectDetlJson()
                objTCS.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells(j, 0).Text
                objTCS.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTCS_Sheet1.Cells(j, 1).Text

                objTCS.Amtfrom26AS = Val(sprTCS_Sheet1.Cells(j, 2).Value)
                objTCS.TotalTCS = Val(sprTCS_Sheet1.Cells(j, 3).Value)
                objTCS.AmtTCSClaimedThisYear = Val(sprTCS_Sheet1.Cells(j, 4).Value)
                obj.ITR.ITR4.ScheduleTCS.TCS.Add(objTCS)

            Next

            obj.ITR.ITR4.ScheduleTCS.TotalSchTCS = Val(txtTCSTotAmtClaimed.Text)

        End If

        ' Salary TDS rows take the employer's TAN and name from columns 0 and 1, and income and
        ' tax from columns 2 and 3. The section total comes from txtTotTaxDeductedFrmSal.
        If sprTDSOnSalary_Sheet1.NonEmptyRowCount > 0 Then
            obj.ITR.ITR4.TDSonSalaries = New ITR4_U_21_Json.ITRJson.TdsonsalariesJson

            obj.ITR.ITR4.TDSonSalaries.TDSonSalary = New List(Of ITR4_U_21_Json.ITRJson.TdsonsalariesJson.TDSonSalaryJson)
            For j = 0 To sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                Dim objTDSSalary As New ITR4_U_21_Json.ITRJson.TdsonsalariesJson.TDSonSalaryJson
                objTDSSalary.EmployerOrDeductorOrCollectDetl = New ITR4_U_21_Json.ITRJson.EmployerOrDeductorOrCollectDetlJson()
                objTDSSalary.EmployerOrDeductorOrCollectDetl.TAN = sprTDSOnSalary_Sheet1.Cells(j, 0).Text
                objTDSSalary.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTDSOnSalary_Sheet1.Cells(j, 1).Text
                objTDSSalary.IncChrgSal = Val(sprTDSOnSalary_Sheet1.Cells(j, 2).Value)
                objTDSSalary.TotalTDSSal = Val(sprTDSOnSalary_Sheet1.Cells(j, 3).Value)

                obj.ITR.ITR4.TDSonSalaries.TDSonSalary.Add(objTDSSalary)
            Next

            obj.ITR.ITR4.TDSonSalaries.TotalTDSonSalaries = Val(txtTotTaxDeductedFrmSal.Text)
        End If


        If sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount > 0 Then
            obj.ITR.ITR4.TDSonOthThanSals = New ITR4_U_21_Json.ITRJson.TdsonoththansalsJson
            obj.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls = New List(Of ITR4_U_21_Json.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson)
            For j = 0 To sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1
                Dim objTDSOther As New ITR4_U_21_Json.ITRJson.TdsonoththansalsJson.TDSonOthThanSalDtlsJson
                objTDSOther.TANOfDeductor = sprTDSOnOthThanSal_Sheet1.Cells(j, 0).Text
                ' The deduction year and the brought-forward amount are written only when that
                ' amount is non-zero. A row with no carried-in credit leaves both unset.
                If Val(sprTDSOnOthThanSal_Sheet1.Cells(j, 2).Value) <> 0 Then
                    objTDSOther.DeductedYr = sprTDSOnOthThanSal_Sheet1.Cells(j, 1).Value
                    objTDSOther.BroughtFwdTDSAmt = Val(sprTDSOnOthThanSal_Sheet1.Cells(j, 2).Value)
                End If
                objTDSOther.TDSDeducted = Val(sprTDSOnOthThanSal_Sheet1.Cells(j, 3).Value)
                objTDSOther.TDSClaimed = Val(sprTDSOnOthThanSal_Sheet1.Cells(j, 4).Value)
                objTDSOther.GrossAmount = Val(sprTDSOnOthThanSal_Sheet1.Cells(j, 5).Value)
                objTDSOther.HeadOfIncome = sprTDSOnOthThanSal_Sheet1.Cells(j, 6).Value
                objTDSOther.TDSCreditCarriedFwd = Val(sprTDSOnOthThanSal_Sheet1.Cells(j, 7).Value)
                obj.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls.Add(objTDSOther)
            Next
            obj.ITR.ITR4.TDSonOthThanSals.TotalTDSonOthThanSals = Val(txtTotAmtClaimed.Text)
        End If

        ' Rows in the tenant TDS grid are shifted by one column compared with the grid above,
        ' because column 1 holds the tenant's Aadhaar.
        If sprTDS26QC_Sheet1.NonEmptyRowCount > 0 Then
            obj.ITR.ITR4.ScheduleTDS3Dtls = New ITR4_U_21_Json.ITRJson.Scheduletds3dtlsJson
            obj.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details = New List(Of ITR4_U_21_Json.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson)
            For j = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
                Dim objTDS3 As New ITR4_U_21_Json.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson
                objTDS3.PANofTenant = sprTDS26QC_Sheet1.Cells(j, 0).Text
                ' The tenant Aadhaar is optional, and the brought-forward pair follows the same
                ' non-zero rule as before, reading columns 2 and 3.
                If sprTDS26QC_Sheet1.Cells(j, 1).Text <> "" Then
                    objTDS3.AadhaarofTenant = sprTDS26QC_Sheet1.Cells(j, 1).Text
                End If
                If Val(sprTDS26QC_Sheet1.Cells(j, 3).Value) <> 0 Then

                    objTDS3.DeductedYr = sprTDS26QC_Sheet1.Cells(j, 2).Value
                    objTDS3.BroughtFwdTDSAmt = Val(sprTDS26QC_Sheet1.Cells(j, 3).Value)
                End If
                objTDS3.TDSDeducted = Val(sprTDS26QC_Sheet1.Cells(j, 4).Value)
                objTDS3.TDSClaimed = Val(sprTDS26QC_Sheet1.Cells(j, 5).Value)
                objTDS3.GrossAmount = Val(sprTDS26QC_Sheet1.Cells(j, 6).Value)
                objTDS3.HeadOfIncome = sprTDS26QC_Sheet1.Cells(j, 7).Value
                objTDS3.TDSCreditCarriedFwd = Val(sprTDS26QC_Sheet1.Cells(j, 8).Value)
                obj.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details.Add(objTDS3)
            Next
            obj.ITR.ITR4.ScheduleTDS3Dtls.TotalTDS3Details = Val(txtTDS26QC.Text)
        End If


        ' The whole tree is serialized with default Newtonsoft settings and written to the given
        ' path. WriteAllText replaces any file already there.
        Dim output As String = JsonConvert.SerializeObject(obj)
        File.WriteAllText(streRF, output)
        ' With blnSaveReturn False, the written file is handed to ConvertJSONToString with the
        ' argument 4, and execution falls through to the flag reset below.
        If blnSaveReturn = False Then
            ConvertJSONToString(streRF, 4)
        Else
            ' On the save path, True is assigned to the String result, so the caller receives
            ' "True", and the method leaves before the flag reset.
            GenerateJson = True
            Exit Function
        End If
        ' Resets the form-level flag after the conversion path. The flag is already False here,
        ' because this line is reached only when it was False at the test above.
        blnSaveReturn = False


    End Function

End Class
