' Loads an updated tax return saved as a JSON file into the controls and Spread grids of
' frmITR4_ITRU_21. ImportJSon reads the whole file and deserializes it with Newtonsoft.Json into
' the BriteRex.API21.ITR4_U_21_Json model. It then walks that model section by section: personal
' and filing details, the Part A and Part B updated-return sections, income schedules, Chapter VIA
' deductions, tax computation and payments, donations, health deductions, business schedules and
' deducted-tax schedules. Each value is copied into a text box, combo box or grid cell, and coded
' values are turned into combo text or indexes on the way. The return-type combo's change handler
' is detached for the whole load and reattached at the end, several grid change handlers are
' called directly once their grids are filled, and the shared counters i and k serve as row
' cursors.
Imports Newtonsoft.Json
Imports System.IO

Partial Public Class frmITR4_ITRU_21
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the JSON file at jsonpath and returns nothing. Any exception from
    ''' reading, parsing or a failed conversion ends the load partway, with the controls already
    ''' written keeping their new values. Nested objects that are read without an IsNothing guard
    ''' must be present in the file: IncomeDeductions, TaxComputation, TaxPaid, Refund, Schedule80D,
    ''' Verification and ScheduleBP. Nested lists read in For Each loops without a guard must be
    ''' present as well.
    ''' </summary>
    Private Sub ImportJSon(ByVal jsonpath As String)
        ' k is the row cursor for sprNatureOfBusiness_Sheet1 and is never reset. As a result, the
        ' 44AD, 44ADA and 44AE business rows are written one after another into the same grid,
        ' starting from row 0.
        Dim k As Short
        ' i is the shared row cursor for every other grid. It is set back to 0 before each grid or
        ' each deduction pass starts writing.
        Dim i As Integer
        i = 0
        ' The instance created here is replaced on the next line by the object that
        ' DeserializeObject returns, so every later read goes through the parsed model.
        Dim ITR4_U_20_Json As New BriteRex.API21.ITR4_U_21_Json
        ' File.ReadAllText loads the whole file as one string, and JsonConvert maps it onto the
        ' typed model. A missing file or malformed JSON throws here, before any control is
        ' touched. JSON properties absent from the file leave the matching model members at their
        ' defaults.
        ITR4_U_20_Json = JsonConvert.DeserializeObject(Of BriteRex.API21.ITR4_U_21_Json)(File.ReadAllText(jsonpath))
        'ImportJSon as per the JSon File given Above

        If Not ITR4_U_20_Json.ITR Is Nothing Then
            ' Detaching the SelectedIndexChanged handler keeps it from running while combo values
            ' are pushed in during the load. The handler is reattached only at the end of this
            ' same If block, so the two calls must stay paired.
            RemoveHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
            'Personal Information

            txtFirstName.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.AssesseeName.FirstName
            ' A Nothing string assigned to a TextBox.Text shows as an empty box. For this reason,
            ' unguarded assignments like these clear any earlier text when the file lacks the
            ' value.
            txtMiddleName.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName
            txtLastName.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.AssesseeName.SurNameOrOrgName
            txtPAN.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.PAN
            txtAddress1.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.ResidenceNo
            txtAddress2.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.ResidenceName
            txtAddress3.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.RoadOrStreet
            txtAddress4.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.LocalityOrArea
            txtCity.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.CityOrTownOrDistrict
            ' The state and country combos receive whatever display text DecodeState and
            ' GetCountryName return for the codes stored in the file.
            cboState.Text = DecodeState(ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.StateCode)
            cboCountry.Text = GetCountryName(ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.CountryCode)
            txtPIN.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.PinCode
            txtMobCon.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.CountryCodeMobile
            txtMobileNo1.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.MobileNo
            ' The secondary mobile fields are copied only when present. When the file omits them,
            ' whatever the boxes already held stays in place instead of being cleared.
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.CountryCodeMobileNoSec) Then
                txtMobCon1.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.CountryCodeMobileNoSec
            End If

            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.MobileNoSec) Then
                txtMobileNo2.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.MobileNoSec
            End If

            ' The e-mail fields are assigned without a guard, so a missing address empties the
            ' box.
            txtEmail.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.EmailAddress
            txtEmailAddressSec.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Address.EmailAddressSec

            ' The date of birth is reformatted to the day-first layout that the masked box
            ' expects; for example "1985-04-23" becomes "23/04/1985". Any value IsDate rejects,
            ' including Nothing, blanks the box.
            If IsDate(ITR4_U_20_Json.ITR.ITR4.PersonalInfo.DOB) Then
                mskDOB.Text = Format(CDate(ITR4_U_20_Json.ITR.ITR4.PersonalInfo.DOB), "dd/MM/yyyy")
            Else
                mskDOB.Text = ""
            End If

            ' Maps the employer category code to the combo's display text. Any code not listed,
            ' including Nothing or an empty string, selects "Not Applicable".
            Select Case ITR4_U_20_Json.ITR.ITR4.PersonalInfo.EmployerCategory
                Case "CGOV"
                    cboEmployerCategory.Text = "Central Government"
                Case "SGOV"
                    cboEmployerCategory.Text = "State Government"
                Case "PSU"
                    cboEmployerCategory.Text = "Public Sector Unit"
                Case "PE"
                    cboEmployerCategory.Text = "Pensioners"
                Case "OTH"
                    cboEmployerCategory.Text = "Others"
                Case Else
                    cboEmployerCategory.Text = "Not Applicable"
            End Select
            ' Maps the section code to a fixed combo position; for example "17" selects index 4
            ' and "20" selects index 6. A code not listed leaves the current selection unchanged,
            ' because there is no Case Else.
            Select Case ITR4_U_20_Json.ITR.ITR4.FilingStatus.ReturnFileSec
                Case "11"
                    cboReturnCode.SelectedIndex = 0
                Case "12"
                    cboReturnCode.SelectedIndex = 1
                Case "13"
                    cboReturnCode.SelectedIndex = 2
                Case "14"
                    cboReturnCode.SelectedIndex = 3
                Case "17"
                    cboReturnCode.SelectedIndex = 4
                Case "18"
                    cboReturnCode.SelectedIndex = 5
                Case "20"
                    cboReturnCode.SelectedIndex = 6

            End Select
            ' "I" gives Individual and "F" gives Firm. Every other value, including Nothing, falls
            ' through to HUF.
            If ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Status = "I" Then
                cboStatus.Text = "Individual"
            ElseIf ITR4_U_20_Json.ITR.ITR4.PersonalInfo.Status = "F" Then
                cboStatus.Text = "Firm"
            Else
                cboStatus.Text = "HUF"
            End If


            ' The Aadhaar number and enrolment id overwrite their boxes only when present in the
            ' file.
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PersonalInfo.AadhaarCardNo) Then txtAadharNo.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.AadhaarCardNo
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PersonalInfo.AadhaarEnrolmentId) Then txtAadharId.Text = ITR4_U_20_Json.ITR.ITR4.PersonalInfo.AadhaarEnrolmentId

            ' Only "Y" and "N" change the new-regime combo; any other value leaves its current
            ' text as it was.
            If ITR4_U_20_Json.ITR.ITR4.FilingStatus.NewTaxRegime = "Y" Then
                cboNewTaxRegime.Text = "Yes"
            ElseIf ITR4_U_20_Json.ITR.ITR4.FilingStatus.NewTaxRegime = "N" Then
                cboNewTaxRegime.Text = "No"
            End If

            ' Only Nothing is guarded here. A value that is present but not a date makes CDate
            ' throw, which stops the rest of the load.
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.FilingStatus.Form10IEDate) Then mskForm10IEDate.Text = Format(CDate(ITR4_U_20_Json.ITR.ITR4.FilingStatus.Form10IEDate), "dd/MM/yyyy")
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.FilingStatus.Form10IEAckNo) Then txtForm10IEAckNo.Text = ITR4_U_20_Json.ITR.ITR4.FilingStatus.Form10IEAckNo

            ' The three seventh-proviso questions are set only when the main flag is "Y". When the
            ' flag is "N", only the main combo is set to No, and the three sub-combos and amount
            ' boxes keep whatever they held.
            If ITR4_U_20_Json.ITR.ITR4.FilingStatus.SeventhProvisio139 = "Y" Then
                cboSevenProvo.Text = "Yes"
                ' Each amount box is filled only when its own flag is "Y". For example, a deposit
                ' flag of "N" sets the combo to No and leaves txtDiposited1Crore unchanged.
                If ITR4_U_20_Json.ITR.ITR4.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y" Then
                    cboDiposited1Crore.Text = "Yes"
                    txtDiposited1Crore.Text = ITR4_U_20_Json.ITR.ITR4.FilingStatus.AmtSeventhProvisio139i
                Else
                    cboDiposited1Crore.Text = "No"
                End If
                If ITR4_U_20_Json.ITR.ITR4.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y" Then
                    cboTravelExpenses.Text = "Yes"
                    txtTravelExpenses.Text = ITR4_U_20_Json.ITR.ITR4.FilingStatus.AmtSeventhProvisio139ii
                Else
                    cboTravelExpenses.Text = "No"
                End If
                If ITR4_U_20_Json.ITR.ITR4.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y" Then
                    cboElectric.Text = "Yes"
                    txtElectric.Text = ITR4_U_20_Json.ITR.ITR4.FilingStatus.AmtSeventhProvisio139iii
                Else
                    cboElectric.Text = "No"
                End If
            Else
                cboSevenProvo.Text = "No"
            End If


            ' The receipt, notice and original-filing fields are optional and are written only
            ' when present. The two date fields reformat through CDate, so the same rule about
            ' non-date values applies to them.
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.FilingStatus.ReceiptNo) Then txtAcknowNo.Text = ITR4_U_20_Json.ITR.ITR4.FilingStatus.ReceiptNo
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.FilingStatus.NoticeNo) Then txtNoticeNo.Text = ITR4_U_20_Json.ITR.ITR4.FilingStatus.NoticeNo
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.FilingStatus.OrigRetFiledDate) Then txtRetDate.Text = Format(CDate(ITR4_U_20_Json.ITR.ITR4.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy")
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.FilingStatus.NoticeDateUnderSec) Then mskNoticeDate.Text = Format(CDate(ITR4_U_20_Json.ITR.ITR4.FilingStatus.NoticeDateUnderSec), "dd/MM/yyyy")
            ' The representative details are read only when the flag is "Y" and the AssesseeRep
            ' object exists. A "Y" flag without that object sets the combo to Yes and fills
            ' nothing else.
            If ITR4_U_20_Json.ITR.ITR4.FilingStatus.AsseseeRepFlg = "Y" Then
                cboAsseseeRepFlg.Text = "Yes"
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.FilingStatus.AssesseeRep) Then
                    txtReprName.Text = ITR4_U_20_Json.ITR.ITR4.FilingStatus.AssesseeRep.RepName
                    ' Capacity codes L, M, G and O select combo indexes 0 to 3 in that order. Any
                    ' other code leaves the selection unchanged.
                    If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity) Then
                        If ITR4_U_20_Json.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = "L" Then
                            cboRepCapacity.SelectedIndex = 0
                        ElseIf ITR4_U_20_Json.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = "M" Then
                            cboRepCapacity.SelectedIndex = 1
                        ElseIf ITR4_U_20_Json.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = "G" Then
                            cboRepCapacity.SelectedIndex = 2
                        ElseIf ITR4_U_20_Json.ITR.ITR4.FilingStatus.AssesseeRep.RepCapacity = "O" Then
                            cboRepCapacity.SelectedIndex = 3
                        End If
                    End If
                    ' The representative's address and PAN are assigned without guards, so missing
                    ' values empty those boxes.
                    txtReprAddress.Text = ITR4_U_20_Json.ITR.ITR4.FilingStatus.AssesseeRep.RepAddress
                    mskReprPAN.Text = ITR4_U_20_Json.ITR.ITR4.FilingStatus.AssesseeRep.RepPAN
                    If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.FilingStatus.AssesseeRep.RepAadhaar) Then txtReprAadhar.Text = ITR4_U_20_Json.ITR.ITR4.FilingStatus.AssesseeRep.RepAadhaar
                End If
            Else
                cboAsseseeRepFlg.Text = "No"
            End If


            'Part A 139 (8) A

            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A) Then
                ' Part A of the updated return is optional. When it is absent, the PAN, name and
                ' Aadhaar fallbacks applied after the Part B block fill these boxes from the
                ' personal information instead.
                mskITRUpan.Text = ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.PAN
                ' Trim removes leading and trailing spaces from the name, so that the emptiness
                ' test used later for the fallback sees a truly blank value.
                txtITRUAssesseeName.Text = Trim(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.Name)
                txtITRUAdhaarNo.Text = ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.AadhaarCardNo
                txtITRUAdhaarId.Text = ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.AadhaarEnrolmentId

                ' Any value other than "Y", including Nothing, sets the combo to No.
                If ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY = "Y" Then
                    cboITRUAssyr.Text = "Yes"
                Else
                    cboITRUAssyr.Text = "No"
                End If

                ' The stored number is one-based and is shifted to a zero-based combo index; for
                ' example "2" selects index 1. Val returns 0 for non-numeric or empty text, which
                ' gives an index of -1.
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) Then
                    cboITRUField139.SelectedIndex = Val(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1
                End If

                ' The form type, acknowledgement number and filing date are filled only when the
                ' Applicable_139_8A object exists. Within it, only the date is guarded against
                ' Nothing.
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.Applicable_139_8A) Then
                    cboITRUITRType.Text = ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.Applicable_139_8A.ITRForm
                    txtITRUAck.Text = ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.Applicable_139_8A.AcknowledgementNo
                    If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate) Then mskITRUDate.Text = Format(CDate(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy")

                End If

                ' Any value other than "Y" sets this combo to No.
                If ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.LaidOutIn_139_8A = "Y" Then
                    cboITRUfill139.Text = "Yes"
                Else
                    cboITRUfill139.Text = "No"
                End If

                ' The combo text is set straight from the file value, with no mapping. The value
                ' therefore has to match the combo's item text to appear as a selection.
                cboITRUpdatingInc.Text = ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.ITRFormUpdatingInc
                ' Resets the row cursor before the reasons grid is filled from row 0.
                i = 0
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.UpdatingInc) Then
                    If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls) Then
                        For Each UpdDtls In ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls
                            ' Grows the sheet whenever the next row to write is its last row, so
                            ' that one spare row always stays below the data. For example, with
                            ' RowCount 3 and i = 2, RowCount becomes 4, row 2 is written and row 3
                            ' stays empty.
                            If i >= sprITRUReasons_Sheet1.RowCount - 1 Then sprITRUReasons_Sheet1.RowCount += 1

                            sprITRUReasons_Sheet1.Cells(i, 0).Value = UpdDtls.ReasonsForUpdatingIncome
                            i += 1
                        Next
                    End If
                End If

                ' Sets the carried-forward depreciation combo from the flag; any value other than
                ' "Y" means No. The block at the next reset of i sets the same combo again from
                ' the same flag before filling the year grid.
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL) Then
                    If ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = "Y" Then
                        cboITRUTaxcredit.Text = "Yes"
                    Else
                        cboITRUTaxcredit.Text = "No"
                    End If
                End If


                ' Empty text is skipped, so the combo keeps its selection. Otherwise the one-based
                ' period number maps to a zero-based index; for example "3" selects index 2.
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.UpdatedReturnDuringPeriod) Then
                    If ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.UpdatedReturnDuringPeriod <> "" Then
                        cboITRUTaxReturn.SelectedIndex = Val(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.UpdatedReturnDuringPeriod) - 1
                    End If
                End If

                ' Resets the row cursor for the unabsorbed-depreciation year grid.
                i = 0
                ' Reads the same RetrntoRedCarriedFL object as the earlier block. Here it also
                ' copies each year's details into the return grid.
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL) Then
                    If ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = "Y" Then
                        cboITRUTaxcredit.Text = "Yes"
                    Else
                        cboITRUTaxcredit.Text = "No"

                    End If

                    ' Each year detail fills one row, in this column order: year, revised-return
                    ' value, updated-return value. The sheet grows by the same spare-row rule used
                    ' for the reasons grid.
                    If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear) Then
                        For Each UDdtls In ITR4_U_20_Json.ITR.ITR4.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls
                            If i >= sprITRUReturn_Sheet1.RowCount - 1 Then sprITRUReturn_Sheet1.RowCount += 1

                            sprITRUReturn_Sheet1.Cells(i, 0).Value = UDdtls.UnabsorbedDepreciationYear
                            sprITRUReturn_Sheet1.Cells(i, 1).Value = UDdtls.RevisedReturnFile
                            sprITRUReturn_Sheet1.Cells(i, 2).Value = UDdtls.UpdatedReturnFile
                            i += 1
                        Next

                    End If

                End If

            End If
            'Part B ATI

            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartB_ATI) Then
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.HeadOfInc) Then
                    ' Val turns each head-of-income value into a number before it is shown, so
                    ' empty or non-numeric text displays as "0" and "1500abc" displays as "1500".
                    ' The six boxes are filled only when HeadOfInc exists.
                    txtITRUSal.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.HeadOfInc.Salaries)
                    txtITRUHP.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromHP)
                    txtITRUBP.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromBP)
                    txtITRUCG.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromCG)
                    txtITRUOS.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.HeadOfInc.IncomeFromOS)
                    txtITRUTotHead.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.HeadOfInc.Total)
                End If

                ' These Part B totals and tax figures also pass through Val, so any missing value
                ' shows as 0 rather than a blank box.
                txtITRUtotInconLastValidRet.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.LatestTotInc)
                txtITRUTotIncPartBTI.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.UpdatedTotInc)
                txtITRUAmtPayable.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.AmtPayable)
                txtITRUAmtRefundable.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.AmtRefundable)
                txtITRUAmtPayableonLastValidRet.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.LastAmtPayable)
                txtITRURefundClaimed.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.Refund)
                txtITRURefundIssue.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.TotRefund)
                txtITRU234F.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.FeeIncUS234F)
                txtITRURegularSA.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.RegAssessementTAX)
                txtITRUAggTaxLiaRefundIssue.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.AggrLiabilityRefund)
                txtITRUAggTaxLiaRefundNotIssue.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.AggrLiabilityNoRefund)
                txtITRUAddiTaxLia.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.AddtnlIncTax)
                txtITRUNetAmtPayable.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.NetPayable)
                txtITRUTax140B.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.TaxUS140B)
                txtITRUTaxDue.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.TaxDue10_11)
                ' Resets the row cursor for the first Part B tax-payment grid.
                i = 0
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.ScheduleIT1) Then
                    If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1) Then
                        If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments) Then
                            For Each itpayments In ITR4_U_20_Json.ITR.ITR4.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments
                                ' Unlike the other grids, this growth test uses NonEmptyRowCount
                                ' in place of RowCount. Whether a row is added therefore depends
                                ' on how many rows already hold data, not on the sheet's size.
                                If i >= sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1 Then sprITRUTxPayment_Sheet1.RowCount += 1

                                sprITRUTxPayment_Sheet1.Cells(i, 0).Text = itpayments.BSRCode
                                ' The deposit date is written only when IsDate accepts it, and it
                                ' is shown as day/month/year. Other values leave the cell
                                ' unchanged.
                                If IsDate(itpayments.DateDep) Then sprITRUTxPayment_Sheet1.Cells(i, 1).Text = Format(CDate(itpayments.DateDep), "dd/MM/yyyy")
                                sprITRUTxPayment_Sheet1.Cells(i, 2).Value = itpayments.SrlNoOfChaln
                                sprITRUTxPayment_Sheet1.Cells(i, 3).Text = itpayments.Amt
                                i += 1
                            Next
                        End If
                    End If
                End If

                ' Resets the row cursor and fills the second payment grid by the same rules as the
                ' first, with growth also based on NonEmptyRowCount.
                i = 0
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.ScheduleIT2) Then
                    If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2) Then
                        If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments) Then
                            For Each itpayments In ITR4_U_20_Json.ITR.ITR4.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments
                                If i >= sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1 Then sprITRUTxPayment2_Sheet1.RowCount += 1

                                sprITRUTxPayment2_Sheet1.Cells(i, 0).Text = itpayments.BSRCode
                                If IsDate(itpayments.DateDep) Then sprITRUTxPayment2_Sheet1.Cells(i, 1).Text = Format(CDate(itpayments.DateDep), "dd/MM/yyyy")
                                sprITRUTxPayment2_Sheet1.Cells(i, 2).Value = itpayments.SrlNoOfChaln
                                sprITRUTxPayment2_Sheet1.Cells(i, 3).Text = itpayments.Amt
                                i += 1
                            Next
                        End If
                    End If
                End If


                ' The relief figure passes through Val like the other Part B amounts.
                txtITRURelifamt.Text = Val(ITR4_U_20_Json.ITR.ITR4.PartB_ATI.ReleifUS89)
            End If

            ' Calls the two payment grids' change handlers directly, with no sender or event
            ' arguments, so their logic runs over the rows just loaded. These calls sit outside
            ' the Part B block and run even when that part is absent, so the handlers must accept
            ' Nothing arguments.
            sprITRUTxPayment_Change(Nothing, Nothing)
            sprITRUTxPayment2_Change(Nothing, Nothing)
            ' When Part A supplied no PAN, the PAN from the personal information is used in its
            ' place.
            If mskITRUpan.Text = "" Then mskITRUpan.Text = txtPAN.Text

            ' Builds a fallback name from the three name boxes joined by single spaces and trims
            ' only the outer ends. For example "A", "" and "B" give "A  B", with the inner double
            ' space kept.
            If txtITRUAssesseeName.Text = "" Then txtITRUAssesseeName.Text = Trim(Trim(txtFirstName.Text) & " " & Trim(txtMiddleName.Text) & " " & Trim(txtLastName.Text))

            ' The same fallback applies to the Aadhaar number, which is copied from the
            ' personal-information box.
            If txtITRUAdhaarNo.Text = "" Then txtITRUAdhaarNo.Text = txtAadharNo.Text

            'Schedule BI/F
            txtBusinessIncome.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.IncomeFromBusinessProf

            'Schedule S
            txtSal.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.Salary
            ' The salary figures are copied as text without conversion. A missing value empties
            ' its box.
            txtSalPer.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.PerquisitesValue
            txtSalLieu.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.ProfitsInSalary
            ' Fills the exempt-allowance grid with one row per detail: nature code, other-nature
            ' text and amount.
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.AllwncExemptUs10) Then
                i = 0
                For Each Exmpall In ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls
                    ' The growth test compares the list's total count, not i, with RowCount - 1.
                    ' The sheet therefore gains one row on each pass while that holds; for
                    ' example, 3 items with RowCount 2 grow it to 3, 4 and then 5. The same
                    ' pattern recurs in the grids that follow.
                    If ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Count >= sprSalAllowance_Sheet1.RowCount - 1 Then sprSalAllowance_Sheet1.RowCount += 1
                    sprSalAllowance_Sheet1.Cells(i, 0).Value = Exmpall.SalNatureDesc
                    sprSalAllowance_Sheet1.Cells(i, 1).Text = Exmpall.SalOthNatOfInc
                    sprSalAllowance_Sheet1.Cells(i, 2).Value = Exmpall.SalOthAmount
                    i += 1
                Next
            End If
            ' The net salary, the three section-16 deductions and the salary income are written
            ' unguarded. These boxes are therefore cleared when the values are missing.
            txtSalNet.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.NetSalary
            txtSal16iaDed.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductionUs16ia
            txtSal16iiDed.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.EntertainmntalwncUs16ii
            txtSal16iiiDed.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.ProfessionalTaxUs16iii
            txtSalIncome.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.IncomeFromSal

            'Schedule HP
            If Not ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.TypeOfHP Is Nothing Then
                ' The house-property codes do not follow combo order: "L" selects 0, "S" selects 1
                ' and "D" selects 2. Other values leave the selection unchanged.
                If ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.TypeOfHP = "S" Then
                    cboHPType.SelectedIndex = 1
                ElseIf ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.TypeOfHP = "L" Then
                    cboHPType.SelectedIndex = 0
                ElseIf ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.TypeOfHP = "D" Then
                    cboHPType.SelectedIndex = 2
                End If
            End If
            ' The house-property amounts are copied as text and are written even when TypeOfHP is
            ' absent.
            txtHPRent.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.GrossRentReceived
            txtHPMuncipal.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.TaxPaidlocalAuth
            txtHPAnnu.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.AnnualValue
            txtHP30.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.AnnualValue30Percent
            txtHpInterest.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.InterestPayable
            txtHPUnrealiseRent.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.ArrearsUnrealizedRentRcvd
            txtHouseIncome.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.TotalIncomeOfHP

            'Schedule OS
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.OthersInc) Then
                ' Fills the other-sources grid from row 0, and the sheet grows by the spare-row
                ' rule based on i.
                i = 0
                For Each OSdtls In ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.OthersInc.OthersIncDtlsOthSrc
                    If i >= sprOS_Sheet1.RowCount - 1 Then sprOS_Sheet1.RowCount += 1
                    sprOS_Sheet1.Cells(i, 0).Value = OSdtls.OthSrcNatureDesc
                    sprOS_Sheet1.Cells(i, 1).Text = OSdtls.OthSrcOthNatOfInc
                    sprOS_Sheet1.Cells(i, 2).Value = OSdtls.OthSrcOthAmount
                    ' For dividend rows, the five date-range amounts go into row 0, columns 1 to
                    ' 5, of the accrual grid. When several rows are "DIV", the last one's values
                    ' remain. Such rows must carry DividendInc and its DateRange.
                    If OSdtls.OthSrcNatureDesc = "DIV" Then
                        sprOSAccruDtls_Sheet1.Cells(0, 1).Value = OSdtls.DividendInc.DateRange.Upto15Of6
                        sprOSAccruDtls_Sheet1.Cells(0, 2).Value = OSdtls.DividendInc.DateRange.Upto15Of9
                        sprOSAccruDtls_Sheet1.Cells(0, 3).Value = OSdtls.DividendInc.DateRange.Up16Of9To15Of12
                        sprOSAccruDtls_Sheet1.Cells(0, 4).Value = OSdtls.DividendInc.DateRange.Up16Of12To15Of3
                        sprOSAccruDtls_Sheet1.Cells(0, 5).Value = OSdtls.DividendInc.DateRange.Up16Of3To31Of3
                    End If
                    i += 1
                Next
                ' The 57(iia) deduction and the gross total income are set only when OthersInc
                ' exists, because they sit inside this If block.
                txtDed57iia.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductionUs57iia
                txtGrossTotalIncome.Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.GrossTotIncome
            End If

            'Chapter VIA deduction
            sprDeduction_Sheet1.RowCount = 20
            'Deduction under Chapter VIA (user)
            i = 0
            ' The deduction grid has just been fixed at 20 rows. This first pass writes each
            ' user-entered section with a value above 0 into consecutive rows, with the label in
            ' column 0 and the amount in column 1. Val treats "", Nothing and non-numeric text as
            ' 0, so such sections get no row.
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80C) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80C"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80C
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCC) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80CCC"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCC
                i += 1
            End If
            ' The label "80CCDEmployeeOr" is written exactly as it stands. The second pass uses
            ' the same label for the same section.
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployeeOr"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80CCD1B"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployer"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80D) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80D"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80D
                i += 1
            End If
            ' For 80DD, the row's cell type is set up through TPITRMod1.Set80ComboCellTypeText
            ' before the user-type text is written to column 3. That order lets the text land in
            ' the prepared cell.
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DD) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80DD"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DD
                ' The 80DDB and 80U rows follow the same order: the cell type is set first, then
                ' the type text is written. For 80U, that text goes into column 2 instead of
                ' column 3.
                TPITRMod1.Set80ComboCellTypeText("80DD", i, sprDeduction_Sheet1)
                sprDeduction_Sheet1.Cells(i, 3).Text = get80DDUserTypeText(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDUsrType)
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDB) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80DDB"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDB
                TPITRMod1.Set80ComboCellTypeText("80DDB", i, sprDeduction_Sheet1)
                sprDeduction_Sheet1.Cells(i, 3).Value = get80DDBUserTypeText(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType)
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80E) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80E"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80E
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EE) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80EE"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EE
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEA) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80EEA"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEA
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEB) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80EEB"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80EEB
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80G) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80G"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80G
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GG) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80GG"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GG
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GGC) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80GGC"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80GGC
                i += 1
            End If
            ' The 80U user type is stored in column 2, the column that the following "as per
            ' return" pass fills with amounts.
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80U) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80U"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80U
                TPITRMod1.Set80ComboCellTypeText("80U", i, sprDeduction_Sheet1)
                sprDeduction_Sheet1.Cells(i, 2).Text = get80UUserTypeText(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80UUsrType)
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTA) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80TTA"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTA
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTB) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80TTB"
                sprDeduction_Sheet1.Cells(i, 1).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.UsrDeductUndChapVIA.Section80TTB
                i += 1
            End If

            'Deduction as per Return
            i = 0
            ' The second pass restarts at row 0 and writes each return-side section with a value
            ' above 0. It rewrites the label in column 0 and puts the amount in column 2. Rows
            ' pair up by position, not by label, so a section that is non-zero in only one of the
            ' two sets shifts every later row of the other set.
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80C) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80C"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80C
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCC) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80CCC"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCC
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployeeOr"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCD1B) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80CCD1B"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCD1B
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployer"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80D) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80D"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80D
                i += 1
            End If
            ' In this pass, 80DD and 80DDB get only the label and the amount; no cell type or user
            ' type is set for them.
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DD) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80DD"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DD
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DDB) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80DDB"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80DDB
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80E) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80E"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80E
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EE) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80EE"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EE
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEA) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80EEA"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEA
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEB) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80EEB"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80EEB
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80G) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80G"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80G
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GG) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80GG"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GG
                i += 1
            End If
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GGC) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80GGC"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80GGC
                i += 1
            End If
            ' Like the other sections, 80U, 80TTA and 80TTB are written only when Val of the
            ' return value is above 0.
            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80U) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80U"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80U
                i += 1
            End If

            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTA) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80TTA"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTA
                i += 1
            End If

            If Val(ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTB) > 0 Then
                sprDeduction_Sheet1.Cells(i, 0).Text = "80TTB"
                sprDeduction_Sheet1.Cells(i, 2).Text = ITR4_U_20_Json.ITR.ITR4.IncomeDeductions.DeductUndChapVIA.Section80TTB
                i += 1
            End If


            ' Calls the deduction grid's change handler directly, with Nothing arguments, so its
            ' logic runs after both passes have filled the grid.
            sprDeduction_Change(Nothing, Nothing)

            'Computation of Total Income and Tax
            txtTaxPayableIncome.Text = ITR4_U_20_Json.ITR.ITR4.TaxComputation.TotalTaxPayable
            ' The tax computation values are copied as text, unconverted. Only Section89 is
            ' guarded, and IntrstPay must exist for the interest lines that follow.
            txt87A.Text = ITR4_U_20_Json.ITR.ITR4.TaxComputation.Rebate87A
            txtTaxPayableAfterRebate.Text = ITR4_U_20_Json.ITR.ITR4.TaxComputation.TaxPayableOnRebate
            txtEducationCess.Text = ITR4_U_20_Json.ITR.ITR4.TaxComputation.EducationCess
            txtTaxPlusSCEduCess.Text = ITR4_U_20_Json.ITR.ITR4.TaxComputation.GrossTaxLiability
            ' The section 89 relief box keeps its earlier text when the file has no value.
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.TaxComputation.Section89) Then txtRelief89.Text = ITR4_U_20_Json.ITR.ITR4.TaxComputation.Section89
            txtBalanceTaxPayable.Text = ITR4_U_20_Json.ITR.ITR4.TaxComputation.NetTaxLiability
            ' IntrstPay is read without a guard, so the computation section must include it.
            txtInterest234A.Text = ITR4_U_20_Json.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234A
            txtInterest234B.Text = ITR4_U_20_Json.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234B
            txtInterest234C.Text = ITR4_U_20_Json.ITR.ITR4.TaxComputation.IntrstPay.IntrstPayUs234C
            txtInterest234F.Text = ITR4_U_20_Json.ITR.ITR4.TaxComputation.IntrstPay.LateFilingFee234F
            txtTotTxplsIntrst.Text = ITR4_U_20_Json.ITR.ITR4.TaxComputation.TotTaxPlusIntrstPay

            'Taxes Paid
            txtAdvTaxPaid.Text = ITR4_U_20_Json.ITR.ITR4.TaxPaid.TaxesPaid.AdvanceTax
            ' The amounts under TaxPaid.TaxesPaid are copied as text; a missing value empties its
            ' box.
            txtTDSPaid.Text = ITR4_U_20_Json.ITR.ITR4.TaxPaid.TaxesPaid.TDS
            txtTCSPaid.Text = ITR4_U_20_Json.ITR.ITR4.TaxPaid.TaxesPaid.TCS
            txtSATaxPaid.Text = ITR4_U_20_Json.ITR.ITR4.TaxPaid.TaxesPaid.SelfAssessmentTax
            txtTotalTaxPaid.Text = ITR4_U_20_Json.ITR.ITR4.TaxPaid.TaxesPaid.TotalTaxesPaid

            ' The balance payable and the refund due come from two different sections of the
            ' model.
            txtTaxPayable.Text = ITR4_U_20_Json.ITR.ITR4.TaxPaid.BalTaxPayable
            txtRefund.Text = ITR4_U_20_Json.ITR.ITR4.Refund.RefundDue
            ' Resets the row cursor for the bank-account grid.
            i = 0
            ' BankAccountDtls itself is read unguarded. Only its AddtnlBankDetails list may be
            ' absent, in which case the grid is left as it was.
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails) Then
                For Each adtnlbank In ITR4_U_20_Json.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails
                    If ITR4_U_20_Json.ITR.ITR4.Refund.BankAccountDtls.AddtnlBankDetails.Count >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                    sprSchBA_Sheet1.Cells(i, 0).Text = adtnlbank.IFSCCode
                    sprSchBA_Sheet1.Cells(i, 1).Text = adtnlbank.BankName
                    sprSchBA_Sheet1.Cells(i, 2).Text = adtnlbank.BankAccountNo
                    ' UseForRefund is compared as the strings "true" and "false", which map to Yes
                    ' and No. Any other value leaves column 3 unchanged.
                    If adtnlbank.UseForRefund = "true" Then
                        sprSchBA_Sheet1.Cells(i, 3).Text = "Yes"
                    ElseIf adtnlbank.UseForRefund = "false" Then
                        sprSchBA_Sheet1.Cells(i, 3).Text = "No"
                    End If

                    i += 1
                Next

            End If

            'Schedule 80 G
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.Schedule80G) Then
                ' The four donation categories share one layout. Column 0 holds the donee name,
                ' columns 1 to 4 the address, city, state name and PIN, column 5 the PAN, and
                ' columns 6 to 9 the cash, other-mode, total and eligible amounts.
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100Percent) Then
                    If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan) Then
                        i = 0
                        For Each Gadtls In ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan
                            ' The growth test uses the list count, as in the allowance grid. Each
                            ' category resets i to 0 before filling its own sheet.
                            If ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100Percent.DoneeWithPan.Count >= spr80GA_Sheet1.RowCount - 1 Then spr80GA_Sheet1.RowCount += 1
                            spr80GA_Sheet1.Cells(i, 0).Text = Gadtls.DoneeWithPanName
                            ' The PAN is written to column 5 before the address columns, so column
                            ' order here does not follow write order.
                            spr80GA_Sheet1.Cells(i, 5).Text = Gadtls.DoneePAN
                            spr80GA_Sheet1.Cells(i, 1).Text = Gadtls.AddressDetail.AddrDetail
                            spr80GA_Sheet1.Cells(i, 2).Text = Gadtls.AddressDetail.CityOrTownOrDistrict
                            ' The state code of each donee address is shown as the name
                            ' DecodeState returns, the same way as the assessee's own state.
                            spr80GA_Sheet1.Cells(i, 3).Text = DecodeState(Gadtls.AddressDetail.StateCode)
                            spr80GA_Sheet1.Cells(i, 4).Text = Gadtls.AddressDetail.PinCode
                            spr80GA_Sheet1.Cells(i, 6).Value = Gadtls.DonationAmtCash
                            spr80GA_Sheet1.Cells(i, 7).Value = Gadtls.DonationAmtOtherMode
                            spr80GA_Sheet1.Cells(i, 8).Value = Gadtls.DonationAmt
                            spr80GA_Sheet1.Cells(i, 9).Value = Gadtls.EligibleDonationAmt


                            i += 1
                        Next
                    End If
                    ' The category totals are written only when the category object exists, but
                    ' they do not depend on the donee list being present.
                    txtCashDonationA.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentCash
                    txtOthDonationA.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100Percent.TotDon100PercentOtherMode
                    txtAmtDonationA.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100Percent.TotDon100Percent
                    txtELgAmtDonationA.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100Percent.TotEligibleDon100Percent
                End If

                ' The 50 percent category without approval fills spr80GB_Sheet1 by the same column
                ' layout.
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd) Then
                    If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan) Then
                        i = 0
                        For Each Gadtls In ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan
                            If ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= spr80GB_Sheet1.RowCount - 1 Then spr80GB_Sheet1.RowCount += 1

                            spr80GB_Sheet1.Cells(i, 0).Text = Gadtls.DoneeWithPanName
                            spr80GB_Sheet1.Cells(i, 5).Text = Gadtls.DoneePAN
                            spr80GB_Sheet1.Cells(i, 1).Text = Gadtls.AddressDetail.AddrDetail
                            spr80GB_Sheet1.Cells(i, 2).Text = Gadtls.AddressDetail.CityOrTownOrDistrict
                            spr80GB_Sheet1.Cells(i, 3).Text = DecodeState(Gadtls.AddressDetail.StateCode)
                            spr80GB_Sheet1.Cells(i, 4).Text = Gadtls.AddressDetail.PinCode
                            spr80GB_Sheet1.Cells(i, 6).Value = Gadtls.DonationAmtCash
                            spr80GB_Sheet1.Cells(i, 7).Value = Gadtls.DonationAmtOtherMode
                            spr80GB_Sheet1.Cells(i, 8).Value = Gadtls.DonationAmt
                            spr80GB_Sheet1.Cells(i, 9).Value = Gadtls.EligibleDonationAmt
                            i += 1
                        Next
                    End If
                    txtCashDonationB.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash
                    txtOthDonationB.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode
                    txtAmtDonationB.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd
                    txtELgAmtDonationB.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent
                End If


                ' The 100 percent category needing approval fills spr80GC_Sheet1 by the same
                ' layout.
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100PercentApprReqd) Then
                    If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan) Then
                        i = 0
                        For Each Gadtls In ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan
                            If ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= spr80GC_Sheet1.RowCount - 1 Then spr80GC_Sheet1.RowCount += 1

                            spr80GC_Sheet1.Cells(i, 0).Text = Gadtls.DoneeWithPanName
                            spr80GC_Sheet1.Cells(i, 5).Text = Gadtls.DoneePAN
                            spr80GC_Sheet1.Cells(i, 1).Text = Gadtls.AddressDetail.AddrDetail
                            spr80GC_Sheet1.Cells(i, 2).Text = Gadtls.AddressDetail.CityOrTownOrDistrict
                            spr80GC_Sheet1.Cells(i, 3).Text = DecodeState(Gadtls.AddressDetail.StateCode)
                            spr80GC_Sheet1.Cells(i, 4).Text = Gadtls.AddressDetail.PinCode
                            spr80GC_Sheet1.Cells(i, 6).Value = Gadtls.DonationAmtCash
                            spr80GC_Sheet1.Cells(i, 7).Value = Gadtls.DonationAmtOtherMode
                            spr80GC_Sheet1.Cells(i, 8).Value = Gadtls.DonationAmt
                            spr80GC_Sheet1.Cells(i, 9).Value = Gadtls.EligibleDonationAmt
                            i += 1
                        Next
                    End If
                    txtCashDonationC.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash
                    txtOthDonationC.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode
                    txtAmtDonationC.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd
                    txtELgAmtDonationC.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd
                End If

                ' The 50 percent category needing approval fills spr80GD_Sheet1 by the same
                ' layout.
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentApprReqd) Then
                    If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan) Then
                        i = 0
                        For Each Gadtls In ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan
                            If ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= spr80GD_Sheet1.RowCount - 1 Then spr80GD_Sheet1.RowCount += 1

                            spr80GD_Sheet1.Cells(i, 0).Text = Gadtls.DoneeWithPanName
                            spr80GD_Sheet1.Cells(i, 5).Text = Gadtls.DoneePAN
                            spr80GD_Sheet1.Cells(i, 1).Text = Gadtls.AddressDetail.AddrDetail
                            spr80GD_Sheet1.Cells(i, 2).Text = Gadtls.AddressDetail.CityOrTownOrDistrict
                            spr80GD_Sheet1.Cells(i, 3).Text = DecodeState(Gadtls.AddressDetail.StateCode)
                            spr80GD_Sheet1.Cells(i, 4).Text = Gadtls.AddressDetail.PinCode
                            spr80GD_Sheet1.Cells(i, 6).Value = Gadtls.DonationAmtCash
                            spr80GD_Sheet1.Cells(i, 7).Value = Gadtls.DonationAmtOtherMode
                            spr80GD_Sheet1.Cells(i, 8).Value = Gadtls.DonationAmt
                            spr80GD_Sheet1.Cells(i, 9).Value = Gadtls.EligibleDonationAmt
                            i += 1
                        Next
                    End If
                    txtCashDonationd.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash
                    txtOthDonationD.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode
                    txtAmtDonationD.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd
                    txtELgAmtDonationD.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd
                End If
                ' The overall donation totals are read straight from Schedule80G, not summed from
                ' the four grids.
                txtTotalCashDonat80G.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.TotalDonationsUs80GCash
                txtTotalOthDonat80G.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.TotalDonationsUs80GOtherMode
                txtTotalDonat80G.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.TotalDonationsUs80G
                txtTotEligibleDonat80G.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80G.TotalEligibleDonationsUs80G
            End If

            'Schedule 80 D
            If ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y" Then
                cboSeniorCitizenFlag.SelectedIndex = 0
            ElseIf ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N" Then
                cboSeniorCitizenFlag.SelectedIndex = 1
            ElseIf ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S" Then
                cboSeniorCitizenFlag.SelectedIndex = 2
            End If
            ' The self-and-family amounts are copied as text; missing values empty their boxes.
            txtSelfAndFamily.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily
            txtHealthInsPremSlfFam.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam
            txtPrevHlthChckUpSlfFam.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam
            txtSelfAndFamilySeniorCitizen.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen
            txtHlthInsPremSlfFamSrCtzn.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn
            txtPrevHlthChckUpSlfFamSrCtzn.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn
            txtMedicalExpSlfFamSrCtzn.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn
            ' The parents' flag uses "P" rather than "S" for its third choice (index 2). Other
            ' values leave the selection unchanged.
            If ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y" Then
                cboParentsSeniorCitizenFlag.SelectedIndex = 0
            ElseIf ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N" Then
                cboParentsSeniorCitizenFlag.SelectedIndex = 1
            ElseIf ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P" Then
                cboParentsSeniorCitizenFlag.SelectedIndex = 2
            End If
            txtParents.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents
            txtHlthInsPremParents.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents
            txtPrevHlthChckUpParents.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents
            txtParentsSeniorCitizen.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen
            txtHlthInsPremParentsSrCtzn.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn
            txtPrevHlthChckUpParentsSrCtzn.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn
            txtMedicalExpParentsSrCtzn.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn
            ' The eligible 80D amount is taken from the file as given, not computed from the boxes
            ' above.
            txtEligibleAmountOfDedn.Text = ITR4_U_20_Json.ITR.ITR4.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn

            'Schedule Exempt Income
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.TaxExmpIntIncDtls) Then
                ' When TaxExmpIntIncDtls exists, its OthersInc object must exist too. Only the
                ' details list under it is checked for Nothing.
                If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls) Then
                    i = 0
                    For Each othdtls In ITR4_U_20_Json.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls
                        If ITR4_U_20_Json.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersIncDtls.Count >= sprExemptIncome_Sheet1.RowCount - 1 Then sprExemptIncome_Sheet1.RowCount += 1

                        sprExemptIncome_Sheet1.Cells(i, 0).Value = othdtls.NatureDesc
                        sprExemptIncome_Sheet1.Cells(i, 1).Text = othdtls.OthNatOfInc
                        sprExemptIncome_Sheet1.Cells(i, 2).Value = othdtls.OthAmount
                        i += 1
                    Next
                End If
                ' The exempt-income total is written even when the details list is absent.
                txtExemptOth.Text = ITR4_U_20_Json.ITR.ITR4.TaxExmpIntIncDtls.OthersInc.OthersTotalTaxExe
            End If

            'Verification

            txtFullName.Text = ITR4_U_20_Json.ITR.ITR4.Verification.Declaration.AssesseeVerName
            ' The Verification and Declaration objects are read without guards, so the file must
            ' contain them.
            txtFatherName.Text = ITR4_U_20_Json.ITR.ITR4.Verification.Declaration.FatherName
            txtVerificationPAN.Text = ITR4_U_20_Json.ITR.ITR4.Verification.Declaration.AssesseeVerPAN
            ' Capacity "S" selects 0, "R" selects 1 and "K" selects 2. Other codes leave the
            ' selection unchanged.
            If ITR4_U_20_Json.ITR.ITR4.Verification.Capacity = "S" Then
                cboCapacity.SelectedIndex = 0
            ElseIf ITR4_U_20_Json.ITR.ITR4.Verification.Capacity = "R" Then
                cboCapacity.SelectedIndex = 1
            ElseIf ITR4_U_20_Json.ITR.ITR4.Verification.Capacity = "K" Then
                cboCapacity.SelectedIndex = 2
            End If
            txtFormPlace.Text = ITR4_U_20_Json.ITR.ITR4.Verification.Place

            'TaxReturn Preparer
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.TaxReturnPreparer) Then
                ' The return-preparer fields are filled only when that section exists; otherwise
                ' their boxes keep any earlier text.
                txtTRPIDNo.Text = ITR4_U_20_Json.ITR.ITR4.TaxReturnPreparer.IdentificationNoOfTRP
                txtNameOfTRP.Text = ITR4_U_20_Json.ITR.ITR4.TaxReturnPreparer.NameOfTRP
                txtTRPAmount.Text = ITR4_U_20_Json.ITR.ITR4.TaxReturnPreparer.ReImbFrmGov
            End If

            'ScheduleBP
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.NatOfBus44AD) Then
                ' Each 44AD business takes the next row k, with the code in column 0, the name in
                ' column 1, the description in column 2 and the section tag in column 3. Because k
                ' is not reset, two 44AD entries fill rows 0 and 1, and a following 44ADA entry
                ' lands in row 2.
                For Each N44AD In ITR4_U_20_Json.ITR.ITR4.ScheduleBP.NatOfBus44AD
                    If k >= sprNatureOfBusiness_Sheet1.RowCount - 1 Then sprNatureOfBusiness_Sheet1.RowCount += 1

                    sprNatureOfBusiness_Sheet1.Cells(k, 1).Text = N44AD.NameOfBusiness
                    sprNatureOfBusiness_Sheet1.Cells(k, 0).Text = N44AD.CodeAD
                    sprNatureOfBusiness_Sheet1.Cells(k, 2).Text = N44AD.Description
                    ' Column 3 carries the section tag that tells 44AD, 44ADA and 44AE rows apart
                    ' in the shared grid.
                    sprNatureOfBusiness_Sheet1.Cells(k, 3).Text = "44AD"
                    k += 1
                Next
            End If
            ' PersumptiveInc44AD is read without a guard, so its amounts are written even when
            ' there are no 44AD businesses.
            txtGTOaccount.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverBank
            txtGTOother.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.GrsTrnOverAnyOthMode
            txtGTO6Per.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD6Per
            txtGTO8Per.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.PersumptiveInc44AD8Per
            txtTotal44AD.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.PersumptiveInc44AD.TotPersumptiveInc44AD
            ' For 44ADA, each list item is assigned to a variable of the 44ADA detail type so that
            ' CodeADA can be read through it.
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.NatOfBus44ADA) Then
                ' This instance is replaced on each loop pass by the current list item.
                Dim NatOfBus44ADA As New BriteRex.API21.ITR4_U_21_Json.ITRJson.SchedulebpJson.Natofbus44adaJson
                For Each N44ADA In ITR4_U_20_Json.ITR.ITR4.ScheduleBP.NatOfBus44ADA
                    NatOfBus44ADA = N44ADA

                    If k >= sprNatureOfBusiness_Sheet1.RowCount - 1 Then sprNatureOfBusiness_Sheet1.RowCount += 1

                    sprNatureOfBusiness_Sheet1.Cells(k, 1).Text = NatOfBus44ADA.NameOfBusiness
                    sprNatureOfBusiness_Sheet1.Cells(k, 0).Text = NatOfBus44ADA.CodeADA
                    sprNatureOfBusiness_Sheet1.Cells(k, 2).Text = NatOfBus44ADA.Description
                    sprNatureOfBusiness_Sheet1.Cells(k, 3).Text = "44ADA"
                    k += 1
                Next
                ' The 44ADA receipts and income are set only inside this block, so they stay
                ' unchanged when the file has no 44ADA businesses.
                txtGTO44ADA.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.GrsReceipt
                txt44ADA.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.PersumptiveInc44ADA.TotPersumptiveInc44ADA
            End If

            ' The 44AE businesses continue at row k after any 44AD and 44ADA rows. The loop
            ' variable keeps the name N44ADA, but here it holds 44AE items.
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.NatOfBus44AE) Then
                Dim NatOfBus44AE As New BriteRex.API21.ITR4_U_21_Json.ITRJson.SchedulebpJson.Natofbus44aeJson
                ' Each item is assigned to the 44AE-typed variable so that CodeAE can be read.
                For Each N44ADA In ITR4_U_20_Json.ITR.ITR4.ScheduleBP.NatOfBus44AE
                    NatOfBus44AE = N44ADA
                    If k >= sprNatureOfBusiness_Sheet1.RowCount - 1 Then sprNatureOfBusiness_Sheet1.RowCount += 1

                    sprNatureOfBusiness_Sheet1.Cells(k, 1).Text = NatOfBus44AE.NameOfBusiness
                    sprNatureOfBusiness_Sheet1.Cells(k, 0).Text = NatOfBus44AE.CodeAE
                    sprNatureOfBusiness_Sheet1.Cells(k, 2).Text = NatOfBus44AE.Description
                    sprNatureOfBusiness_Sheet1.Cells(k, 3).Text = "44AE"
                    k += 1
                Next
            End If
            ' The goods-carriage details go to their own grid from row 0, one row per vehicle. The
            ' columns hold the registration number, owned/leased/hired flag, tonnage, holding
            ' period and presumptive income.
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE) Then
                Dim NatOfBus44AE As New BriteRex.API21.ITR4_U_21_Json.ITRJson.SchedulebpJson.Goodsdtlsus44aeJson
                i = 0
                For Each N44ADA In ITR4_U_20_Json.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE
                    NatOfBus44AE = N44ADA
                    ' The growth test again uses the list's total count rather than i.
                    If ITR4_U_20_Json.ITR.ITR4.ScheduleBP.GoodsDtlsUs44AE.Count >= spr44AE_Sheet1.RowCount - 1 Then spr44AE_Sheet1.RowCount += 1
                    spr44AE_Sheet1.Cells(i, 0).Text = NatOfBus44AE.RegNumberGoodsCarriage
                    spr44AE_Sheet1.Cells(i, 1).Value = NatOfBus44AE.OwnedLeasedHiredFlag
                    spr44AE_Sheet1.Cells(i, 2).Value = NatOfBus44AE.TonnageCapacity
                    spr44AE_Sheet1.Cells(i, 3).Value = NatOfBus44AE.HoldingPeriod
                    spr44AE_Sheet1.Cells(i, 4).Value = NatOfBus44AE.PresumptiveIncome
                    i += 1
                Next
            End If

            ' PersumptiveInc44AE is read without a guard, so the file must include it.
            txtPIncFrmHVehicles.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotPersumInc44AE
            txtSalaryInterestPaid.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.SalInterestByFirm
            txtTotal44AE.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.TotalPersumptiveInc
            txtTotalBP.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.PersumptiveInc44AE.IncChargeableUnderBus
            'Gross Receipt from Business is through GST
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN) Then
                ' Fills one GST row per registration, with the number in column 0 and the turnover
                ' in column 1.
                i = 0
                For Each gstdtls In ITR4_U_20_Json.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN
                    If ITR4_U_20_Json.ITR.ITR4.ScheduleBP.TurnoverGrsRcptForGSTIN.Count >= sprGST_Sheet1.RowCount - 1 Then sprGST_Sheet1.RowCount += 1
                    sprGST_Sheet1.Cells(i, 0).Text = gstdtls.GSTINNo
                    sprGST_Sheet1.Cells(i, 1).Value = gstdtls.AmtTurnGrossRcptGSTIN
                    ' The GST total is written on every pass with the same value. It is therefore
                    ' set only when the list has at least one entry.
                    txtGSTTot.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.TotalTurnoverGrsRcptGSTIN
                    i += 1
                Next
            End If
            'Finance of the Business
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.PartnerMemberOwnCapital) Then
                ' FinanclPartclrOfBusiness must exist. Guarded fields keep their earlier text when
                ' missing, while unguarded ones such as SundryCreditors, Inventories,
                ' SundryDebtors and CashInHand are cleared.
                txtFinPartner.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.PartnerMemberOwnCapital
            End If
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SecuredLoans) Then
                txtFinSecured.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SecuredLoans
            End If
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.UnSecuredLoans) Then
                txtFinUnsecured.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.UnSecuredLoans
            End If
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Advances) Then
                txtFinAdvance.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Advances
            End If
            ' Sundry creditors are assigned without a guard, unlike the other liability lines
            ' around it.
            txtFinSundryCre.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryCreditors
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OthrCurrLiab) Then
                txtFinLia.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OthrCurrLiab
            End If

            ' The total capital and liabilities come from the file as given, not from the boxes
            ' above.
            txtFinTotCapi.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotCapLiabilities


            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.FixedAssets) Then
                txtFinFixed.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.FixedAssets
            End If
            txtFinInventory.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.Inventories
            txtFinDebtors.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.SundryDebtors
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.BalWithBanks) Then
                txtFinBankBalance.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.BalWithBanks
            End If

            txtFinCash.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.CashInHand
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.LoansAndAdvances) Then
                txtFinLoans.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.LoansAndAdvances
            End If
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OtherAssets) Then
                txtFinOtherAsset.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.OtherAssets
            End If

            ' The total assets likewise come from the file as given.
            txtFinTotAsset.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleBP.FinanclPartclrOfBusiness.TotalAssets
            ' When ScheduleIT exists, its TaxPayment list must exist too, because only the
            ' schedule object is checked.
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleIT) Then     'Advanced Payment of Tax
                i = 0
                For Each scITdtls In ITR4_U_20_Json.ITR.ITR4.ScheduleIT.TaxPayment
                    If ITR4_U_20_Json.ITR.ITR4.ScheduleIT.TaxPayment.Count >= sprTaxPayment_Sheet1.RowCount - 1 Then sprTaxPayment_Sheet1.RowCount += 1

                    ' The payment type is written only when present. The BSR code, challan number
                    ' and amount are written unconditionally.
                    If Not IsNothing(scITdtls.PaymentType) Then sprTaxPayment_Sheet1.Cells(i, 0).Text = scITdtls.PaymentType
                    sprTaxPayment_Sheet1.Cells(i, 1).Text = scITdtls.BSRCode
                    ' Dates that IsDate accepts are shown as day/month/year. Anything else clears
                    ' the cell, unlike the Part B payment grids, which leave it unchanged.
                    If IsDate(scITdtls.DateDep) Then
                        sprTaxPayment_Sheet1.Cells(i, 2).Text = Format(CDate(scITdtls.DateDep), "dd/MM/yyyy")
                    Else
                        sprTaxPayment_Sheet1.Cells(i, 2).Text = ""
                    End If
                    sprTaxPayment_Sheet1.Cells(i, 3).Text = scITdtls.SrlNoOfChaln
                    sprTaxPayment_Sheet1.Cells(i, 4).Value = scITdtls.Amt

                    i += 1
                Next
                txtTotAdvTxAmt.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleIT.TotalTaxPayments

            End If
            'Schedule TCS

            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleTCS) Then
                ' The TCS rows hold the collector's TAN and name from the nested
                ' EmployerOrDeductorOrCollectDetl object, then the 26AS amount, the total TCS and
                ' the amount claimed this year.
                i = 0
                For Each TCSdtls In ITR4_U_20_Json.ITR.ITR4.ScheduleTCS.TCS
                    If ITR4_U_20_Json.ITR.ITR4.ScheduleTCS.TCS.Count >= sprTCS_Sheet1.RowCount - 1 Then sprTCS_Sheet1.RowCount += 1

                    ' EmployerOrDeductorOrCollectDetl must exist on every TCS entry, because its
                    ' fields are read directly.
                    sprTCS_Sheet1.Cells(i, 0).Text = TCSdtls.EmployerOrDeductorOrCollectDetl.TAN
                    sprTCS_Sheet1.Cells(i, 1).Text = TCSdtls.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName
                    sprTCS_Sheet1.Cells(i, 2).Value = TCSdtls.Amtfrom26AS
                    sprTCS_Sheet1.Cells(i, 3).Value = TCSdtls.TotalTCS
                    sprTCS_Sheet1.Cells(i, 4).Value = TCSdtls.AmtTCSClaimedThisYear
                    i += 1
                Next
                txtTCSTotAmtClaimed.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleTCS.TotalSchTCS
            End If
            'Schedule Tax deducted at source "TDS on salary"

            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.TDSonSalaries) Then
                ' The TDS-on-salary rows hold the employer's TAN and name, then the salary
                ' chargeable and the TDS amount. As before, the nested employer object must be
                ' present.
                i = 0
                For Each TDSsal In ITR4_U_20_Json.ITR.ITR4.TDSonSalaries.TDSonSalary
                    If ITR4_U_20_Json.ITR.ITR4.TDSonSalaries.TDSonSalary.Count >= sprTDSOnSalary_Sheet1.RowCount - 1 Then sprTDSOnSalary_Sheet1.RowCount += 1

                    sprTDSOnSalary_Sheet1.Cells(i, 0).Text = TDSsal.EmployerOrDeductorOrCollectDetl.TAN
                    sprTDSOnSalary_Sheet1.Cells(i, 1).Text = TDSsal.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName
                    sprTDSOnSalary_Sheet1.Cells(i, 2).Value = TDSsal.IncChrgSal
                    sprTDSOnSalary_Sheet1.Cells(i, 3).Value = TDSsal.TotalTDSSal
                    i += 1
                Next
                ' The salary TDS total is read from the file, not summed from the grid.
                txtTotTaxDeductedFrmSal.Text = ITR4_U_20_Json.ITR.ITR4.TDSonSalaries.TotalTDSonSalaries

            End If

            'Schedule  TDS on income other than salary u/s 192 (other than salaries)
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.TDSonOthThanSals) Then
                ' The other-than-salary TDS rows fill eight columns: TAN, year, brought-forward
                ' amount, deducted, claimed, gross amount, head of income and carried-forward
                ' credit.
                i = 0
                For Each TdSDeduct In ITR4_U_20_Json.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls
                    If ITR4_U_20_Json.ITR.ITR4.TDSonOthThanSals.TDSonOthThanSalDtls.Count >= sprTDSOnOthThanSal_Sheet1.RowCount - 1 Then sprTDSOnOthThanSal_Sheet1.RowCount += 1

                    sprTDSOnOthThanSal_Sheet1.Cells(i, 0).Value = TdSDeduct.TANOfDeductor
                    ' The deduction year is written only when CDbl of it is above 0; for example
                    ' "2021" is written and "0" leaves the cell as it was. Text that CDbl cannot
                    ' convert throws and stops the load.
                    If Not IsNothing(TdSDeduct.DeductedYr) Then
                        If CDbl(TdSDeduct.DeductedYr) > 0 Then sprTDSOnOthThanSal_Sheet1.Cells(i, 1).Value = TdSDeduct.DeductedYr
                    End If
                    ' The brought-forward amount is written only when present; the remaining
                    ' columns are written unconditionally.
                    If Not IsNothing(TdSDeduct.BroughtFwdTDSAmt) Then sprTDSOnOthThanSal_Sheet1.Cells(i, 2).Value = TdSDeduct.BroughtFwdTDSAmt
                    sprTDSOnOthThanSal_Sheet1.Cells(i, 3).Value = TdSDeduct.TDSDeducted
                    sprTDSOnOthThanSal_Sheet1.Cells(i, 4).Value = TdSDeduct.TDSClaimed
                    sprTDSOnOthThanSal_Sheet1.Cells(i, 5).Value = TdSDeduct.GrossAmount
                    sprTDSOnOthThanSal_Sheet1.Cells(i, 6).Value = TdSDeduct.HeadOfIncome
                    sprTDSOnOthThanSal_Sheet1.Cells(i, 7).Value = TdSDeduct.TDSCreditCarriedFwd
                    i += 1
                Next
                txtTotAmtClaimed.Text = ITR4_U_20_Json.ITR.ITR4.TDSonOthThanSals.TotalTDSonOthThanSals
            End If

            ' The 26QC details are assigned item by item to a variable of the TDS3Details type
            ' before their fields are read, and they fill sprTDS26QC_Sheet1 from row 0.
            If Not IsNothing(ITR4_U_20_Json.ITR.ITR4.ScheduleTDS3Dtls) Then
                Dim ScheduleTDS3Dtls As New BriteRex.API21.ITR4_U_21_Json.ITRJson.Scheduletds3dtlsJson.TDS3DetailsJson
                i = 0
                For Each TDS26QC In ITR4_U_20_Json.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details
                    ScheduleTDS3Dtls = TDS26QC
                    If ITR4_U_20_Json.ITR.ITR4.ScheduleTDS3Dtls.TDS3Details.Count >= sprTDS26QC_Sheet1.RowCount - 1 Then sprTDS26QC_Sheet1.RowCount += 1

                    sprTDS26QC_Sheet1.Cells(i, 0).Text = ScheduleTDS3Dtls.PANofTenant
                    If Not IsNothing(ScheduleTDS3Dtls.AadhaarofTenant) Then sprTDS26QC_Sheet1.Cells(i, 1).Text = ScheduleTDS3Dtls.AadhaarofTenant
                    ' IIf turns a year whose Val is 0, including empty or non-numeric text, into
                    ' an empty cell; for example "0" gives "" and "2022" stays "2022".
                    If Not IsNothing(ScheduleTDS3Dtls.DeductedYr) Then sprTDS26QC_Sheet1.Cells(i, 2).Value = IIf(Val(ScheduleTDS3Dtls.DeductedYr) = 0, "", ScheduleTDS3Dtls.DeductedYr)

                    If Not IsNothing(ScheduleTDS3Dtls.BroughtFwdTDSAmt) Then sprTDS26QC_Sheet1.Cells(i, 3).Value = ScheduleTDS3Dtls.BroughtFwdTDSAmt
                    sprTDS26QC_Sheet1.Cells(i, 4).Value = ScheduleTDS3Dtls.TDSDeducted
                    sprTDS26QC_Sheet1.Cells(i, 5).Value = ScheduleTDS3Dtls.TDSClaimed
                    sprTDS26QC_Sheet1.Cells(i, 6).Value = ScheduleTDS3Dtls.GrossAmount
                    sprTDS26QC_Sheet1.Cells(i, 7).Value = ScheduleTDS3Dtls.HeadOfIncome
                    sprTDS26QC_Sheet1.Cells(i, 8).Value = ScheduleTDS3Dtls.TDSCreditCarriedFwd
                    i += 1
                Next
                ' The 26QC total is read from the file, not summed from the grid rows.
                txtTDS26QC.Text = ITR4_U_20_Json.ITR.ITR4.ScheduleTDS3Dtls.TotalTDS3Details
            End If

            ' Reattaches the return-type handler that was removed at the start of this block, so
            ' later user changes to the combo run it again.
            AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        End If

    End Sub

End Class
