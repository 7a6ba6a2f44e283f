' Loads a saved return from a JSON file into this form's controls. ImportJSon reads the file and
' deserializes it with Newtonsoft.Json into the ITR4U_23MainJson object graph. It then copies each
' section, top to bottom, into text boxes, combo boxes, radio buttons and Spread grid sheets. On
' the way, coded values such as return-section numbers, status letters and Y/N flags become combo
' indexes or display text, and dates are reformatted to dd/MM/yyyy. One Index variable serves as
' the row cursor for every grid. The return-type combo's SelectedIndexChanged handler is detached
' for the whole load and reattached at the end, and the grid Change handlers are called directly
' once their sheets are filled.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports BriteRex.API21
Imports System.IO

Partial Public Class frmITR4U_23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the JSON file at jsonpath. File.ReadAllText throws if the path is
    ''' missing or unreadable, so callers must pass an existing file. Nothing on the form changes
    ''' unless the deserialized root has an ITR object. Sections are read in a fixed order, and
    ''' several later fallbacks (the updated-return PAN, name and Aadhaar) depend on personal-info
    ''' boxes that are filled earlier.
    ''' </summary>
    Private Sub ImportJSon(jsonpath As String)
        ' Shared row cursor for every grid below. Each grid block resets it to 0 before writing,
        ' except the 44ADA and 44AE nature-of-business blocks, which deliberately continue from
        ' the 44AD rows.
        Dim Index As Integer = 0
        Dim resultjsonData As String
        Dim ITR4U_23 As New BriteRex.API21.ITR4U_23MainJson
        ' ReadAllText reads the whole file into one string, detecting the encoding from a
        ' byte-order mark and otherwise decoding as UTF-8.
        resultjsonData = File.ReadAllText(jsonpath)
        ' The deserialized graph replaces the empty instance created above, so every later read
        ' goes through the parsed object.
        ITR4U_23 = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR4U_23MainJson)(resultjsonData)
        ' Only a document with an ITR root is applied. For any other JSON the method returns
        ' without touching any control.
        If ITR4U_23.ITR IsNot Nothing Then

            ' Detached so that setting cboReturnCode, cboStatus and the other combos during the
            ' load does not run the return-type change logic part-way through. It is reattached as
            ' the last step inside this same If block.
            RemoveHandler Me.cboReturnType.SelectedIndexChanged, AddressOf Me.cboReturnType_SelectedIndexChanged
            ' The name parts are copied only when the AssesseeName object exists. Otherwise the
            ' three name boxes keep whatever they held before the import.
            If Not IsNothing(ITR4U_23.ITR.ITR4.PersonalInfo.AssesseeName) Then
                txtFirstName.Text = ITR4U_23.ITR.ITR4.PersonalInfo.AssesseeName.FirstName
                txtMiddleName.Text = ITR4U_23.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName
                txtLastName.Text = ITR4U_23.ITR.ITR4.PersonalInfo.AssesseeName.SurNameOrOrgName
            End If
            txtPAN.Text = ITR4U_23.ITR.ITR4.PersonalInfo.PAN
            ' These Address reads have no null check of their own, so the JSON must contain a
            ' PersonalInfo.Address object for the load to get past this point.
            txtAddress1.Text = ITR4U_23.ITR.ITR4.PersonalInfo.Address.ResidenceNo
            txtAddress2.Text = ITR4U_23.ITR.ITR4.PersonalInfo.Address.ResidenceName
            txtAddress3.Text = ITR4U_23.ITR.ITR4.PersonalInfo.Address.RoadOrStreet
            txtAddress4.Text = ITR4U_23.ITR.ITR4.PersonalInfo.Address.LocalityOrArea
            txtCity.Text = ITR4U_23.ITR.ITR4.PersonalInfo.Address.CityOrTownOrDistrict
            ' The state and country codes are turned into display names by DecodeState and
            ' GetCountryName before they are placed in the combo text.
            cboState.Text = DecodeState(ITR4U_23.ITR.ITR4.PersonalInfo.Address.StateCode)
            cboCountry.Text = GetCountryName(ITR4U_23.ITR.ITR4.PersonalInfo.Address.CountryCode)
            txtPIN.Text = ITR4U_23.ITR.ITR4.PersonalInfo.Address.PinCode
            txtMobCon.Text = ITR4U_23.ITR.ITR4.PersonalInfo.Address.CountryCodeMobile
            txtMobileNo1.Text = ITR4U_23.ITR.ITR4.PersonalInfo.Address.MobileNo
            ' The secondary mobile country code and number are optional. When they are absent, the
            ' boxes keep their previous contents instead of being blanked.
            If Not IsNothing(ITR4U_23.ITR.ITR4.PersonalInfo.Address.CountryCodeMobileNoSec) Then
                txtMobCon1.Text = ITR4U_23.ITR.ITR4.PersonalInfo.Address.CountryCodeMobileNoSec
            End If
            If Not IsNothing(ITR4U_23.ITR.ITR4.PersonalInfo.Address.MobileNoSec) Then
                txtMobileNo2.Text = ITR4U_23.ITR.ITR4.PersonalInfo.Address.MobileNoSec
            End If
            txtEmail.Text = ITR4U_23.ITR.ITR4.PersonalInfo.Address.EmailAddress
            txtEmailAddressSec.Text = ITR4U_23.ITR.ITR4.PersonalInfo.Address.EmailAddressSec
            ' IsDate guards the conversion. A valid value such as "1985-03-07" is shown as
            ' "07/03/1985", and anything that is not a date clears the mask box instead of
            ' throwing.
            If IsDate(ITR4U_23.ITR.ITR4.PersonalInfo.DOB) Then mskDOB.Text = Format(CDate(ITR4U_23.ITR.ITR4.PersonalInfo.DOB), "dd/MM/yyyy") Else mskDOB.Text = ""
            cboEmployerCategory.Text = clsITRItems.EmployerCategory(ITR4U_23.ITR.ITR4.PersonalInfo.EmployerCategory)
            ' The return-section code is mapped to a fixed combo position, so the item order in
            ' cboReturnCode must match these indexes. For example, "12" selects index 1. An
            ' unlisted code leaves the current selection unchanged.
            Select Case ITR4U_23.ITR.ITR4.FilingStatus.ReturnFileSec
                Case "11"
                    cboReturnCode.SelectedIndex = 0 'Original
                Case "12"
                    cboReturnCode.SelectedIndex = 1 'Revised
                Case "13"
                    cboReturnCode.SelectedIndex = 2 'Defective
                Case "14"
                    cboReturnCode.SelectedIndex = 3 'Modification
                Case "17"
                    cboReturnCode.SelectedIndex = 4 'Filed under VsV
                Case "18"
                    cboReturnCode.SelectedIndex = 5 'Filed after Search
                Case "20"
                    cboReturnCode.SelectedIndex = 6 'Filed U/S 144 or 245
                Case "16"
                    cboReturnCode.SelectedIndex = 7 'condoned
                Case "21"
                    cboReturnCode.SelectedIndex = 8 ' Updated return
            End Select
            ' Only "I" and "F" are tested. Every other value, including a missing status, is shown
            ' as HUF.
            If ITR4U_23.ITR.ITR4.PersonalInfo.Status = "I" Then
                cboStatus.Text = "Individual"
            ElseIf ITR4U_23.ITR.ITR4.PersonalInfo.Status = "F" Then
                cboStatus.Text = "Firm"
            Else
                cboStatus.Text = "HUF"
            End If

            ' The Aadhaar number and enrolment id are each copied only when present, so a return
            ' carrying just one of them leaves the other box as it was.
            If Not IsNothing(ITR4U_23.ITR.ITR4.PersonalInfo.AadhaarCardNo) Then txtAadharNo.Text = ITR4U_23.ITR.ITR4.PersonalInfo.AadhaarCardNo
            If Not IsNothing(ITR4U_23.ITR.ITR4.PersonalInfo.AadhaarEnrolmentId) Then txtAadharId.Text = ITR4U_23.ITR.ITR4.PersonalInfo.AadhaarEnrolmentId
            ' Only "Y" and "N" change the combo. Any other value leaves its existing text.
            If ITR4U_23.ITR.ITR4.FilingStatus.NewTaxRegime = "Y" Then
                cboTaxnew1.Text = "Yes"
                cboTaxnew1.Text = "Yes"
            ElseIf ITR4U_23.ITR.ITR4.FilingStatus.NewTaxRegime = "N" Then
                cboTaxnew1.Text = "No"
                cboTaxnew1.Text = "No"
            End If
            ' Each opting code from 1 to 5 checks exactly one radio button: 1 opt now, 2 not
            ' opting, 3 continue, 4 opt out, 5 not eligible. Other values check none. Option
            ' Strict Off allows the comparison with integer literals whatever the property's
            ' declared type.
            If ITR4U_23.ITR.ITR4.FilingStatus.OptingNewTaxRegime = 1 Then
                rdoOptNow.Checked = True
            ElseIf ITR4U_23.ITR.ITR4.FilingStatus.OptingNewTaxRegime = 2 Then
                rdoNotOpt.Checked = True
            ElseIf ITR4U_23.ITR.ITR4.FilingStatus.OptingNewTaxRegime = 3 Then
                rdoContOpt.Checked = True
            ElseIf ITR4U_23.ITR.ITR4.FilingStatus.OptingNewTaxRegime = 4 Then
                rdoOptOut.Checked = True
            ElseIf ITR4U_23.ITR.ITR4.FilingStatus.OptingNewTaxRegime = 5 Then
                rdoNoteligible.Checked = True
            End If
            ' Unlike DOB, this date has only a Nothing check. A non-null string that is not a date
            ' therefore reaches CDate, which raises an InvalidCastException. A valid date is shown
            ' in dd/MM/yyyy form.
            If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.Form10IEDate) Then mskForm10IEDate.Text = Format(CDate(ITR4U_23.ITR.ITR4.FilingStatus.Form10IEDate), "dd/MM/yyyy")
            If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.Form10IEAckNo) Then txtForm10IEAckNo.Text = ITR4U_23.ITR.ITR4.FilingStatus.Form10IEAckNo

            ' The new-regime details object is optional. Inside it, Form10IEDtls is dereferenced
            ' without its own check, so whenever NewTaxRegimeDtls is present it must carry a
            ' Form10IEDtls object.
            If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.NewTaxRegimeDtls) Then
                If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.NewTaxRegimeDtls.AssessmentYear) Then CboAY1.Text = ITR4U_23.ITR.ITR4.FilingStatus.NewTaxRegimeDtls.AssessmentYear
                If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.NewTaxRegimeDtls.Form10IEDtls.Form10IEDate) Then mskForm10IEDate1.Text = Format(CDate(ITR4U_23.ITR.ITR4.FilingStatus.NewTaxRegimeDtls.Form10IEDtls.Form10IEDate), "dd/MM/yyyy")
                If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.NewTaxRegimeDtls.Form10IEDtls.Form10IEAckNo) Then txtForm10IEAckNo1.Text = ITR4U_23.ITR.ITR4.FilingStatus.NewTaxRegimeDtls.Form10IEDtls.Form10IEAckNo
            End If

            ' The opted-out flag follows the same Y/N to Yes/No rule. Its details block below is
            ' read the same way as the new-regime one, with Form10IEDtls again required once the
            ' outer object exists.
            If ITR4U_23.ITR.ITR4.FilingStatus.OptedOutNewTaxRegime = "Y" Then
                cboTaxnew2.Text = "Yes"
            ElseIf ITR4U_23.ITR.ITR4.FilingStatus.OptedOutNewTaxRegime = "N" Then
                cboTaxnew2.Text = "No"
            End If

            If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.OptedOutNewTaxRegimeDtls) Then
                If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.OptedOutNewTaxRegimeDtls.AssessmentYear) Then CboAY2.Text = ITR4U_23.ITR.ITR4.FilingStatus.OptedOutNewTaxRegimeDtls.AssessmentYear
                If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.OptedOutNewTaxRegimeDtls.Form10IEDtls.Form10IEDate) Then mskForm10IEDate2.Text = Format(CDate(ITR4U_23.ITR.ITR4.FilingStatus.OptedOutNewTaxRegimeDtls.Form10IEDtls.Form10IEDate), "dd/MM/yyyy")
                If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.OptedOutNewTaxRegimeDtls.Form10IEDtls.Form10IEAckNo) Then txtForm10IEAckNo2.Text = ITR4U_23.ITR.ITR4.FilingStatus.OptedOutNewTaxRegimeDtls.Form10IEDtls.Form10IEAckNo
            End If

            ' The seventh-proviso sub-questions and their amounts are read only when the proviso
            ' flag is "Y". Any other value sets the combo to "No" and skips the nested deposit,
            ' travel, electricity and clause (iv) fields entirely.
            If ITR4U_23.ITR.ITR4.FilingStatus.SeventhProvisio139 = "Y" Then
                cboSevenProvo.Text = "Yes"
                ' Each sub-flag pairs a Yes/No combo with an amount box. The amount is copied only
                ' on "Y", so a "No" answer leaves any previous amount text in place.
                If ITR4U_23.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y" Then
                    cboDiposited1Crore.Text = "Yes"
                    txtDiposited1Crore.Text = ITR4U_23.ITR.ITR4.FilingStatus.AmtSeventhProvisio139i
                Else
                    cboDiposited1Crore.Text = "No"
                End If

                If ITR4U_23.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y" Then
                    cboTravelExpenses.Text = "Yes"
                    txtTravelExpenses.Text = ITR4U_23.ITR.ITR4.FilingStatus.AmtSeventhProvisio139ii
                Else
                    cboTravelExpenses.Text = "No"
                End If

                If ITR4U_23.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y" Then
                    cboElectric.Text = "Yes"
                    txtElectric.Text = ITR4U_23.ITR.ITR4.FilingStatus.AmtSeventhProvisio139iii
                Else
                    cboElectric.Text = "No"
                End If


                ' Only "Y" and "N" set the clause (iv) combo. Its detail rows are still loaded
                ' below whenever the list exists, regardless of this flag.
                Select Case ITR4U_23.ITR.ITR4.FilingStatus.clauseiv7provisio139i
                    Case "Y"
                        cboclauseiv7provisio139i.Text = "Yes"
                    Case "N"
                        cboclauseiv7provisio139i.Text = "No"
                End Select
                If IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.clauseiv7provisio139iDtls) = False Then
                    Index = 0
                    For Each item As BriteRex.API21.ITR4U_23MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson In ITR4U_23.ITR.ITR4.FilingStatus.clauseiv7provisio139iDtls
                        ' The sheet grows by one row whenever the next write would reach its last
                        ' row, so a blank row always remains after the data. For example, with
                        ' RowCount 3, items 0 and 1 fit, and at Index 2 (2 >= 3 - 1) RowCount
                        ' becomes 4.
                        If Index >= sprclauseiv7provisio139iType_Sheet1.RowCount - 1 Then
                            sprclauseiv7provisio139iType_Sheet1.RowCount = sprclauseiv7provisio139iType_Sheet1.RowCount + 1
                        End If
                        ' Column 0 takes the nature code as a Value and column 1 the amount as
                        ' Text.
                        sprclauseiv7provisio139iType_Sheet1.Cells(Index, 0).Value = item.clauseiv7provisio139iNature
                        sprclauseiv7provisio139iType_Sheet1.Cells(Index, 1).Text = item.clauseiv7provisio139iAmount
                        Index = Index + 1
                    Next
                End If

            Else
                cboSevenProvo.Text = "No"
            End If

            ' The acknowledgement number, notice number and their dates are optional. Each one is
            ' written only when present, and the dates are reformatted to dd/MM/yyyy.
            If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.ReceiptNo) Then txtAcknowNo.Text = ITR4U_23.ITR.ITR4.FilingStatus.ReceiptNo
            If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.NoticeNo) Then txtNoticeNo.Text = ITR4U_23.ITR.ITR4.FilingStatus.NoticeNo
            If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.OrigRetFiledDate) Then txtRetDate.Text = Format(CDate(ITR4U_23.ITR.ITR4.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy")
            If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.NoticeDateUnderSec) Then mskNoticeDate.Text = Format(CDate(ITR4U_23.ITR.ITR4.FilingStatus.NoticeDateUnderSec), "dd/MM/yyyy")
            ' The representative details are read only when the representative flag is "Y" and the
            ' AssesseeRep object exists. Any other flag value shows "No".
            If ITR4U_23.ITR.ITR4.FilingStatus.AsseseeRepFlg = "Y" Then
                cboAsseseeRepFlg.Text = "Yes"
                If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.AssesseeRep) Then
                    txtReprName.Text = ITR4U_23.ITR.ITR4.FilingStatus.AssesseeRep.RepName
                    If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity) Then
                        ' Capacity letters map to fixed combo positions: L to 0, M to 1, G to 2, O
                        ' to 3. An unknown letter keeps the current selection.
                        If ITR4U_23.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = "L" Then
                            cboRepCapacity.SelectedIndex = 0
                        ElseIf ITR4U_23.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = "M" Then
                            cboRepCapacity.SelectedIndex = 1
                        ElseIf ITR4U_23.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = "G" Then
                            cboRepCapacity.SelectedIndex = 2
                        ElseIf ITR4U_23.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = "O" Then
                            cboRepCapacity.SelectedIndex = 3
                        End If
                    End If
                    txtReprAddress.Text = ITR4U_23.ITR.ITR4.FilingStatus.AssesseeRep.RepAddress
                    mskReprPAN.Text = ITR4U_23.ITR.ITR4.FilingStatus.AssesseeRep.RepPAN
                    If Not IsNothing(ITR4U_23.ITR.ITR4.FilingStatus.AssesseeRep.RepAadhaar) Then txtReprAadhar.Text = ITR4U_23.ITR.ITR4.FilingStatus.AssesseeRep.RepAadhaar
                End If
            Else
                cboAsseseeRepFlg.Text = "No"
            End If
            ' The updated-return part is optional. When it is absent, the PAN, name and Aadhaar
            ' boxes for this part are later filled from the personal-info values instead.
            If Not IsNothing(ITR4U_23.ITR.ITR4.PartA_139_8A) Then
                mskITRUpan.Text = ITR4U_23.ITR.ITR4.PartA_139_8A.PAN
                ' Trim strips leading and trailing spaces from the name as stored in the JSON
                ' before it is shown.
                txtITRUAssesseeName.Text = Trim(ITR4U_23.ITR.ITR4.PartA_139_8A.Name)
                txtITRUAdhaarNo.Text = ITR4U_23.ITR.ITR4.PartA_139_8A.AadhaarCardNo
                txtITRUAdhaarId.Text = ITR4U_23.ITR.ITR4.PartA_139_8A.AadhaarEnrolmentId
                ' Only "Y" means Yes. Any other value, including a missing flag, is shown as "No".
                If ITR4U_23.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY = "Y" Then
                    cboITRUAssyr.Text = "Yes"
                Else
                    cboITRUAssyr.Text = "No"
                End If
                ' The stored code is one-based and the combo index is zero-based. For example, "2"
                ' becomes Val 2 minus 1, which selects index 1.
                If Not IsNothing(ITR4U_23.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) Then cboITRUField139.SelectedIndex = Val(ITR4U_23.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1

                ' The earlier-return details (form, acknowledgement number and original filing
                ' date) are read only when that object exists. The date again has only a Nothing
                ' check before CDate.
                If Not IsNothing(ITR4U_23.ITR.ITR4.PartA_139_8A.Applicable_139_8A) Then
                    cboITRUITRType.Text = ITR4U_23.ITR.ITR4.PartA_139_8A.Applicable_139_8A.ITRForm
                    txtITRUAck.Text = ITR4U_23.ITR.ITR4.PartA_139_8A.Applicable_139_8A.AcknowledgementNo
                    If Not IsNothing(ITR4U_23.ITR.ITR4.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate) Then mskITRUDate.Text = Format(CDate(ITR4U_23.ITR.ITR4.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy")
                End If

                ' The laid-out flag follows the same rule: "Y" shows Yes and everything else shows
                ' No.
                If ITR4U_23.ITR.ITR4.PartA_139_8A.LaidOutIn_139_8A = "Y" Then
                    cboITRUfill139.Text = "Yes"
                Else
                    cboITRUfill139.Text = "No"
                End If
                cboITRUpdatingInc.Text = ITR4U_23.ITR.ITR4.PartA_139_8A.ITRFormUpdatingInc
                ' Reset here so that the reasons grid starts at row 0, whatever rows the clause
                ' (iv) grid used earlier.
                Index = 0
                If Not IsNothing(ITR4U_23.ITR.ITR4.PartA_139_8A.UpdatingInc) Then

                    If Not IsNothing(ITR4U_23.ITR.ITR4.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls) Then
                        For Each item As BriteRex.API21.ITR4U_23MainJson.ITRJson.ITR4Json.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson In ITR4U_23.ITR.ITR4.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls
                            ' The reasons grid uses the same grow-by-one rule as the other
                            ' Index-based grids, keeping one spare row below the last reason.
                            If Index >= sprITRUReasons_Sheet1.RowCount - 1 Then
                                sprITRUReasons_Sheet1.RowCount = sprITRUReasons_Sheet1.RowCount + 1
                            End If

                            ' Each reason occupies a single cell in column 0 of its own row.
                            sprITRUReasons_Sheet1.Cells(Index, 0).Value = item.ReasonsForUpdatingIncome

                            Index = Index + 1
                        Next
                    End If

                    ' The DIN and notice date belong to the UpdatingInc object, so they are set
                    ' only when that object exists. The notice date is reformatted to dd/MM/yyyy.
                    txtDINNo.Text = ITR4U_23.ITR.ITR4.PartA_139_8A.UpdatingInc.DIN
                    If Not IsNothing(ITR4U_23.ITR.ITR4.PartA_139_8A.UpdatingInc.DateofNotice) Then mskDate148.Text = Format(CDate(ITR4U_23.ITR.ITR4.PartA_139_8A.UpdatingInc.DateofNotice), "dd/MM/yyyy")
                End If

                If Not IsNothing(ITR4U_23.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL) Then

                    ' The unabsorbed-depreciation flag maps "Y" to Yes and anything else to No.
                    If ITR4U_23.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = "Y" Then
                        cboITRU12.Text = "Yes"
                    Else
                        cboITRU12.Text = "No"
                    End If
                End If

                ' Both Nothing and an empty string are excluded, so Val never yields 0 here and
                ' the combo index is at least 0 for any positive code. For example, "1" selects
                ' index 0.
                If Not IsNothing(ITR4U_23.ITR.ITR4.PartA_139_8A.UpdatedReturnDuringPeriod) AndAlso ITR4U_23.ITR.ITR4.PartA_139_8A.UpdatedReturnDuringPeriod <> "" Then
                    cboITRUTaxReturn.SelectedIndex = Val(ITR4U_23.ITR.ITR4.PartA_139_8A.UpdatedReturnDuringPeriod) - 1
                End If

                ' Reset before the unabsorbed-depreciation year grid, which starts at row 0.
                Index = 0
                If Not IsNothing(ITR4U_23.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL) Then
                    If ITR4U_23.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = "Y" Then
                        cboITRU12.Text = "Yes"
                    Else
                        cboITRU12.Text = "No"
                    End If

                    ' Only UDYear is checked. Its UnabsorbedDepreciationYearDtls list is iterated
                    ' directly, so a UDYear object without that list stops the load with a
                    ' NullReferenceException.
                    If Not IsNothing(ITR4U_23.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear) Then

                        For Each item In ITR4U_23.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls
                            If Index >= sprITRUReturn_Sheet1.RowCount - 1 Then
                                sprITRUReturn_Sheet1.RowCount = sprITRUReturn_Sheet1.RowCount + 1
                            End If

                            ' Each year row holds the year, the return-filed-effect flag and the
                            ' return type, in columns 0 to 2.
                            sprITRUReturn_Sheet1.Cells(Index, 0).Value = item.UnabsorbedDepreciationYear
                            sprITRUReturn_Sheet1.Cells(Index, 1).Value = item.ReturnFiledEffectFlg
                            sprITRUReturn_Sheet1.Cells(Index, 2).Value = item.ReturnType
                            Index = Index + 1

                        Next

                    End If
                End If
            End If


            ' The tax-computation part for the updated return is optional. Every amount in it is
            ' passed through Val before display.
            If Not IsNothing(ITR4U_23.ITR.ITR4.PartB_ATI) Then

                If Not IsNothing(ITR4U_23.ITR.ITR4.PartB_ATI.HeadOfInc) Then
                    ' Val turns the JSON string into a Double, and Option Strict Off lets that
                    ' number be assigned to Text. For example, "12500" shows as "12500", while a
                    ' missing or non-numeric value shows as "0" rather than staying blank.
                    txtITRUSal.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.HeadOfInc.Salaries)
                    txtITRUHP.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromHP)
                    txtITRUBP.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromBP)
                    txtITRUCG.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromCG)
                    txtITRUOS.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromOS)
                    txtITRUTotHead.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.HeadOfInc.Total)
                End If

                ' The same Val conversion applies to all of these totals, so each of these boxes
                ' shows at least "0" once this part exists.
                txtITRUtotInconLastValidRet.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.LatestTotInc)
                txtITRUTotIncPartBTI.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.UpdatedTotInc)
                txtITRUAmtPayable.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.AmtPayable)
                txtITRUAmtRefundable.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.AmtRefundable)
                txtITRUAmtPayableonLastValidRet.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.LastAmtPayable)
                txtITRURefundClaimed.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.Refund)
                txtITRURefundIssue.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.TotRefund)
                txtITRU234F.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.FeeIncUS234F)
                txtITRURegularSA.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.RegAssessementTAX)
                txtITRUAggTaxLiaRefundIssue.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.AggrLiabilityRefund)
                txtITRUAggTaxLiaRefundNotIssue.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.AggrLiabilityNoRefund)
                txtITRUAddiTaxLia.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.AddtnlIncTax)
                txtITRUNetAmtPayable.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.NetPayable)
                txtITRUTax140B.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.TaxUS140B)
                txtITRUTaxDue.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.TaxDue10_11)

                ' The first tax-payment schedule fills a four-column grid: BSR code, deposit date,
                ' challan serial number and amount.
                Index = 0
                If Not IsNothing(ITR4U_23.ITR.ITR4.PartB_ATI.ScheduleIT1) Then
                    If Not IsNothing(ITR4U_23.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1) Then
                        If Not IsNothing(ITR4U_23.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments) Then
                            For Each item In ITR4U_23.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments
                                If Index >= sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1 Then
                                    sprITRUTxPayment_Sheet1.RowCount = sprITRUTxPayment_Sheet1.RowCount + 1
                                End If
                                sprITRUTxPayment_Sheet1.Cells(Index, 0).Text = item.BSRCode
                                ' A deposit date that IsDate rejects leaves column 1 as it was
                                ' rather than throwing.
                                If IsDate(item.DateDep) Then
                                    sprITRUTxPayment_Sheet1.Cells(Index, 1).Text = Format(CDate(item.DateDep), "dd/MM/yyyy")
                                End If
                                sprITRUTxPayment_Sheet1.Cells(Index, 2).Value = item.SrlNoOfChaln
                                sprITRUTxPayment_Sheet1.Cells(Index, 3).Text = item.Amt
                                Index = Index + 1
                            Next
                        End If
                    End If
                End If

                ' The second tax-payment schedule uses the same four-column layout on its own
                ' sheet, with its own row cursor starting at 0.
                Index = 0
                If Not IsNothing(ITR4U_23.ITR.ITR4.PartB_ATI.ScheduleIT2) Then
                    If Not IsNothing(ITR4U_23.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2) Then
                        If Not IsNothing(ITR4U_23.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments) Then
                            For Each item In ITR4U_23.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments
                                If Index >= sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1 Then
                                    sprITRUTxPayment2_Sheet1.RowCount = sprITRUTxPayment2_Sheet1.RowCount + 1
                                End If
                                sprITRUTxPayment2_Sheet1.Cells(Index, 0).Text = item.BSRCode
                                If IsDate(item.DateDep) Then
                                    sprITRUTxPayment2_Sheet1.Cells(Index, 1).Text = Format(CDate(item.DateDep), "dd/MM/yyyy")
                                End If
                                sprITRUTxPayment2_Sheet1.Cells(Index, 2).Value = item.SrlNoOfChaln
                                sprITRUTxPayment2_Sheet1.Cells(Index, 3).Text = item.Amt
                                Index = Index + 1
                            Next
                        End If
                    End If
                End If

                ' Relief under section 89 is converted with Val like the other amounts in this
                ' part, and is set only when the part exists.
                txtITRURelifamt.Text = Val(ITR4U_23.ITR.ITR4.PartB_ATI.ReleifUS89)
            End If
            ' The Change handlers are called directly after both payment grids are filled. Because
            ' they receive Nothing as sender and as event arguments, their code must not depend on
            ' either argument.
            sprITRUTxPayment_Change(Nothing, Nothing)
            sprITRUTxPayment2_Change(Nothing, Nothing)

            ' When the updated-return part was absent or blank, its PAN comes from the
            ' personal-info PAN filled earlier. This is why the personal section has to be loaded
            ' first.
            If mskITRUpan.Text = "" Then
                mskITRUpan.Text = txtPAN.Text
            End If
            If txtITRUAssesseeName.Text = "" Then
                ' Builds the name from the three name boxes. With first "X", no middle name and
                ' last "Y", the result is "X  Y": the outer Trim removes only the outer spaces, so
                ' the inner double space remains.
                txtITRUAssesseeName.Text = Trim(Trim(txtFirstName.Text) & " " & Trim(txtMiddleName.Text) & " " & Trim(txtLastName.Text))
            End If
            If txtITRUAdhaarNo.Text = "" Then
                txtITRUAdhaarNo.Text = txtAadharNo.Text
            End If
            ' IncomeDeductions is read without a null check, so the JSON must contain it. The
            ' salary figures are copied as strings, without Val.
            txtBusinessIncome.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.IncomeFromBusinessProf
            txtSal.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.Salary
            txtSalPer.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.PerquisitesValue
            txtSalLieu.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.ProfitsInSalary
            txtSalNotified89A.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.IncomeNotified89A
            Index = 0

            ' Rows of income notified under section 89A go into their own grid, with the country
            ' code in column 0 and the amount in column 1.
            If Not IsNothing(ITR4U_23.ITR.ITR4.IncomeDeductions.IncomeNotified89AType) Then
                Index = 0
                For Each item In ITR4U_23.ITR.ITR4.IncomeDeductions.IncomeNotified89AType
                    If Index >= sprSal89A_Sheet1.RowCount - 1 Then
                        sprSal89A_Sheet1.RowCount = sprSal89A_Sheet1.RowCount + 1
                    End If
                    sprSal89A_Sheet1.Cells(Index, 0).Value = item.NOT89ACountrycode
                    sprSal89A_Sheet1.Cells(Index, 1).Value = item.NOT89AAmount
                    Index = Index + 1
                Next
            End If

            txtSalOthNotified89A.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.IncomeNotifiedOther89A
            ' The exempt-allowance total is set only when the allowance object exists. Its rows
            ' are written at the running Index into columns 0 to 2: nature code, other-nature text
            ' and amount.
            If Not IsNothing(ITR4U_23.ITR.ITR4.IncomeDeductions.AllwncExemptUs10) Then
                Index = 0
                If Not IsNothing(ITR4U_23.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls) Then
                    For Each item In ITR4U_23.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls
                        If ITR4U_23.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Count >= sprSalAllowance_Sheet1.RowCount - 1 Then
                            sprSalAllowance_Sheet1.RowCount = sprSalAllowance_Sheet1.RowCount + 1
                        End If

                        sprSalAllowance_Sheet1.Cells(Index, 0).Value = item.SalNatureDesc
                        sprSalAllowance_Sheet1.Cells(Index, 1).Text = item.SalOthNatOfInc
                        sprSalAllowance_Sheet1.Cells(Index, 2).Value = item.SalOthAmount

                        Index = Index + 1
                    Next
                End If

                txtSalAllow.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10
            End If
            txtIncreliefus89A.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.Increliefus89A

            ' These net-salary and section 16 deduction figures are copied as text, exactly as
            ' stored.
            txtSalNet.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.NetSalary
            txtSal16iaDed.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductionUs16ia
            txtSal16iiDed.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.EntertainmntalwncUs16ii
            txtSal16iiiDed.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.ProfessionalTaxUs16iii
            txtSalIncome.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.IncomeFromSal
            ' Letters are tested in the order S, L, D, but the combo order is L at 0, S at 1, D at
            ' 2. For example, "S" selects index 1. Any other letter keeps the current selection.
            If ITR4U_23.ITR.ITR4.IncomeDeductions.TypeOfHP IsNot Nothing Then
                If ITR4U_23.ITR.ITR4.IncomeDeductions.TypeOfHP = "S" Then
                    cboHPType.SelectedIndex = 1
                ElseIf ITR4U_23.ITR.ITR4.IncomeDeductions.TypeOfHP = "L" Then
                    cboHPType.SelectedIndex = 0
                ElseIf ITR4U_23.ITR.ITR4.IncomeDeductions.TypeOfHP = "D" Then
                    cboHPType.SelectedIndex = 2
                End If
            End If

            ' The house-property figures are copied verbatim into their boxes, including the 30
            ' percent amount as already computed in the JSON.
            txtHPRent.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.GrossRentReceived
            txtHPMuncipal.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.TaxPaidlocalAuth
            txtHPAnnu.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.AnnualValue
            txtHP30.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.AnnualValue30Percent
            txtHpInterest.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.InterestPayable
            txtHPUnrealiseRent.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.ArrearsUnrealizedRentRcvd
            txtHouseIncome.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.TotalIncomeOfHP

            ' Only OthersInc is checked. Its OthersIncDtlsOthSrc list is iterated without its own
            ' check.
            If Not IsNothing(ITR4U_23.ITR.ITR4.IncomeDeductions.OthersInc) Then
                Index = 0
                For Each item In ITR4U_23.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc
                    If Index >= sprOS_Sheet1.RowCount - 1 Then
                        sprOS_Sheet1.RowCount = sprOS_Sheet1.RowCount + 1
                    End If

                    ' Each other-source row stores the nature code, the free-text description and
                    ' the amount, in columns 0 to 2.
                    sprOS_Sheet1.Cells(Index, 0).Value = item.OthSrcNatureDesc
                    sprOS_Sheet1.Cells(Index, 1).Text = item.OthSrcOthNatOfInc
                    sprOS_Sheet1.Cells(Index, 2).Value = item.OthSrcOthAmount
                    ' A "DIV" row also fills row 0 of the accrual grid with its five date-range
                    ' amounts. If several dividend rows exist, each one overwrites row 0, so the
                    ' last one stays.
                    If item.OthSrcNatureDesc = "DIV" Then
                        sprOSAccruDtls_Sheet1.Cells(0, 1).Value = item.DividendInc.DateRange.Upto15Of6
                        sprOSAccruDtls_Sheet1.Cells(0, 2).Value = item.DividendInc.DateRange.Upto15Of9
                        sprOSAccruDtls_Sheet1.Cells(0, 3).Value = item.DividendInc.DateRange.Up16Of9To15Of12
                        sprOSAccruDtls_Sheet1.Cells(0, 4).Value = item.DividendInc.DateRange.Up16Of12To15Of3
                        sprOSAccruDtls_Sheet1.Cells(0, 5).Value = item.DividendInc.DateRange.Up16Of3To31Of3
                    End If

                    If item.OthSrcNatureDesc = "NOT89A" Then
                        ' For a "NOT89A" row the helper is called on that row before its cells are
                        ' rewritten. Column 1 then holds the country name from Get89ACountry,
                        ' replacing the description text written above.
                        Set80ComboCellTypeText("89A", Index, sprOS_Sheet1)
                        If Not IsNothing(item.NOT89A) Then
                            ' Every NOT89A entry writes into the same row, so with several entries
                            ' only the last country and amount remain visible.
                            For Each item1 In item.NOT89A
                                sprOS_Sheet1.Cells(Index, 1).Text = clsITRItems.Get89ACountry(item1.NOT89ACountrycode)
                                sprOS_Sheet1.Cells(Index, 2).Value = item1.NOT89AAmount
                            Next
                        End If

                        ' The NOT89A accrual amounts go to row 1 of the accrual grid, as text
                        ' rather than values. NOT89AInc must be present for such a row.
                        sprOSAccruDtls_Sheet1.Cells(1, 1).Text = item.NOT89AInc.DateRange.Upto15Of6
                        sprOSAccruDtls_Sheet1.Cells(1, 2).Text = item.NOT89AInc.DateRange.Upto15Of9
                        sprOSAccruDtls_Sheet1.Cells(1, 3).Text = item.NOT89AInc.DateRange.Up16Of9To15Of12
                        sprOSAccruDtls_Sheet1.Cells(1, 4).Text = item.NOT89AInc.DateRange.Up16Of12To15Of3
                        sprOSAccruDtls_Sheet1.Cells(1, 5).Text = item.NOT89AInc.DateRange.Up16Of3To31Of3
                    End If
                    Index = Index + 1
                Next
                ' The 57(iia) deduction, the 89A relief for other sources and the gross total
                ' income are set only when the other-sources block exists.
                txtDed57iia.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductionUs57iia
                txtIncreliefus89AOS.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.Increliefus89AOS
                txtGrossTotalIncome.Text = ITR4U_23.ITR.ITR4.IncomeDeductions.GrossTotIncome


            End If

            ' The deduction sheet is sized to 20 rows. The 19 sections below can use at most 19
            ' rows, because each takes the next free row only when its claimed amount is positive.
            sprDeduction_Sheet1.RowCount = 20
            Index = 0

            ' Val(...) > 0 skips sections whose claim is blank, zero or non-numeric. For example,
            ' with only 80C at 150000 and 80D at 25000, they land on rows 0 and 1. Column 1 holds
            ' the claimed figure and column 2 the figure from DeductUndChapVIA.
            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80C) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80C"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80C
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80C
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCC) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80CCC"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCC
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCC
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80CCDEmployeeOr"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80CCD1B"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCD1B
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80CCDEmployer"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80D) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80D"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80D
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80D

                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DD) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80DD"

                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DD
                ' For 80DD, the helper runs on the row before column 3 receives the text from
                ' get80DDUserTypeText, which is derived from the stored user-type code.
                Set80ComboCellTypeText("80DD", Index, sprDeduction_Sheet1)
                sprDeduction_Sheet1.Cells(Index, 3).Text = get80DDUserTypeText(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDUsrType)

                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DD


                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDB) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80DDB"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDB
                ' 80DDB follows the same order as 80DD, but column 3 is written through Value
                ' instead of Text.
                Set80ComboCellTypeText("80DDB", Index, sprDeduction_Sheet1)
                sprDeduction_Sheet1.Cells(Index, 3).Value = get80DDBUserTypeText(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType)

                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DDB


                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80E) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80E"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80E
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80E
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EE) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80EE"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EE
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EE
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEA) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80EEA"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEA
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEA
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEB) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80EEB"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEB
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEB
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80G) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80G"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80G
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80G
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GG) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80GG"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GG
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GG
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GGC) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80GGC"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GGC
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GGC
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80U) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80U"

                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80U
                ' 80U is the third section with a user-type column: the helper runs first, then
                ' column 3 receives the text from get80UUserTypeText.
                Set80ComboCellTypeText("80U", Index, sprDeduction_Sheet1)
                sprDeduction_Sheet1.Cells(Index, 3).Text = get80UUserTypeText(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80UUsrType)

                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80U

                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTA) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80TTA"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTA
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTA
                Index = Index + 1
            End If

            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTB) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80TTB"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTB
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTB
                Index = Index + 1
            End If


            ' The AnyOthSec80CCH field is shown with the label "80CCH". It is the last of the
            ' sections checked, so it takes the lowest row of those in use.
            If Val(ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0 Then
                sprDeduction_Sheet1.Cells(Index, 0).Text = "80CCH"
                sprDeduction_Sheet1.Cells(Index, 1).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH
                sprDeduction_Sheet1.Cells(Index, 2).Text = ITR4U_23.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH
                Index = Index + 1
            End If

            ' Called directly once all deduction rows are placed. As with the payment grids, the
            ' handler gets Nothing as sender and as event arguments.
            sprDeduction_Change(Nothing, Nothing)

            ' The tax-computation fields are copied as stored. TaxComputation and its IntrstPay
            ' object must both be present, because neither is checked.
            txtTaxPayableIncome.Text = ITR4U_23.ITR.ITR4.TaxComputation.TotalTaxPayable
            txt87A.Text = ITR4U_23.ITR.ITR4.TaxComputation.Rebate87A
            txtTaxPayableAfterRebate.Text = ITR4U_23.ITR.ITR4.TaxComputation.TaxPayableOnRebate
            txtEducationCess.Text = ITR4U_23.ITR.ITR4.TaxComputation.EducationCess
            txtTaxPlusSCEduCess.Text = ITR4U_23.ITR.ITR4.TaxComputation.GrossTaxLiability
            ' Section 89 relief is the only optional figure here. The box keeps its earlier text
            ' when the value is missing.
            If Not IsNothing(ITR4U_23.ITR.ITR4.TaxComputation.Section89) Then txtRelief89.Text = ITR4U_23.ITR.ITR4.TaxComputation.Section89
            txtBalanceTaxPayable.Text = ITR4U_23.ITR.ITR4.TaxComputation.NetTaxLiability
            txtInterest234A.Text = ITR4U_23.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234A
            txtInterest234B.Text = ITR4U_23.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234B
            txtInterest234C.Text = ITR4U_23.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234C
            txtInterest234F.Text = ITR4U_23.ITR.ITR4.TaxComputation.IntrstPay.LateFilingFee234F
            txtTotTxplsIntrst.Text = ITR4U_23.ITR.ITR4.TaxComputation.TotTaxPlusIntrstPay

            ' The taxes-paid totals, balance payable and refund due are copied verbatim. TaxPaid,
            ' TaxesPaid and Refund are all required by these reads.
            txtAdvTaxPaid.Text = ITR4U_23.ITR.ITR4.TaxPaid.TaxesPaid.AdvanceTax
            txtTDSPaid.Text = ITR4U_23.ITR.ITR4.TaxPaid.TaxesPaid.TDS
            txtTCSPaid.Text = ITR4U_23.ITR.ITR4.TaxPaid.TaxesPaid.TCS
            txtSATaxPaid.Text = ITR4U_23.ITR.ITR4.TaxPaid.TaxesPaid.SelfAssessmentTax
            txtTotalTaxPaid.Text = ITR4U_23.ITR.ITR4.TaxPaid.TaxesPaid.TotalTaxesPaid

            txtTaxPayable.Text = ITR4U_23.ITR.ITR4.TaxPaid.BalTaxPayable
            txtRefund.Text = ITR4U_23.ITR.ITR4.Refund.RefundDue

            Index = 0
            ' The bank-account list is checked, but Refund.BankAccountDtls itself is not. Each
            ' bank row holds IFSC, bank name and account number in columns 0 to 2.
            If Not IsNothing(ITR4U_23.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails) Then
                For Each item In ITR4U_23.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails
                    If ITR4U_23.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails.Count >= sprSchBA_Sheet1.RowCount - 1 Then
                        sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
                    End If
                    sprSchBA_Sheet1.Cells(Index, 0).Text = item.IFSCCode
                    sprSchBA_Sheet1.Cells(Index, 1).Text = item.BankName
                    sprSchBA_Sheet1.Cells(Index, 2).Text = item.BankAccountNo
                    ' UseForRefund is compared with the strings "true" and "false". Any other
                    ' value leaves column 3 empty.
                    If item.UseForRefund = "true" Then
                        sprSchBA_Sheet1.Cells(Index, 3).Text = "Yes"
                    ElseIf item.UseForRefund = "false" Then
                        sprSchBA_Sheet1.Cells(Index, 3).Text = "No"
                    End If
                    Index = Index + 1
                Next
            End If

            ' The four 80G donation categories each fill their own grid with the same column
            ' layout: 0 name, 1 address, 2 city, 3 decoded state, 4 PIN, 5 PAN, 6 ARN, 7 cash, 8
            ' other mode, 9 total, 10 eligible. Each category's total boxes are set whenever that
            ' category exists.
            If Not IsNothing(ITR4U_23.ITR.ITR4.Schedule80G) Then
                If Not IsNothing(ITR4U_23.ITR.ITR4.Schedule80G.Don100Percent) Then
                    If Not IsNothing(ITR4U_23.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan) Then
                        Index = 0
                        For Each item In ITR4U_23.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan
                            If ITR4U_23.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan.Count >= spr80GA_Sheet1.RowCount - 1 Then
                                spr80GA_Sheet1.RowCount = spr80GA_Sheet1.RowCount + 1
                            End If
                            spr80GA_Sheet1.Cells(Index, 0).Text = item.DoneeWithPanName
                            spr80GA_Sheet1.Cells(Index, 5).Text = item.DoneePAN
                            spr80GA_Sheet1.Cells(Index, 6).Text = item.ArnNbr
                            spr80GA_Sheet1.Cells(Index, 1).Text = item.AddressDetail.AddrDetail
                            spr80GA_Sheet1.Cells(Index, 2).Text = item.AddressDetail.CityOrTownOrDistrict
                            spr80GA_Sheet1.Cells(Index, 3).Text = DecodeState(item.AddressDetail.StateCode)
                            spr80GA_Sheet1.Cells(Index, 4).Text = item.AddressDetail.PinCode
                            spr80GA_Sheet1.Cells(Index, 7).Value = item.DonationAmtCash
                            spr80GA_Sheet1.Cells(Index, 8).Value = item.DonationAmtOtherMode
                            spr80GA_Sheet1.Cells(Index, 9).Value = item.DonationAmt
                            spr80GA_Sheet1.Cells(Index, 10).Value = item.EligibleDonationAmt


                            Index = Index + 1
                        Next
                    End If
                    ' These category totals are set even when the category has no donee list, as
                    ' long as the category object is present.
                    txtCashDonationA.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentCash
                    txtOthDonationA.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentOtherMode
                    txtAmtDonationA.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don100Percent.TotDon100Percent
                    txtELgAmtDonationA.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don100Percent.TotEligibleDon100Percent
                End If
                If Not IsNothing(ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd) Then
                    If Not IsNothing(ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan) Then
                        Index = 0
                        For Each item In ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan
                            If ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= spr80GB_Sheet1.RowCount - 1 Then
                                spr80GB_Sheet1.RowCount = spr80GB_Sheet1.RowCount + 1
                            End If
                            spr80GB_Sheet1.Cells(Index, 0).Text = item.DoneeWithPanName
                            spr80GB_Sheet1.Cells(Index, 5).Text = item.DoneePAN
                            spr80GB_Sheet1.Cells(Index, 6).Text = item.ArnNbr
                            spr80GB_Sheet1.Cells(Index, 1).Text = item.AddressDetail.AddrDetail
                            spr80GB_Sheet1.Cells(Index, 2).Text = item.AddressDetail.CityOrTownOrDistrict
                            spr80GB_Sheet1.Cells(Index, 3).Text = DecodeState(item.AddressDetail.StateCode)
                            spr80GB_Sheet1.Cells(Index, 4).Text = item.AddressDetail.PinCode
                            spr80GB_Sheet1.Cells(Index, 7).Value = item.DonationAmtCash
                            spr80GB_Sheet1.Cells(Index, 8).Value = item.DonationAmtOtherMode
                            spr80GB_Sheet1.Cells(Index, 9).Value = item.DonationAmt
                            spr80GB_Sheet1.Cells(Index, 10).Value = item.EligibleDonationAmt
                            Index = Index + 1
                        Next
                    End If
                    txtCashDonationB.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash
                    txtOthDonationB.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode
                    txtAmtDonationB.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd
                    txtELgAmtDonationB.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent
                End If
                If Not IsNothing(ITR4U_23.ITR.ITR4.Schedule80G.Don100PercentApprReqd) Then
                    If Not IsNothing(ITR4U_23.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan) Then
                        Index = 0
                        For Each item In ITR4U_23.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan
                            If ITR4U_23.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= spr80GC_Sheet1.RowCount - 1 Then
                                spr80GC_Sheet1.RowCount = spr80GC_Sheet1.RowCount + 1
                            End If
                            spr80GC_Sheet1.Cells(Index, 0).Text = item.DoneeWithPanName
                            spr80GC_Sheet1.Cells(Index, 5).Text = item.DoneePAN
                            spr80GC_Sheet1.Cells(Index, 6).Text = item.ArnNbr
                            spr80GC_Sheet1.Cells(Index, 1).Text = item.AddressDetail.AddrDetail
                            spr80GC_Sheet1.Cells(Index, 2).Text = item.AddressDetail.CityOrTownOrDistrict
                            spr80GC_Sheet1.Cells(Index, 3).Text = DecodeState(item.AddressDetail.StateCode)
                            spr80GC_Sheet1.Cells(Index, 4).Text = item.AddressDetail.PinCode
                            spr80GC_Sheet1.Cells(Index, 7).Value = item.DonationAmtCash
                            spr80GC_Sheet1.Cells(Index, 8).Value = item.DonationAmtOtherMode
                            spr80GC_Sheet1.Cells(Index, 9).Value = item.DonationAmt
                            spr80GC_Sheet1.Cells(Index, 10).Value = item.EligibleDonationAmt

                            Index = Index + 1
                        Next
                    End If
                    txtCashDonationC.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash
                    txtOthDonationC.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode
                    txtAmtDonationC.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd
                    txtELgAmtDonationC.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd

                End If
                If Not IsNothing(ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentApprReqd) Then
                    If Not IsNothing(ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan) Then
                        Index = 0
                        For Each item In ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan
                            If ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= spr80GD_Sheet1.RowCount - 1 Then
                                spr80GD_Sheet1.RowCount = spr80GD_Sheet1.RowCount + 1
                            End If
                            spr80GD_Sheet1.Cells(Index, 0).Text = item.DoneeWithPanName

                            spr80GD_Sheet1.Cells(Index, 5).Text = item.DoneePAN
                            spr80GD_Sheet1.Cells(Index, 6).Text = item.ArnNbr
                            spr80GD_Sheet1.Cells(Index, 1).Text = item.AddressDetail.AddrDetail
                            spr80GD_Sheet1.Cells(Index, 2).Text = item.AddressDetail.CityOrTownOrDistrict
                            spr80GD_Sheet1.Cells(Index, 3).Text = DecodeState(item.AddressDetail.StateCode)
                            spr80GD_Sheet1.Cells(Index, 4).Text = item.AddressDetail.PinCode
                            spr80GD_Sheet1.Cells(Index, 7).Value = item.DonationAmtCash
                            spr80GD_Sheet1.Cells(Index, 8).Value = item.DonationAmtOtherMode
                            spr80GD_Sheet1.Cells(Index, 9).Value = item.DonationAmt
                            spr80GD_Sheet1.Cells(Index, 10).Value = item.EligibleDonationAmt
                            Index = Index + 1
                        Next
                    End If

                    txtCashDonationd.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash
                    txtOthDonationD.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode
                    txtAmtDonationD.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd
                    txtELgAmtDonationD.Text = ITR4U_23.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd
                End If


                ' The overall 80G totals are copied whenever Schedule80G exists, independent of
                ' which categories were present.
                txtTotalCashDonat80G.Text = ITR4U_23.ITR.ITR4.Schedule80G.TotalDonationsUs80GCash
                txtTotalOthDonat80G.Text = ITR4U_23.ITR.ITR4.Schedule80G.TotalDonationsUs80GOtherMode
                txtTotalDonat80G.Text = ITR4U_23.ITR.ITR4.Schedule80G.TotalDonationsUs80G
                txtTotEligibleDonat80G.Text = ITR4U_23.ITR.ITR4.Schedule80G.TotalEligibleDonationsUs80G
            End If

            If Not IsNothing(ITR4U_23.ITR.ITR4.Schedule80D) Then

                ' The self-and-family flag maps Y, N and S to indexes 0, 1 and 2.
                ' Sec80DSelfFamSrCtznHealth must exist whenever Schedule80D does.
                If ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y" Then
                    cboSeniorCitizenFlag.SelectedIndex = 0
                ElseIf ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N" Then
                    cboSeniorCitizenFlag.SelectedIndex = 1
                ElseIf ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S" Then
                    cboSeniorCitizenFlag.SelectedIndex = 2
                End If
                txtSelfAndFamily.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily
                txtHealthInsPremSlfFam.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam
                txtPrevHlthChckUpSlfFam.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam
                txtSelfAndFamilySeniorCitizen.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen
                txtHlthInsPremSlfFamSrCtzn.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn
                txtPrevHlthChckUpSlfFamSrCtzn.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn
                txtMedicalExpSlfFamSrCtzn.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn
                ' The parents' flag uses Y, N and P for indexes 0, 1 and 2. Other letters keep the
                ' current selection.
                If ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y" Then
                    cboParentsSeniorCitizenFlag.SelectedIndex = 0
                ElseIf ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N" Then
                    cboParentsSeniorCitizenFlag.SelectedIndex = 1
                ElseIf ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P" Then
                    cboParentsSeniorCitizenFlag.SelectedIndex = 2
                End If
                txtParents.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents
                txtHlthInsPremParents.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents
                txtPrevHlthChckUpParents.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents
                txtParentsSeniorCitizen.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen
                txtHlthInsPremParentsSrCtzn.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn
                txtPrevHlthChckUpParentsSrCtzn.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn
                txtMedicalExpParentsSrCtzn.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn
                txtEligibleAmountOfDedn.Text = ITR4U_23.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn

            End If
            ' OthersInc inside the exempt-income block is dereferenced unchecked. The exempt grid
            ' rows hold nature code, description and amount in columns 0 to 2.
            If Not IsNothing(ITR4U_23.ITR.ITR4.TaxExmpIntIncDtls) Then
                If Not IsNothing(ITR4U_23.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls) Then
                    Index = 0
                    For Each item In ITR4U_23.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls
                        If ITR4U_23.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls.Count >= sprExemptIncome_Sheet1.RowCount - 1 Then
                            sprExemptIncome_Sheet1.RowCount = sprExemptIncome_Sheet1.RowCount + 1
                        End If
                        sprExemptIncome_Sheet1.Cells(Index, 0).Value = item.NatureDesc
                        sprExemptIncome_Sheet1.Cells(Index, 1).Text = item.OthNatOfInc
                        sprExemptIncome_Sheet1.Cells(Index, 2).Value = item.OthAmount
                        Index = Index + 1
                    Next
                End If
                txtExemptOth.Text = ITR4U_23.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersTotalTaxExe
            End If

            ' The verification declaration is required. The capacity letters S, R and K select
            ' combo indexes 0, 1 and 2.
            txtFullName.Text = ITR4U_23.ITR.ITR4.Verification.Declaration.AssesseeVerName
            txtFatherName.Text = ITR4U_23.ITR.ITR4.Verification.Declaration.FatherName
            txtVerificationPAN.Text = ITR4U_23.ITR.ITR4.Verification.Declaration.AssesseeVerPAN
            If ITR4U_23.ITR.ITR4.Verification.Capacity = "S" Then
                cboCapacity.SelectedIndex = 0
            ElseIf ITR4U_23.ITR.ITR4.Verification.Capacity = "R" Then
                cboCapacity.SelectedIndex = 1
            ElseIf ITR4U_23.ITR.ITR4.Verification.Capacity = "K" Then
                cboCapacity.SelectedIndex = 2
            End If
            txtFormPlace.Text = ITR4U_23.ITR.ITR4.Verification.Place
            ' The tax-return-preparer identity, name and reimbursement amount are filled only when
            ' that object exists.
            If Not IsNothing(ITR4U_23.ITR.ITR4.TaxReturnPreparer) Then
                txtTRPIDNo.Text = ITR4U_23.ITR.ITR4.TaxReturnPreparer.IdentificationNoOfTRP
                txtNameOfTRP.Text = ITR4U_23.ITR.ITR4.TaxReturnPreparer.NameOfTRP
                txtTRPAmount.Text = ITR4U_23.ITR.ITR4.TaxReturnPreparer.ReImbFrmGov
            End If


            Index = 0
            ' Nature-of-business rows for 44AD, 44ADA and 44AE share one grid, and Index is not
            ' reset between them, so they stack. For example, two 44AD entries and one 44ADA entry
            ' fill rows 0, 1 and 2. Column 3 tags each row with its section.
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.NatOfBus44AD) Then
                For Each item In ITR4U_23.ITR.ITR4.ScheduleBP.NatOfBus44AD
                    If ITR4U_23.ITR.ITR4.ScheduleBP.NatOfBus44AD.Count >= sprNatureOfBusiness_Sheet1.RowCount - 1 Then
                        sprNatureOfBusiness_Sheet1.RowCount = sprNatureOfBusiness_Sheet1.RowCount + 1
                    End If
                    sprNatureOfBusiness_Sheet1.Cells(Index, 1).Text = item.NameOfBusiness
                    sprNatureOfBusiness_Sheet1.Cells(Index, 0).Text = item.CodeAD
                    sprNatureOfBusiness_Sheet1.Cells(Index, 2).Text = item.Description
                    sprNatureOfBusiness_Sheet1.Cells(Index, 3).Text = "44AD"
                    Index = Index + 1
                Next
            End If

            ' The 44AD turnover figures are read unconditionally, so PersumptiveInc44AD must be
            ' present even when there are no 44AD business rows.
            txtGTOaccount.Text = ITR4U_23.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverBank
            txtGTOother.Text = ITR4U_23.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverAnyOthMode
            txtGTO6Per.Text = ITR4U_23.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD6Per
            txtGTO8Per.Text = ITR4U_23.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD8Per
            txtTotal44AD.Text = ITR4U_23.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.TotPersumptiveInc44AD
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.NatOfBus44ADA) Then
                For Each item In ITR4U_23.ITR.ITR4.ScheduleBP.NatOfBus44ADA
                    If ITR4U_23.ITR.ITR4.ScheduleBP.NatOfBus44ADA.Count >= sprNatureOfBusiness_Sheet1.RowCount - 1 Then
                        sprNatureOfBusiness_Sheet1.RowCount = sprNatureOfBusiness_Sheet1.RowCount + 1
                    End If
                    sprNatureOfBusiness_Sheet1.Cells(Index, 1).Text = item.NameOfBusiness
                    sprNatureOfBusiness_Sheet1.Cells(Index, 0).Text = item.CodeADA
                    sprNatureOfBusiness_Sheet1.Cells(Index, 2).Text = item.Description
                    sprNatureOfBusiness_Sheet1.Cells(Index, 3).Text = "44ADA"
                    Index = Index + 1
                Next
                ' The 44ADA receipts and income are set only when the 44ADA nature list is
                ' present.
                txtGTO44ADA.Text = ITR4U_23.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsReceipt
                txt44ADA.Text = ITR4U_23.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.TotPersumptiveInc44ADA
            End If

            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.NatOfBus44AE) Then
                For Each item In ITR4U_23.ITR.ITR4.ScheduleBP.NatOfBus44AE
                    If ITR4U_23.ITR.ITR4.ScheduleBP.NatOfBus44AE.Count >= sprNatureOfBusiness_Sheet1.RowCount - 1 Then
                        sprNatureOfBusiness_Sheet1.RowCount = sprNatureOfBusiness_Sheet1.RowCount + 1
                    End If
                    sprNatureOfBusiness_Sheet1.Cells(Index, 1).Text = item.NameOfBusiness
                    sprNatureOfBusiness_Sheet1.Cells(Index, 0).Text = item.CodeAE
                    sprNatureOfBusiness_Sheet1.Cells(Index, 2).Text = item.Description
                    sprNatureOfBusiness_Sheet1.Cells(Index, 3).Text = "44AE"
                    Index = Index + 1
                Next
            End If

            ' The goods-carriage grid is separate, so Index restarts at 0. Columns 0 to 4 hold
            ' registration number, owned/leased/hired flag, tonnage, holding period and
            ' presumptive income.
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE) Then
                Index = 0
                For Each item In ITR4U_23.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE
                    If ITR4U_23.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE.Count >= spr44AE_Sheet1.RowCount - 1 Then
                        spr44AE_Sheet1.RowCount = spr44AE_Sheet1.RowCount + 1
                    End If
                    spr44AE_Sheet1.Cells(Index, 0).Text = item.RegNumberGoodsCarriage
                    spr44AE_Sheet1.Cells(Index, 1).Value = item.OwnedLeasedHiredFlag
                    spr44AE_Sheet1.Cells(Index, 2).Value = item.TonnageCapacity
                    spr44AE_Sheet1.Cells(Index, 3).Value = item.HoldingPeriod
                    spr44AE_Sheet1.Cells(Index, 4).Value = item.PresumptiveIncome
                    Index = Index + 1
                Next
            End If
            ' The 44AE income totals and the business-income total are read unconditionally from
            ' PersumptiveInc44AE.
            txtPIncFrmHVehicles.Text = ITR4U_23.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotPersumInc44AE
            txtSalaryInterestPaid.Text = ITR4U_23.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.SalInterestByFirm
            txtTotal44AE.Text = ITR4U_23.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotalPersumptiveInc
            txtTotalBP.Text = ITR4U_23.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.IncChargeableUnderBus

            ' The GST turnover total is assigned on every pass of the loop. It is therefore set
            ' only when at least one GSTIN row exists, and always to the same stored total.
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN) Then
                Index = 0
                For Each item In ITR4U_23.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN
                    If ITR4U_23.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN.Count >= sprGST_Sheet1.RowCount - 1 Then
                        sprGST_Sheet1.RowCount = sprGST_Sheet1.RowCount + 1
                    End If
                    sprGST_Sheet1.Cells(Index, 0).Text = item.GSTINNo
                    sprGST_Sheet1.Cells(Index, 1).Value = item.AmtTurnGrossRcptGSTIN
                    txtGSTTot.Text = ITR4U_23.ITR.ITR4.ScheduleBP.TotalTurnoverGrsRcptGSTIN
                    Index = Index + 1
                Next
            End If

            ' The financial-particulars amounts that carry a Nothing check keep their box's
            ' earlier text when absent. Sundry creditors, inventories, debtors, cash and both
            ' totals are copied unconditionally.
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.PartnerMemberOwnCapital) Then txtFinPartner.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.PartnerMemberOwnCapital
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SecuredLoans) Then txtFinSecured.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SecuredLoans
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.UnSecuredLoans) Then txtFinUnsecured.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.UnSecuredLoans
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Advances) Then txtFinAdvance.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Advances
            txtFinSundryCre.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryCreditors


            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OthrCurrLiab) Then txtFinLia.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OthrCurrLiab
            txtFinTotCapi.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotCapLiabilities
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.FixedAssets) Then txtFinFixed.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.FixedAssets
            txtFinInventory.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Inventories
            txtFinDebtors.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryDebtors

            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.BalWithBanks) Then txtFinBankBalance.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.BalWithBanks
            txtFinCash.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.CashInHand
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.LoansAndAdvances) Then txtFinLoans.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.LoansAndAdvances
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OtherAssets) Then txtFinOtherAsset.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OtherAssets
            txtFinTotAsset.Text = ITR4U_23.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotalAssets
            ' Self-assessment and advance tax payments fill a five-column grid: payment type, BSR
            ' code, deposit date, challan serial and amount.
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleIT) Then
                Index = 0
                If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleIT.TaxPayment) Then
                    For Each item In ITR4U_23.ITR.ITR4.ScheduleIT.TaxPayment
                        If ITR4U_23.ITR.ITR4.ScheduleIT.TaxPayment.Count >= sprTaxPayment_Sheet1.RowCount - 1 Then
                            sprTaxPayment_Sheet1.RowCount = sprTaxPayment_Sheet1.RowCount + 1
                        End If
                        If Not IsNothing(item.PaymentType) Then sprTaxPayment_Sheet1.Cells(Index, 0).Text = item.PaymentType
                        sprTaxPayment_Sheet1.Cells(Index, 1).Text = item.BSRCode
                        ' Unlike the updated-return payment grids, a non-date deposit here
                        ' actively blanks column 2 instead of leaving the old text.
                        If IsDate(item.DateDep) Then
                            sprTaxPayment_Sheet1.Cells(Index, 2).Text = Format(CDate(item.DateDep), "dd/MM/yyyy")
                        Else
                            sprTaxPayment_Sheet1.Cells(Index, 2).Text = ""
                        End If
                        sprTaxPayment_Sheet1.Cells(Index, 3).Text = item.SrlNoOfChaln
                        sprTaxPayment_Sheet1.Cells(Index, 4).Value = item.Amt
                        Index = Index + 1
                    Next
                End If
                txtTotAdvTxAmt.Text = ITR4U_23.ITR.ITR4.ScheduleIT.TotalTaxPayments
            End If
            ' TCS rows hold collector TAN, collector name, the 26AS amount, total TCS and the
            ' amount claimed this year, in columns 0 to 4.
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleTCS) Then
                Index = 0
                If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleTCS.TCS) Then
                    For Each item In ITR4U_23.ITR.ITR4.ScheduleTCS.TCS
                        If ITR4U_23.ITR.ITR4.ScheduleTCS.TCS.Count >= sprTCS_Sheet1.RowCount - 1 Then
                            sprTCS_Sheet1.RowCount = sprTCS_Sheet1.RowCount + 1
                        End If
                        sprTCS_Sheet1.Cells(Index, 0).Text = item.EmployerOrDeductorOrCollectDetl.TAN
                        sprTCS_Sheet1.Cells(Index, 1).Text = item.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName
                        sprTCS_Sheet1.Cells(Index, 2).Value = item.Amtfrom26AS
                        sprTCS_Sheet1.Cells(Index, 3).Value = item.TotalTCS
                        sprTCS_Sheet1.Cells(Index, 4).Value = item.AmtTCSClaimedThisYear

                        Index = Index + 1
                    Next
                End If
                txtTCSTotAmtClaimed.Text = ITR4U_23.ITR.ITR4.ScheduleTCS.TotalSchTCS
            End If
            ' Salary TDS rows hold employer TAN, employer name, income chargeable under salaries
            ' and total TDS, in columns 0 to 3.
            If Not IsNothing(ITR4U_23.ITR.ITR4.TDSonSalaries) Then
                Index = 0
                If Not IsNothing(ITR4U_23.ITR.ITR4.TDSonSalaries.TDSonSalary) Then
                    For Each item In ITR4U_23.ITR.ITR4.TDSonSalaries.TDSonSalary
                        If ITR4U_23.ITR.ITR4.TDSonSalaries.TDSonSalary.Count >= sprTDSOnSalary_Sheet1.RowCount - 1 Then
                            sprTDSOnSalary_Sheet1.RowCount = sprTDSOnSalary_Sheet1.RowCount + 1
                        End If
                        sprTDSOnSalary_Sheet1.Cells(Index, 0).Text = item.EmployerOrDeductorOrCollectDetl.TAN
                        sprTDSOnSalary_Sheet1.Cells(Index, 1).Text = item.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName
                        sprTDSOnSalary_Sheet1.Cells(Index, 2).Value = item.IncChrgSal
                        sprTDSOnSalary_Sheet1.Cells(Index, 3).Value = item.TotalTDSSal
                        Index = Index + 1
                    Next
                End If
                txtTotTaxDeductedFrmSal.Text = ITR4U_23.ITR.ITR4.TDSonSalaries.TotalTDSonSalaries
            End If

            If Not IsNothing(ITR4U_23.ITR.ITR4.TDSonOthThanSals) Then
                Index = 0
                If Not IsNothing(ITR4U_23.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls) Then
                    For Each item In ITR4U_23.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls
                        If ITR4U_23.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls.Count >= sprTDSOnOthThanSal_Sheet1.RowCount - 1 Then
                            sprTDSOnOthThanSal_Sheet1.RowCount = sprTDSOnOthThanSal_Sheet1.RowCount + 1
                        End If
                        sprTDSOnOthThanSal_Sheet1.Cells(Index, 0).Value = item.TANOfDeductor
                        ' The deduction year is written only when it is present and greater than
                        ' zero, so a zero year leaves column 1 as it was.
                        If Not IsNothing(item.DeductedYr) AndAlso item.DeductedYr > 0 Then sprTDSOnOthThanSal_Sheet1.Cells(Index, 1).Value = item.DeductedYr
                        If Not IsNothing(item.BroughtFwdTDSAmt) Then sprTDSOnOthThanSal_Sheet1.Cells(Index, 2).Value = item.BroughtFwdTDSAmt
                        sprTDSOnOthThanSal_Sheet1.Cells(Index, 3).Value = item.TDSDeducted
                        sprTDSOnOthThanSal_Sheet1.Cells(Index, 4).Value = item.TDSClaimed
                        sprTDSOnOthThanSal_Sheet1.Cells(Index, 5).Value = item.GrossAmount
                        sprTDSOnOthThanSal_Sheet1.Cells(Index, 6).Value = item.HeadOfIncome
                        sprTDSOnOthThanSal_Sheet1.Cells(Index, 7).Value = item.TDSCreditCarriedFwd
                        Index = Index + 1
                    Next
                End If
                txtTotAmtClaimed.Text = ITR4U_23.ITR.ITR4.TDSonOthThanSals.TotalTDSonOthThanSals
            End If
            ' The third TDS schedule (sprTDS26QC) lists the tenant PAN and optional Aadhaar,
            ' followed by the same year, amount, head and carry-forward columns as the non-salary
            ' TDS grid, shifted right by one column.
            If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleTDS3Dtls) Then
                Index = 0
                If Not IsNothing(ITR4U_23.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details) Then
                    For Each item In ITR4U_23.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details
                        If ITR4U_23.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details.Count >= sprTDS26QC_Sheet1.RowCount - 1 Then
                            sprTDS26QC_Sheet1.RowCount = sprTDS26QC_Sheet1.RowCount + 1
                        End If
                        sprTDS26QC_Sheet1.Cells(Index, 0).Text = item.PANofTenant
                        If Not IsNothing(item.AadhaarofTenant) Then
                            sprTDS26QC_Sheet1.Cells(Index, 1).Text = item.AadhaarofTenant
                        End If
                        ' A year whose Val is 0 is shown as an empty string instead of "0". IIf
                        ' evaluates both arguments, but neither has side effects here.
                        If Not IsNothing(item.DeductedYr) Then sprTDS26QC_Sheet1.Cells(Index, 2).Value = IIf(Val(item.DeductedYr) = 0, "", item.DeductedYr)
                        If Not IsNothing(item.BroughtFwdTDSAmt) Then sprTDS26QC_Sheet1.Cells(Index, 3).Value = item.BroughtFwdTDSAmt
                        sprTDS26QC_Sheet1.Cells(Index, 4).Value = item.TDSDeducted
                        sprTDS26QC_Sheet1.Cells(Index, 5).Value = item.TDSClaimed
                        sprTDS26QC_Sheet1.Cells(Index, 6).Value = item.GrossAmount
                        sprTDS26QC_Sheet1.Cells(Index, 7).Value = item.HeadOfIncome
                        sprTDS26QC_Sheet1.Cells(Index, 8).Value = item.TDSCreditCarriedFwd
                        Index = Index + 1
                    Next
                End If
                txtTDS26QC.Text = ITR4U_23.ITR.ITR4.ScheduleTDS3Dtls.TotalTDS3Details
            End If
            ' Reattaches the return-type handler removed at the start, so that later user changes
            ' to the combo run its logic again.
            AddHandler Me.cboReturnType.SelectedIndexChanged, AddressOf Me.cboReturnType_SelectedIndexChanged

        End If
    End Sub
End Class
