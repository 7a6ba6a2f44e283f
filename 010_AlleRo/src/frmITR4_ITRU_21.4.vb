' Runs the pre-submission checks of the ITR-4 updated-return form and reports the outcome. A
' single method reads the form's text boxes, combo boxes and spread grids in a fixed order. For
' each failed rule it hands a message and a running row index to WriteErrorFile, after tagging
' that validation-sheet row with a numeric group and the name of the control or grid involved. It
' reads form-level state (dtAssesseeInfo, blnNewTaxRegime, filePath, blnNonAck) but never sets it.
' At the end, any non-empty row on the validation sheet decides the result, and the caller's
' button code picks a validate-only ending or a post-generation ending.
Option Explicit On
Imports AlleRo.TPITRMod1
Imports Microsoft.Office.Interop

Imports System.IO
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome

Imports OpenQA.Selenium.Support.UI
Imports mshtml
Imports SHDocVw


Partial Public Class frmITR4_ITRU_21
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks every section of the return in a fixed order, then acts on the result. intButton
    ''' picks the ending: with 0 and no errors it shows a success message and continues to
    ''' ComputationDetails. With 1 it reports on the JSON already written to filePath, and on
    ''' success it also runs the external JSON validation and the acknowledgement step. Any other
    ''' value, or 0 with errors found, matches no final branch, so only the filled validation sheet
    ''' remains.
    ''' </summary>
    Private Sub CheckJsonFileForValidation(ByVal intButton As Int16)

        ' Reused by every check to hold the message for the row currently being written; it is not
        ' read after the final call to WriteErrorFile.
        Dim strMessage As String
        ' Next free row of the validation sheet. Each failed check writes at this index and then
        ' adds one, so messages appear in the order the checks run and no two checks share a row.
        Dim intCheckrow As Integer
        ' Starts True and is changed only once, near the end, from the sheet's non-empty row
        ' count; individual checks never touch it directly.
        Dim blnFileGeneration As Boolean = True

        ' Clears results from a previous run before resizing. Without this, stale rows would still
        ' count in the non-empty row test at the end and would block a clean result. The sheet is
        ' then set to 50 rows and two columns; the two columns carry the Tag pair that every check
        ' below sets.
        sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount, False)
        sprValidation_Sheet1.RowCount = 50
        sprValidation_Sheet1.ColumnCount = 2

        ' Results always start from the first row, so the first failed check lands at row 0.
        intCheckrow = 0


        ' Reads the first row of dtAssesseeInfo, so that table must hold at least one row when
        ' this runs. Any value other than exactly "No", including an empty string, shows the
        ' warning. No validation row is written, so this check alone does not stop the clean
        ' branches below.
        If dtAssesseeInfo.Rows(0).Item("AssDirector").ToString() <> "No" Then
            MessageBox.Show("ITR-4 not Applicable for an Assessee is either Director in a company or has invested in unlisted equity shares. For Update, please Go to Assessee Index (Main Screen) and click on Update All after that select Yes/No in last column.")
        End If


        ' Every check below follows the same pattern. It builds the message, tags column 0 of the
        ' current row with a group number and column 1 with a control or grid name, passes the row
        ' to WriteErrorFile, then advances intCheckrow. Reordering checks changes only the order
        ' of the messages.
        If cboNewTaxRegime.Text = "" Then
            strMessage = "PERSONAL INFORMATION : Please select Are you opting for new tax regime u/s 115BAC."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboNewTaxRegime"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' Cross-checks the combo against blnNewTaxRegime, a form-level flag set outside this
        ' method. Choosing Yes here while the flag is False is reported; the reverse case, flag
        ' True with the combo not Yes, is not tested.
        If cboNewTaxRegime.Text = "Yes" And blnNewTaxRegime = False Then
            strMessage = "PERSONAL INFORMATION : Not Opting new tax regime u/s 115BAC in computation but selected in ITR."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboNewTaxRegime"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If
        ' Recomputes new-regime tax from the total income with clsNewRegimeTaxCal and compares it
        ' with the tax shown on the form, allowing a gap of up to 100. Example: computed 52,000
        ' against a shown 52,080 differs by 80 and passes, while 52,150 differs by 150 and is
        ' reported. Val turns blank or non-numeric text into 0, so an empty total income skips the
        ' recomputation.
        If cboNewTaxRegime.Text = "Yes" And Val(txtTotalIncome.Text) > 0 Then
            Dim objNewRegimeTaxCal As New clsNewRegimeTaxCal
            Dim dblNewRegimeTax As Double = objNewRegimeTaxCal.CalcIndTax_NewRegime(Val(txtTotalIncome.Text))
            If Math.Abs(dblNewRegimeTax - Val(txtTaxPayableIncome.Text)) > 100 Then
                strMessage = "Please again goto computation and recalculate income and Tax."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboNewTaxRegime"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
        End If

        ' AndAlso means the Form 10IE test runs only when the new regime is chosen. Then either a
        ' blank acknowledgement number (after Trim) or date text that IsDate rejects is enough to
        ' report.
        If cboNewTaxRegime.Text = "Yes" AndAlso (Trim(txtForm10IEAckNo.Text) = "" Or Not IsDate(mskForm10IEDate.Text)) Then
            strMessage = "PERSONAL INFORMATION : in case of New Tax Regime enter details of Form10IE Acknowledgement No and Date of Filing. "
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "mskForm10IEDate"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If


        ' Zero business income is reported, and this row is also painted red, the only check here
        ' that sets a row colour. Val returns 0 for blank or non-numeric text, so an empty field
        ' counts the same as a typed zero.
        If Val(txtBusinessIncome.Text) = 0 Then
            strMessage = "Income and Deduction  -- You are Showing Business Income Zero in this return."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtBusinessIncome"
            sprValidation_Sheet1.Rows(intCheckrow).BackColor = Color.Red
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' Verification
        If cboCapacity.Text = "" Then
            ' A blank capacity is reported here. For an HUF the next check fires as well, so an
            ' empty capacity on an HUF return yields two rows.
            strMessage = "Verfication: Please select Capacity in Verification."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboCapacity"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' For status HUF, any capacity other than exactly "K-Karta" is reported. The test compares
        ' the displayed combo text, so the list item must read exactly that.
        If cboCapacity.Text <> "K-Karta" And cboStatus.Text = "HUF" Then
            strMessage = "Verfication: Please select Capacity as 'K-Karta' in Verification."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboCapacity"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        'Personal INformatiojn
        If txtFirstName.Text.Length > 25 Then
            strMessage = "PartA Personal Information -  First name upto 25 character only."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtLastName"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' First and middle names allow at most 25 characters each; 26 or more is reported, and an
        ' empty middle name passes.
        If txtMiddleName.Text.Length > 25 Then
            strMessage = "PartA Personal Information -  Middle name upto 25 character only."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtLastName"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' The surname is both mandatory and capped: an empty string or 76 or more characters is
        ' reported, while exactly 75 passes. The address-line, locality and city checks below use
        ' the same two-sided rule with a cap of 50.
        If txtLastName.Text = "" Or txtLastName.Text.Length > 75 Then
            strMessage = "PartA Personal Information - Surname or Last name should not be Blank and upto 75 character."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtLastName"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' The assessee PAN is tested only for emptiness in this method; unlike the representative
        ' PAN further down, it does not go through ValidatePAN here.
        If txtPAN.Text = String.Empty Then
            strMessage = "PartA Personal Information  --  PAN should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtPAN"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If txtAddress1.Text = "" Or txtAddress1.Text.Length > 50 Then
            strMessage = "PartA Personal Information  --  Flat/Door/Block No. should not be Blank or upto 50 Character."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtAddress1"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If txtAddress4.Text = "" Or txtAddress4.Text.Length > 50 Then
            strMessage = "PartA Personal Information  --  Area or Locality should not be Blank or upto 50 Character."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtAddress4"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If txtCity.Text = "" Or txtCity.Text.Length > 50 Then
            strMessage = "PartA Personal Information  --  Town/City/District should not be Blank or upto 50 Character."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtCity"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' The state, country, PIN, mobile and email checks below only require a non-empty value.
        ' No format or length rule is applied to them here.
        If cboState.Text = String.Empty Then
            strMessage = "PartA Personal Information  --  State should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboState"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If cboCountry.Text = String.Empty Then
            strMessage = "PartA Personal Information  --  Country should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboCountry"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If txtPIN.Text = String.Empty Then
            strMessage = "PartA Personal Information  --  PIN should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtPIN"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If txtMobileNo1.Text = String.Empty Then
            strMessage = "PartA Personal Information  --  Mobile No. should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtMobileNo1"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If txtEmail.Text = String.Empty Then
            strMessage = "PartA Personal Information  --  Email-id should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtEmail"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' Len counts the text as typed, so an acknowledgement number of 16 or more characters is
        ' reported. A blank value passes here and is caught only by the revised-return check
        ' further down.
        If Len(txtAcknowNo.Text) > 15 Then
            strMessage = "PartA FILING STATUS  :Enter Acknowledgement No. upto 15 Character"
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtAcknowNo"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If


        ' UCase makes the country comparison case-insensitive, so "india" or "India" skips this
        ' rule. For every other country, including a blank one, the zip code must be exactly 8
        ' characters long; both 6 and 9 characters are reported.
        If UCase(cboCountry.Text) <> "INDIA" And Len(txtZipCode.Text) <> 8 Then
            strMessage = "Part A Personal Information  --  Enter 8 digit zip code ."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtZipCode"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' IsDate judges the masked text as a whole, so a partly filled mask or an impossible
        ' calendar date is reported.
        If Not IsDate(mskDOB.Text) Then
            strMessage = "PartA Personal Information  --  Date of Birth should not be valid date"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "mskDOB"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        'FILLING STATUS
        If cboAsseseeRepFlg.Text = "Yes" Then
            ' These four checks run only when the representative combo reads exactly "Yes". With
            ' any other choice the representative fields are ignored, whatever they hold.
            If txtReprName.Text = "" Then
                strMessage = "FILING STATUS : Name of representative should not be blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtReprName"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If txtReprAddress.Text = "" Then
                strMessage = "FILING STATUS : Address of representative should not be blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtReprAddress"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If cboRepCapacity.Text = "" Then
                strMessage = "FILING STATUS : Capacity of representative should not be blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtReprAddress"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            ' The representative PAN is optional. VB's And evaluates both operands, so ValidatePAN
            ' still runs on an empty string, but the second operand is then False and nothing is
            ' reported. A non-empty PAN that ValidatePAN rejects is reported.
            If Not ValidatePAN(mskReprPAN.Text) And mskReprPAN.Text <> "" Then
                strMessage = "FILING STATUS : Please Check the PAN of Representative"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "mskReprPAN"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

        End If

        ' The employer category must be chosen. The value "NA" counts as a valid choice here and
        ' is tested on its own in the next rule.
        If cboEmployerCategory.Text = String.Empty Then
            strMessage = "Part A Personal Information  --  Employer Category should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboEmployerCategory"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' Professional tax entered under employer category "NA" is reported. The test uses the
        ' displayed combo text, so renaming that list item would switch the rule off.
        If cboEmployerCategory.Text = "NA" And Val(txtSal16iiiDed.Text) > 0 Then
            strMessage = "Professional Tax not Applicable for Employer Category 'NA'."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboEmployerCategory"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' A blank answer to the seventh-proviso question is reported; any non-empty choice passes.
        If cboSevenProvo.Text = "" Then
            strMessage = "General Info - Are you filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboSevenProvo"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' The whole threshold block runs only when the electricity answer is Yes. With No or
        ' blank, none of the three amount tests below runs, whatever the deposit and travel
        ' answers are.
        If cboElectric.Text = "Yes" Then

            If cboDiposited1Crore.Text = "" Or cboTravelExpenses.Text = "" Or cboElectric.Text = "" Then
                strMessage = "General Info - Select Yes/No in deposited amount exceeding Rs. 1 / travel to a foreign country / consumption of electricity during the previous year?"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboElectric"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            ' A Yes answer needs an amount at or above its threshold. Deposits must reach
            ' 10,000,000, so 9,999,999 is reported and 10,000,000 passes. Foreign travel uses
            ' 200,000 and electricity 100,000 in the same way.
            If cboDiposited1Crore.Text = "Yes" And Val(txtDiposited1Crore.Text) < 10000000 Then
                strMessage = "General Info - deposited amount exceeding Rs. 1 crore."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboElectric"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If cboTravelExpenses.Text = "Yes" And Val(txtTravelExpenses.Text) < 200000 Then
                strMessage = "General Info - travel to a foreign country exceeding Rs. 2 Lakh."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboTravelExpenses"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If cboElectric.Text = "Yes" And Val(txtElectric.Text) < 100000 Then
                strMessage = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtElectric"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

        End If

        ' A blank status is reported here. Other rules, such as the HUF capacity and
        ' family-pension checks, compare against this same combo text.
        If cboStatus.Text = String.Empty Then
            strMessage = "PartA Personal Information  --  Status should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboStatus"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        'Filing status
        If cboReturnCode.Text = "17-Revised Return-139(5)" Then
            ' Inside the revised-return branch, both the original acknowledgement number and a
            ' valid original filing date are required. The branch runs only when the return code
            ' combo text matches exactly "17-Revised Return-139(5)".
            If Trim(txtAcknowNo.Text) = "" Then
                strMessage = "Part A Personal Information - Enter Original Return File Acknowledgement no in case of Revised Return."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtAcknowNo"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If Not IsDate(txtRetDate.Text) Then
                strMessage = "Part A Personal Information - Enter Original Return File Date in case of Revised Return."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtRetDate"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
        End If

        ' Blank return section and blank return type are each reported separately, so an untouched
        ' filing-status area gives two rows.
        If cboReturnCode.Text = String.Empty Then
            strMessage = "PartA Filling Status  --  Return File Section should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboReturnCode"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If cboReturnType.Text = String.Empty Then
            strMessage = "PartA Filling Status  --  Return Type should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboReturnType"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If cboReturnType.Text = "Original" And cboReturnCode.Text = "17-Revised 139(5)" Then
            strMessage = "PartA Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboReturnType"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        '---------------------------------------------------------------- Chapter V-A Deduction ------------------------------------------------------

        Dim dblDirectExp As Double, dblDeemedMvt As Double
        ' Working totals shared by several later sections. dblDirectExp and dblDeemedMvt are set
        ' to 0 before each reuse. dblDeemedIncome and dblOtherIncome start at the Double default
        ' of 0 and are filled only by the Schedule OS loop.
        Dim dblDeemedIncome As Double, dblOtherIncome As Double

        ' Loop index reused for many grids. Being Int16, it limits those loops to grids of at most
        ' 32,767 non-empty rows.
        Dim intCount As Int16
        Dim intTDScount As Integer
        ' Set only inside the bank-details branch; True once any bank row marks its refund column
        ' as Yes.
        Dim blnBank As Boolean


        ' Schedule BP
        For intCount = 0 To spr44AE_Sheet1.NonEmptyRowCount - 1
            ' Each 44AE vehicle row needs a registration of 1 to 10 characters and a vehicle type.
            ' NonEmptyRowCount bounds the loop, so an empty grid skips all three row checks.
            If spr44AE_Sheet1.Cells(intCount, 0).Text = "" Or spr44AE_Sheet1.Cells(intCount, 0).Text.Length > 10 Then
                strMessage = "Schedule BP : Enter Vehicle Registration No. upto 10 Character."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 5
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr44AE"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr44AE_Sheet1.Cells(intCount, 1).Text = "" Then
                strMessage = "Schedule BP : Select Vehicle Type Whether owended/Leased/Hire."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 5
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr44AE"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            ' Only rows whose column 2 exceeds 12 are tested. For those rows, the income in column
            ' 4 must reach column 2 times column 3 times 1000. Example: 15 and 12 give 180,000, so
            ' 150,000 is reported and 180,000 passes. Rows with 12 or less in column 2 are not
            ' tested.
            If Val(spr44AE_Sheet1.Cells(intCount, 2).Value) > 12 And Val(spr44AE_Sheet1.Cells(intCount, 4).Value) < Val(Val(spr44AE_Sheet1.Cells(intCount, 2).Value) * Val(spr44AE_Sheet1.Cells(intCount, 3).Value) * 1000) Then
                strMessage = "Schedule BP : Presemptive income should be more than of (Tonnage * Month * 1000)"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 5
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr44AE"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
        Next

        ' One is subtracted before the comparison, so this message appears when the 44AE grid has
        ' 12 or more non-empty rows; 11 rows give 10 and pass.
        If spr44AE_Sheet1.NonEmptyRowCount - 1 > 10 Then
            strMessage = "No of Vehicles owned at any time exceed 10 then the regular ITR-3 form has to be filled and not this form"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr44AE"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        'Other Sources detail
        dblDirectExp = 0
        dblDeemedMvt = 0


        ' Counts Chapter VI-A rows that reach the plain 80TTA or 80TTB counting branches with a
        ' positive amount. Two or more triggers the either-or message after the loop.
        Dim intSavingBank As Int16 = 0
        ' Schedule OS
        For intCount = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            ' Savings interest feeds both totals; deposit interest feeds only dblOtherIncome.
            ' dblDeemedIncome therefore holds savings interest alone and gates 80TTA, while
            ' dblOtherIncome holds savings plus deposit interest and caps 80TTB. Example: savings
            ' 8,000 and deposit 20,000 give 8,000 and 28,000.
            If sprOS_Sheet1.Cells(intCount, 0).Text = "Interest from Saving Account" Then
                dblDeemedIncome = dblDeemedIncome + Val(sprOS_Sheet1.Cells(intCount, 2).Value)
                dblOtherIncome = dblOtherIncome + Val(sprOS_Sheet1.Cells(intCount, 2).Value)
            ElseIf sprOS_Sheet1.Cells(intCount, 0).Text = "Interest from Deposit(Bank/Post Office/Cooperative Society)" Then
                dblOtherIncome = dblOtherIncome + Val(sprOS_Sheet1.Cells(intCount, 2).Value)
            ElseIf sprOS_Sheet1.Cells(intCount, 0).Value = "DIV" Then

                ' For a row whose cell Value is "DIV", the five quarterly cells in row 0 of the
                ' accrual grid (columns 1 to 5) must add up exactly to that row's amount; a gap of
                ' 1 is reported. Every dividend row is compared with that same single accrual row.
                If Val(sprOSAccruDtls_Sheet1.Cells(0, 1).Value) + Val(sprOSAccruDtls_Sheet1.Cells(0, 2).Value) + Val(sprOSAccruDtls_Sheet1.Cells(0, 3).Value) + Val(sprOSAccruDtls_Sheet1.Cells(0, 4).Value) + Val(sprOSAccruDtls_Sheet1.Cells(0, 5).Value) <> Val(sprOS_Sheet1.Cells(intCount, 2).Value) Then
                    strMessage = "Other Sources : Dividend income in Othersources should be equal to sum of 'Quarterly breakup of Dividend Income'"
                    sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 1
                    sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprOS"
                    WriteErrorFile(intCheckrow, strMessage)
                    intCheckrow = intCheckrow + 1
                End If
            End If
        Next
        ' Schedule 80C
        For intTDScount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Each deduction row must name a section; the row number in the message is one-based,
            ' so grid row 0 is shown as 1.
            If sprDeduction_Sheet1.Cells(intTDScount, 0).Text = "" Then
                strMessage = "Chapter VIA Deduction : Select Section code in row no. " & (intTDScount + 1).ToString
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprDeduction"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            ' The 80D checks form their own If, separate from the ElseIf chain that follows. An
            ' 80D row is therefore also tested by the due-date branch when the return is filed
            ' late.
            If sprDeduction_Sheet1.Cells(intTDScount, 0).Text = "80D" Then
                ' The claimed 80D amount may not exceed the eligible amount from Schedule 80D; an
                ' equal or smaller claim passes. If that schedule was left empty, Val gives 0 and
                ' any positive claim is reported.
                If Val(sprDeduction_Sheet1.Cells(intTDScount, 2).Value) > Val(txtEligibleAmountOfDedn.Text) Then
                    strMessage = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not"
                    sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intCheckrow, strMessage)
                    intCheckrow = intCheckrow + 1
                End If

                ' Any positive 80D claim needs both senior-citizen answers; a blank in either is
                ' enough to report.
                If Val(sprDeduction_Sheet1.Cells(intTDScount, 2).Value) > 0 Then
                    If cboSeniorCitizenFlag.Text = "" Or cboParentsSeniorCitizenFlag.Text = "" Then
                        strMessage = "Schedule 80D : Please select Yes/No."
                        sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 2
                        sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "cboParentsSeniorCitizenFlag"
                        WriteErrorFile(intCheckrow, strMessage)
                        intCheckrow = intCheckrow + 1
                    End If
                End If
            End If

            'schedule 80G checking
            If sprDeduction_Sheet1.Cells(intTDScount, 0).Text = "80G" Then

                ' Unlike 80D, the 80G amount must equal the schedule total exactly, so a claim
                ' below the schedule total is reported as well as one above it.
                If sprDeduction_Sheet1.Cells(intTDScount, 2).Value <> Val(txtTotEligibleDonat80G.Text) Then
                    strMessage = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intCheckrow, strMessage)
                    intCheckrow = intCheckrow + 1
                End If
            ElseIf cboReturnCode.Text = "12-After due date-139(4)" Then

                ' This branch sits in the ElseIf chain after the 80G test. On a return after the
                ' due date, every row that is not 80G is routed here, and the 80TTA, 80TTB and
                ' 80CCD branches below are skipped for it, so intSavingBank is not counted either.
                ' BeforeDueDateSction receives the section text and decides whether to report.
                If BeforeDueDateSction(sprDeduction_Sheet1.Cells(intTDScount, 0).Text) Then
                    strMessage = "Deduction u/s 80-IA, 80-IAB, 80-IAC, 80-IB, 80-IBA, 80-IC, 80-ID, 80-IE, 80JJA, 80JJAA, 80LA, 80P, 80PA, 80QQB and 80RRB is not available if return is submitted after due date."
                    sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 1
                    sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intCheckrow, strMessage)
                    intCheckrow = intCheckrow + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intTDScount, 0).Text = "80TTA" And Val(sprDeduction_Sheet1.Cells(intTDScount, 2).Value) > 0 And dblDeemedIncome = 0 Then
                ' Reached for an 80TTA row with a positive claim when Schedule OS showed no
                ' savings interest. Because this branch comes first, such a row is not counted by
                ' the later 80TTA counting branch.
                strMessage = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprDeduction"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            ElseIf sprDeduction_Sheet1.Cells(intTDScount, 0).Text = "80TTB" And Val(sprDeduction_Sheet1.Cells(intTDScount, 2).Value) > dblOtherIncome Then
                ' 80TTB is reported when the claim exceeds savings plus deposit interest; 50,000
                ' claimed against 28,000 of interest is reported. A positive claim within that
                ' total moves on to the counting branch further down.
                strMessage = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprDeduction"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            ElseIf sprDeduction_Sheet1.Cells(intTDScount, 0).Text = "80CCDEmployeeOrSE" And Val(txtSal.Text) * 0.1 + 10 < Val(sprDeduction_Sheet1.Cells(intTDScount, 2).Value) Then
                ' The ceiling is 10% of salary plus a margin of 10. Salary 500,000 allows 50,010,
                ' so 50,500 is reported and 50,010 passes.
                If Val(txtSal.Text) * 0.1 + 10 < Val(sprDeduction_Sheet1.Cells(intTDScount, 2).Value) Then
                    strMessage = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary."
                    sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intCheckrow, strMessage)
                    intCheckrow = intCheckrow + 1
                End If

            ElseIf sprDeduction_Sheet1.Cells(intTDScount, 0).Text = "80CCDEmployer" And cboEmployerCategory.Text = "Central Government" Then
                ' Employer contributions for the exact category "Central Government" get a 14%
                ' ceiling plus the same margin: salary 500,000 allows 70,010.
                If Val(txtSal.Text) * 0.14 + 10 < Val(sprDeduction_Sheet1.Cells(intTDScount, 2).Value) Then
                    strMessage = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer"
                    sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intCheckrow, strMessage)
                    intCheckrow = intCheckrow + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intTDScount, 0).Text = "80CCDEmployer" And cboEmployerCategory.Text <> "Central Government" Then
                ' Every other employer category, blank included, falls here with the 10% ceiling;
                ' salary 300,000 allows 30,010.
                If Val(txtSal.Text) * 0.1 + 10 < Val(sprDeduction_Sheet1.Cells(intTDScount, 2).Value) Then
                    strMessage = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others."
                    sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intCheckrow, strMessage)
                    intCheckrow = intCheckrow + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intTDScount, 0).Text = "80TTA" And Val(sprDeduction_Sheet1.Cells(intTDScount, 2).Value) > 0 Then
                ' Only 80TTA or 80TTB rows with a positive amount that no earlier branch took
                ' reach these two counters, which means rows that passed the income tests above.
                intSavingBank = intSavingBank + 1
            ElseIf sprDeduction_Sheet1.Cells(intTDScount, 0).Text = "80TTB" And Val(sprDeduction_Sheet1.Cells(intTDScount, 2).Value) > 0 Then
                intSavingBank = intSavingBank + 1
            End If

            ' Running totals of deduction columns 1 and 2 across all rows. Both are reset to 0
            ' before the TDS sections reuse these variables, so nothing later reads them.
            dblDirectExp = dblDirectExp + Val(sprDeduction_Sheet1.Cells(intTDScount, 1).Value)
            dblDeemedMvt = dblDeemedMvt + Val(sprDeduction_Sheet1.Cells(intTDScount, 2).Value)

        Next

        ' Two or more counted rows are reported, for example one 80TTA row and one 80TTB row, or
        ' two separate 80TTA rows.
        If intSavingBank >= 2 Then
            strMessage = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Resident)."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprDeduction"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1

        End If

        ' Schedule BA
        If sprSchBA_Sheet1.NonEmptyRowCount = 0 Then
            ' An empty bank grid yields a single row and skips both the per-row checks and the
            ' refund-account test in the Else branch.
            strMessage = "Please Provide Bank Details."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprSchBA"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        Else
            blnBank = False
            For intCount = 0 To (sprSchBA_Sheet1.NonEmptyRowCount - 1)
                ' Mid is one-based, so this reads the fifth character of column 0, which must be
                ' the digit "0". If the cell has fewer than five characters or is empty, Mid
                ' returns an empty string and the row is reported as well.
                If Mid(sprSchBA_Sheet1.Cells(intCount, 0).Text, 5, 1) <> "0" Then
                    strMessage = "Taxes Paid  --  Please Provide IFSC in Schedule BA Row No. " & (intCount + 1).ToString
                    sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprSchBA"
                    WriteErrorFile(intCheckrow, strMessage)
                    intCheckrow = intCheckrow + 1
                End If

                If sprSchBA_Sheet1.Cells(intCount, 1).Text = "" Then
                    strMessage = "Taxes Paid  --  Please Provide Bank Name in Schedule BA Row No. " & (intCount + 1).ToString
                    sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprSchBA"
                    WriteErrorFile(intCheckrow, strMessage)
                    intCheckrow = intCheckrow + 1
                End If

                If sprSchBA_Sheet1.Cells(intCount, 2).Text = "" Then
                    strMessage = "Taxes Paid  --  Please Provide A/c No in Schedule BA Row No. " & (intCount + 1).ToString
                    sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprSchBA"
                    WriteErrorFile(intCheckrow, strMessage)
                    intCheckrow = intCheckrow + 1
                End If

                If sprSchBA_Sheet1.Cells(intCount, 3).Text = "" Then
                    strMessage = "Please Provide Select Account for Refund Credit Bank Detail Row No. " & (intCount + 1).ToString
                    sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprSchBA"
                    WriteErrorFile(intCheckrow, strMessage)
                    intCheckrow = intCheckrow + 1
                End If

                ' A row counts as the refund account only when column 3 reads exactly "Yes".
                ' Several Yes rows are not reported here; none at all triggers the message after
                ' the loop.
                If sprSchBA_Sheet1.Cells(intCount, 3).Text = "Yes" Then
                    blnBank = True
                End If

            Next

            If blnBank = False Then
                strMessage = "Please Provide Select Account for Refund Credit Bank Detail"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprSchBA"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
        End If

        For intCount = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
            ' Each salary-allowance row must have an item chosen from the list; the message
            ' carries the one-based row number.
            If sprSalAllowance_Sheet1.Cells(intCount, 0).Text = "" Then
                strMessage = "Salary Detail: Select item from list in salary allowances in row no. " & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 1
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprSalAllowance"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
        Next

        ' Fixed ceilings on salary deductions: 50,000 for the standard deduction and 5,000 each
        ' for the next two fields. A value equal to its ceiling passes.
        If Val(txtSal16iaDed.Text) > 50000 Then
            strMessage = "Salary Detail: Standard deduction upto 50 thousand only."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtSal16iaDed"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If


        If Val(txtSal16iiDed.Text) > 5000 Then
            strMessage = "Salary Detail: Entretainment allowance upto 5 thousand only."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtSal16iiDed"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If Val(txtSal16iiiDed.Text) > 5000 Then
            strMessage = "Salary Detail: Professional Tax upto 5 thousand only."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtSal16iaDed"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' Family pension deduction is allowed only when status is exactly "Individual"; a positive
        ' amount with any other status, blank included, is reported.
        If Val(txtDed57iia.Text) > 0 And cboStatus.Text <> "Individual" Then
            strMessage = "Other Sources Detail: Family pension allowed in case of Individual."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtDed57iia"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If


        For intCount = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
            ' Each exempt-income row must name its nature of income; a blank cell is reported with
            ' the one-based row number.
            If sprExemptIncome_Sheet1.Cells(intCount, 0).Text = "" Then
                strMessage = "Other Exemption  --  Select Nature of Income in Row No." & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprExemptIncome"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            ' This compares the cell Value "AGRI", the stored code, not the displayed text. The
            ' test is strictly greater than 5001, so 5001 passes and 5002 is reported.
            If sprExemptIncome_Sheet1.Cells(intCount, 0).Value = "AGRI" And Val(sprExemptIncome_Sheet1.Cells(intCount, 2).Value) > 5001 Then
                strMessage = "Other Exemption  - if Agricultural income is more than Rs. 5000/-, use ITR-3"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprExemptIncome"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            ' "Any Other" is matched on displayed text, while the rule above matches on Value, so
            ' the two rules read different properties of the same cell. The description in column
            ' 1 is then mandatory.
            If sprExemptIncome_Sheet1.Cells(intCount, 0).Text = "Any Other" And sprExemptIncome_Sheet1.Cells(intCount, 1).Text = "" Then
                strMessage = "Other Exemption  - Enter Description if Any Other option Selected in Nature of Income. Row No" & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprExemptIncome"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
        Next

        ' Totals from different parts of the form must match exactly. Advance tax 30,000 plus
        ' self-assessment tax 5,000 must show a total of 35,000; 35,001 is reported.
        If Val(txtTotAdvTxAmt.Text) <> Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) Then
            strMessage = "Taxes Paid  --  Total of Adv.Tax and SATax  should be equal to Total of Amount of Taxpayment"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtTotAdvTxAmt"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If


        ' The TDS total must equal salary TDS plus other TDS plus 26QC TDS. Val turns blank parts
        ' into 0, so an empty component simply drops out of the sum.
        If Val(txtTDSPaid.Text) <> Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text) Then
            strMessage = "Taxes Paid  --  Total of TDS should be equal to Total of Amount of TDS16A and TDS16AB"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtTDSPaid"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' The TCS total in Taxes Paid must equal the Schedule TCS total exactly.
        If Val(txtTCSPaid.Text) <> Val(txtTCSTotAmtClaimed.Text) Then
            strMessage = "Taxes Paid  --  Total of TCS should be equal to Total of Amount of Schedule TCS"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtTCSPaid"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        'Verification
        If txtFullName.Text = String.Empty Then
            strMessage = "Verification  --  Name of Verified Person should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtFullName"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If txtFatherName.Text = String.Empty Then
            strMessage = "Verification  --  Name of Father should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtFatherName"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If txtFormPlace.Text = String.Empty Then
            strMessage = "Verification  --  Place should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtFormPlace"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' The verification PAN is also the reference for the donee PAN checks in the four 80G
        ' grids below, so its value matters there too.
        If txtVerificationPAN.Text = String.Empty Then
            strMessage = "Verification  --  PAN should not be Blank"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtVerificationPAN"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If


        'GST Details
        For intCount = 0 To sprGST_Sheet1.NonEmptyRowCount - 1
            ' Each GST row needs a non-zero annual value in column 1 and at least 10 characters in
            ' column 0. Length is the only test on the registration number.
            If Val(sprGST_Sheet1.Cells(intCount, 1).Value) = 0 Then
                strMessage = "GST Details- Annual value of outward supplies as per the GST returns filed in row No. " & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprGST"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1

            End If
            If Len(sprGST_Sheet1.Cells(intCount, 0).Text) < 10 Then
                strMessage = "GST Details - Enter valid GST no in row No. " & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprGST"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1

            End If
        Next

        ' Flags set while scanning the business-code grid and compared afterwards with the amounts
        ' entered. They start as False and stay True once any row matches.
        Dim blnITR4_44AD As Boolean, blnITR4_44ADA As Boolean, blnITR4_44AE As Boolean
        'Nature of Business
        For intCount = 0 To sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1
            ' A code of two characters or fewer, including an empty cell, is reported.
            If Len(sprNatureOfBusiness_Sheet1.Cells(intCount, 0).Text) <= 2 Then
                strMessage = "Select Nature of Business Code in row No. " & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprNatureOfBusiness"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
            If sprNatureOfBusiness_Sheet1.Cells(intCount, 1).Text = "" Then
                strMessage = "Nature of Business in row no " & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprNatureOfBusiness"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
            ' The section in column 3 is required; the same column drives the 44AD, 44ADA and 44AE
            ' flags set below.
            If sprNatureOfBusiness_Sheet1.Cells(intCount, 3).Text = "" Then
                strMessage = "Nature of Business Code is select section code in row no " & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprNatureOfBusiness"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
            If Len(sprNatureOfBusiness_Sheet1.Cells(intCount, 2).Text) > 75 Then
                strMessage = "Enter Description upto 75 Character in Nature of Business row no " & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprNatureOfBusiness"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            ' Section matching is on exact text; a row with any other section text sets no flag.
            If sprNatureOfBusiness_Sheet1.Cells(intCount, 3).Text = "44AD" Then
                blnITR4_44AD = True
            ElseIf sprNatureOfBusiness_Sheet1.Cells(intCount, 3).Text = "44ADA" Then
                blnITR4_44ADA = True
            ElseIf sprNatureOfBusiness_Sheet1.Cells(intCount, 3).Text = "44AE" Then
                blnITR4_44AE = True
            End If

        Next

        ' Presumptive income entered without a matching section row is reported. For 44AD and
        ' 44ADA the trigger is a positive amount; for 44AE it is any non-empty row in the 44AE
        ' grid.
        If Val(txtTotal44AD.Text) > 0 And blnITR4_44AD = False Then
            strMessage = "Business Income 44AD is available but Nature of business code not selected."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprNatureOfBusiness"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If Val(txtGTO44ADA.Text) > 0 And blnITR4_44ADA = False Then
            strMessage = "Business Income 44ADA is available but Nature of business code not selected."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprNatureOfBusiness"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If spr44AE_Sheet1.NonEmptyRowCount > 0 And blnITR4_44AE = False Then
            strMessage = "Business Income 44AE is available but Nature of business code not selected."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprNatureOfBusiness"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' Schedule IT
        For intCount = 0 To sprTaxPayment_Sheet1.NonEmptyRowCount - 1
            ' The BSR code must have at least 7 characters after Trim; the empty-text test also
            ' catches an empty cell. Only length is checked, so 8 or more characters pass.
            If sprTaxPayment_Sheet1.Cells(intCount, 1).Text = "" Or Len(Trim(sprTaxPayment_Sheet1.Cells(intCount, 1).Text)) < 7 Then
                strMessage = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " & intCount + 1 & " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            ' The deposit date must be text that IsDate accepts; an empty cell fails and is
            ' reported.
            If Not IsDate(sprTaxPayment_Sheet1.Cells(intCount, 2).Text) Then
                strMessage = "TAX PAYMENT :Please give the correct date of deposit in Row No. " & intCount + 1 & " of Schedule IT. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            ' The challan serial number must be 1 to 5 characters long: "12345" passes, while ""
            ' and "123456" are reported.
            If sprTaxPayment_Sheet1.Cells(intCount, 3).Text = "" Or (sprTaxPayment_Sheet1.Cells(intCount, 3).Text.Length > 5) Then
                strMessage = "Tax Payments-Row(" & (intCount + 1).ToString & ")  --  Challan Sr. No. should not be Blank or upto 5 Character only."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTaxPayment"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
        Next

        ' Each salary-TDS row needs both the employer TAN and the employer name; only emptiness is
        ' checked.
        For intTDScount = 0 To sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
            If sprTDSOnSalary_Sheet1.Cells(intTDScount, 0).Text = String.Empty Then
                strMessage = "TDS-Row(" & (intTDScount + 1).ToString & ")  --  TAN of Employer should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDSOnSalary"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If sprTDSOnSalary_Sheet1.Cells(intTDScount, 1).Text = String.Empty Then
                strMessage = "TDS-Row(" & (intTDScount + 1).ToString & ")  --  Name of Employer should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDSOnSalary"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
        Next

        ' Verify TDS on Other Than Salary Section
        dblDirectExp = 0
        dblDeemedMvt = 0
        ' First pass over the TDS-other-than-salary grid checks each row. The totals reset just
        ' above are filled by a second pass over the same grid.
        For intTDScount = 0 To sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1
            If sprTDSOnOthThanSal_Sheet1.Cells(intTDScount, 0).Text = String.Empty Then
                strMessage = "TDS Other than Salary-Row(" & (intTDScount + 1).ToString & ")  --  TAN of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDSOnOthThanSal"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            ' A positive amount in column 2 with column 1 at 0 is reported. Val of an empty year
            ' cell is 0, so a blank year counts as missing.
            If Val(sprTDSOnOthThanSal_Sheet1.Cells(intTDScount, 2).Value) > 0 And Val(sprTDSOnOthThanSal_Sheet1.Cells(intTDScount, 1).Value) = 0 Then
                strMessage = "TDS-Row(" & (intTDScount + 1).ToString & ")  --  Enter Financial Year in which TDS deducted."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDSOnOthThanSal"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If sprTDSOnOthThanSal_Sheet1.Cells(intTDScount, 6).Text = "" Then
                strMessage = "TDS-Row(" & (intTDScount + 1).ToString & ")  select Income head."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDSOnOthThanSal"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            ' A negative gross amount in column 5 is reported; zero passes.
            If Val(sprTDSOnOthThanSal_Sheet1.Cells(intTDScount, 5).Value) < 0 Then
                strMessage = "TDS-Row(" & (intTDScount + 1).ToString & ")  Gross Amount Negative not alllowed."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDSOnOthThanSal"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
        Next

        dblDirectExp = 0
        dblDeemedMvt = 0

        ' Second pass sums the gross amount in column 5 by the income-head text: exempt-income
        ' rows go into dblDirectExp, house-property rows into dblDeemedMvt. Each sum may not
        ' exceed its matching income; 120,000 of house-property gross against 100,000 of rent is
        ' reported.
        For intTDScount = 0 To sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1
            If sprTDSOnOthThanSal_Sheet1.Cells(intTDScount, 6).Text = "from Exempt Income" Then
                dblDirectExp = dblDirectExp + Val(sprTDSOnOthThanSal_Sheet1.Cells(intTDScount, 5).Value)
            End If
            If sprTDSOnOthThanSal_Sheet1.Cells(intTDScount, 6).Text = "from House Property" Then
                dblDeemedMvt = dblDeemedMvt + Val(sprTDSOnOthThanSal_Sheet1.Cells(intTDScount, 5).Value)
            End If
        Next
        If dblDirectExp > Val(txtExemptOth.Text) Then
            strMessage = "Gross Amount in TDS on Exempt Income should be not more than from Exempt Income."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDSOnOthThanSal"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If dblDeemedMvt > Val(txtHPRent.Text) Then
            strMessage = "Gross Amount in TDS on House Propery should be not more than Gross Rent from House property."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDSOnOthThanSal"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' Schedule 26QC or 26QB
        dblDirectExp = 0

        ' 26QC rows get the same TAN, year, head and sign checks, using their own column positions
        ' (year in 2, amount in 3, gross in 6, head in 7).
        For intTDScount = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
            If sprTDS26QC_Sheet1.Cells(intTDScount, 0).Text = String.Empty Then
                strMessage = "TDS Other than Salary-Row(" & (intTDScount + 1).ToString & ")  --  TAN of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDS26QC"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If Val(sprTDS26QC_Sheet1.Cells(intTDScount, 3).Value) > 0 And Val(sprTDS26QC_Sheet1.Cells(intTDScount, 2).Value) = 0 Then
                strMessage = "TDS-Row(" & (intTDScount + 1).ToString & ")  --  Enter Financial Year in which TDS deducted."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDS26QC"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If


            If sprTDS26QC_Sheet1.Cells(intTDScount, 7).Text = "" Then
                strMessage = "TDS-Row(" & (intTDScount + 1).ToString & ")  select Income head."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDS26QC"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If Val(sprTDS26QC_Sheet1.Cells(intTDScount, 6).Value) < 0 Then
                strMessage = "TDS-Row(" & (intTDScount + 1).ToString & ")  ross Amount Negative not allowed."
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDS26QC"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
            ' The head is read from the cell Value "HP" here, not from display text. These gross
            ' amounts are checked against rent separately from the other-than-salary total, so
            ' each grid may reach the full rent on its own.
            If sprTDS26QC_Sheet1.Cells(intTDScount, 7).Value = "HP" Then
                dblDirectExp = dblDirectExp + Val(sprTDS26QC_Sheet1.Cells(intTDScount, 6).Value)
            End If
        Next

        If dblDirectExp > Val(txtHPRent.Text) Then
            strMessage = "Gross Amount in TDS on House Propery should be not more than Gross Rent from House property."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTDS26QC"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' Schedule TCS

        For intTDScount = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            ' Each TCS row needs the collector's TAN and name; only emptiness is checked.
            If sprTCS_Sheet1.Cells(intTDScount, 0).Text = String.Empty Then
                strMessage = "TCS - Row(" & (intTDScount + 1).ToString & ")  --  TAN of Collector should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTCS"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If sprTCS_Sheet1.Cells(intTDScount, 1).Text = String.Empty Then
                strMessage = "TCS - Row(" & (intTDScount + 1).ToString & ")  --  Name of Collector should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprTCS"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
        Next

        ' Schedule 80GA
        For intTDScount = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' Each of the four donee grids enforces the same rules: columns 0 to 5 must be
            ' non-empty, and the PAN in column 5 must differ from the verification PAN. When both
            ' PANs are empty, one row triggers both the blank-PAN and the same-PAN messages.
            If spr80GA_Sheet1.Cells(intTDScount, 0).Text = String.Empty Then
                strMessage = "80G-100% deduction without qualifying limit Row(" & (intTDScount + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GA"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GA_Sheet1.Cells(intTDScount, 1).Text = String.Empty Then
                strMessage = "80G-100% deduction without qualifying limit Row(" & (intTDScount + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GA"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GA_Sheet1.Cells(intTDScount, 2).Text = String.Empty Then
                strMessage = "80G-100% deduction without qualifying limit Row(" & (intTDScount + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GA"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GA_Sheet1.Cells(intTDScount, 3).Text = String.Empty Then
                strMessage = "80G-100% deduction without qualifying limit Row(" & (intTDScount + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GA"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GA_Sheet1.Cells(intTDScount, 4).Text = String.Empty Then
                strMessage = "80G-100% deduction without qualifying limit Row(" & (intTDScount + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GA"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GA_Sheet1.Cells(intTDScount, 5).Text = String.Empty Then
                strMessage = "80G-100% deduction without qualifying limit Row(" & (intTDScount + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GA"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
            ' An exact, case-sensitive text comparison; a PAN that differs only in letter case
            ' passes.
            If spr80GA_Sheet1.Cells(intTDScount, 5).Text = txtVerificationPAN.Text Then
                strMessage = "Donee PAN should not be same as verification PAN"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GA"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

        Next

        ' Schedule 80GB
        For intTDScount = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            ' Same six required columns and PAN rule as the grid above, applied to the 50% donees
            ' without qualifying limit.
            If spr80GB_Sheet1.Cells(intTDScount, 0).Text = String.Empty Then
                strMessage = "80G-50% deduction without qualifying limit Row(" & (intTDScount + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GB"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GB_Sheet1.Cells(intTDScount, 1).Text = String.Empty Then
                strMessage = "80G-50% deduction without qualifying limit Row(" & (intTDScount + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GB"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GB_Sheet1.Cells(intTDScount, 2).Text = String.Empty Then
                strMessage = "80G-50% deduction without qualifying limit Row(" & (intTDScount + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GB"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GB_Sheet1.Cells(intTDScount, 3).Text = String.Empty Then
                strMessage = "80G-50% deduction without qualifying limit Row(" & (intTDScount + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GB"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GB_Sheet1.Cells(intTDScount, 4).Text = String.Empty Then
                strMessage = "80G-50% deduction without qualifying limit Row(" & (intTDScount + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GB"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
            If spr80GB_Sheet1.Cells(intTDScount, 5).Text = String.Empty Then
                strMessage = "80G-50% deduction without qualifying limit Row(" & (intTDScount + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GB"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
            If spr80GB_Sheet1.Cells(intTDScount, 5).Text = txtVerificationPAN.Text Then
                strMessage = "Donee PAN should not be same as verification PAN"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GB"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If


        Next

        ' Schedule 80GC
        For intTDScount = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            ' Same rules again for the 100% donees subject to qualifying limit.
            If spr80GC_Sheet1.Cells(intTDScount, 0).Text = String.Empty Then
                strMessage = "80G-100% deductionsubject to qualifying limit Row(" & (intTDScount + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GC"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GC_Sheet1.Cells(intTDScount, 1).Text = String.Empty Then
                strMessage = "80G-100% deductionsubject to qualifying limit Row(" & (intTDScount + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GC"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GC_Sheet1.Cells(intTDScount, 2).Text = String.Empty Then
                strMessage = "80G-100% deductionsubject to qualifying limit Row(" & (intTDScount + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GC"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GC_Sheet1.Cells(intTDScount, 3).Text = String.Empty Then
                strMessage = "80G-100% deductionsubject to qualifying limit Row(" & (intTDScount + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GC"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GC_Sheet1.Cells(intTDScount, 4).Text = String.Empty Then
                strMessage = "80G-100% deductionsubject to qualifying limit Row(" & (intTDScount + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GC"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
            If spr80GC_Sheet1.Cells(intTDScount, 5).Text = String.Empty Then
                strMessage = "80G-100% deductionsubject to qualifying limit Row(" & (intTDScount + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GC"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
            If spr80GC_Sheet1.Cells(intTDScount, 5).Text = txtVerificationPAN.Text Then
                strMessage = "Donee PAN should not be same as verification PAN"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GC"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If


        Next

        ' Schedule 80GD
        For intTDScount = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            ' Same rules again for the 50% donees subject to qualifying limit.
            If spr80GD_Sheet1.Cells(intTDScount, 0).Text = String.Empty Then
                strMessage = "80G-50% deductionsubject to qualifying limit Row(" & (intTDScount + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GD"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GD_Sheet1.Cells(intTDScount, 1).Text = String.Empty Then
                strMessage = "80G-50% deduction subject to qualifying limit Row(" & (intTDScount + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GD"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GD_Sheet1.Cells(intTDScount, 2).Text = String.Empty Then
                strMessage = "80G-50% deduction subject to qualifying limit Row(" & (intTDScount + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GD"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GD_Sheet1.Cells(intTDScount, 3).Text = String.Empty Then
                strMessage = "80G-50% deduction subject to qualifying limit Row(" & (intTDScount + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GD"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

            If spr80GD_Sheet1.Cells(intTDScount, 4).Text = String.Empty Then
                strMessage = "80G-50% deduction subject to qualifying limit Row(" & (intTDScount + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GD"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
            If spr80GD_Sheet1.Cells(intTDScount, 5).Text = String.Empty Then
                strMessage = "80G-50% deduction subject to qualifying limit Row(" & (intTDScount + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GD"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If
            If spr80GD_Sheet1.Cells(intTDScount, 5).Text = txtVerificationPAN.Text Then
                strMessage = "Donee PAN should not be same as verification PAN"
                sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "spr80GD"
                WriteErrorFile(intCheckrow, strMessage)
                intCheckrow = intCheckrow + 1
            End If

        Next


        '********************* Validation Check to issue error  ***************************

        If Val(txtTotalIncome.Text) = 0 And Val(txtTaxPayableIncome.Text) > 0 Then
            ' Positive tax with zero total income is reported; a blank total also reads as 0
            ' through Val.
            strMessage = "Tax computation has been disclosed but Gross Total Income is nil."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtTotalIncome"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' A positive tax due on the updated return is written as a validation row with group value
        ' 11. The same field later chooses the closing message in the successful generation
        ' branch.
        If Val(txtITRUTaxDue.Text) > 0 Then
            strMessage = "Tax Payable is available."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtTaxPayable"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If


        ' Math.Round uses banker's rounding by default, so an exact half goes to the even
        ' neighbour. Example: turnover 1,000,000 at 8% needs at least 80,000, so declared income
        ' of 79,000 is reported and 80,000 passes.
        If Math.Round(Val(txtGTOother.Text) * 0.08) > Val(txtGTO8Per.Text) Then
            strMessage = "Total Presumptive income u/s 44AD is less than 8% of Gross Turnover or Gross Receipts."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtGrossInc44AD"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' Same rule at 6% for receipts through banking channels: 500,000 of such receipts needs at
        ' least 30,000 of declared income.
        If Math.Round(Val(txtGTOaccount.Text) * 0.06) > Val(txtGTO6Per.Text) Then
            strMessage = "Presumptive Income u/s 44AD is less than 6% of Gross Receipts through a/c payee cheque or a/c payee bank draft or bank electronic clearing system received."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtGTO6Per"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If


        ' 44ADA needs at least half of gross receipts: 2,000,000 needs 1,000,000, so 999,999 is
        ' reported.
        If Math.Round(Val(txtGTO44ADA.Text) * 0.5) > Val(txt44ADA.Text) Then
            strMessage = "Presumptive Income u/s 44ADA is less than 50% of Gross Receipts."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txt44ADA"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' These upper bounds pair with the percentage floors above. For each 44AD receipt type,
        ' declared income above its turnover is reported.
        If Val(txtGTOother.Text) < Val(txtGTO8Per.Text) Then
            strMessage = "Income u/s 44AD is more than the Gross Receipts."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtGTO8Per"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If Val(txtGTOaccount.Text) < Val(txtGTO6Per.Text) Then
            strMessage = "Income u/s 44AD is more than the Gross Receipts."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtGTO8Per"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' The 44AD limit applies to both receipt types together: 15,000,000 plus 6,000,000 is
        ' 21,000,000, which exceeds 20,000,000 and is reported. Exactly 20,000,000 passes.
        If Val(txtGTOaccount.Text) + Val(txtGTOother.Text) > 20000000 Then
            strMessage = "Total Gross turnover or gross receipts u/s 44AD is greater than 2 crore"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtGTO8Per"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If
        ' 44ADA receipts are capped at 5,000,000 on their own; 5,000,001 is reported.
        If Val(txtGTO44ADA.Text) > 5000000 Then
            strMessage = "Total Gross turnover or gross receipts u/s 44ADA is greater than 50 lakh."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtGTO44ADA"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' Gross total income must equal salary plus business plus house property plus other
        ' sources exactly. A negative house-property figure lowers the sum, so a loss must also
        ' show in the gross total.
        If Val(txtGrossTotalIncome.Text) <> Val(txtSalIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtHouseIncome.Text) + Val(txtOtherIncom.Text) Then
            strMessage = "Total of Business+ Salary+House Propery+Other Sources should be equql to Gross Salary"
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtGrossTotalIncome"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        If Val(txtTCSPaid.Text) <> Val(txtTCSTotAmtClaimed.Text) Then
            strMessage = "TCS Claimed should be equal to Schedule TCS."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtTDSPaid"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' A loss beyond 200,000 on a property typed "Self Occupied" is reported: -250,000 is
        ' reported, while -200,000 passes.
        If Val(txtHouseIncome.Text) < -200000 And cboHPType.Text = "Self Occupied" Then
            strMessage = "House Property is Self occupied,loss from HP is more then 2 lakhs."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtHouseIncome"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' A blank property type is treated like self-occupied, so any rent or municipal tax
        ' entered with no type selected is reported.
        If (cboHPType.Text = "Self Occupied" Or cboHPType.Text = "") And (Val(txtHPRent.Text) > 0 Or Val(txtHPMuncipal.Text) > 0) Then
            strMessage = "If Property is Self Occupied then Gross rent received/ receivable/ letable value and Tax paid to local authorities should be Zero."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "txtHouseIncome"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        'ITRU GEN
        If sprITRUReasons_Sheet1.NonEmptyRowCount = 0 Then
            ' At least one updated-return reason row is required; an empty grid yields this row
            ' and skips the per-reason loop below.
            strMessage = "ITR-U Gen: If ITR-U Gen Sr.No 10 please select item from List."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprExemptIncome"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        ' A blank answer on whether the updated return is filed within the period is reported; any
        ' selection passes.
        If cboITRUTaxReturn.Text = "" Then
            strMessage = "ITR-U Gen: Please select Option in  Sr.No.11. Are you filing the updated return during the period."
            sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprITRUReturn"
            WriteErrorFile(intCheckrow, strMessage)
            intCheckrow = intCheckrow + 1
        End If

        For intCount = 0 To sprITRUReasons_Sheet1.NonEmptyRowCount - 1
            If sprITRUReasons_Sheet1.Cells(intCount, 0).Text <> "Others" Then
                ' Rows whose displayed text is not "Others" are tested by their stored Value; 5 or
                ' 6 makes the tax-credit answer required. The message is written once per such
                ' row, so two qualifying rows give two identical messages.
                If sprITRUReasons_Sheet1.Cells(intCount, 0).Value = 5 Or sprITRUReasons_Sheet1.Cells(intCount, 0).Value = 6 Then
                    If cboITRUTaxcredit.Text = "" Then
                        strMessage = "ITR-U Gen: Please select Yes/No in SrNo. 12."
                        sprValidation_Sheet1.Cells(intCheckrow, 0).Tag = 9
                        sprValidation_Sheet1.Cells(intCheckrow, 1).Tag = "sprExemptIncome"
                        WriteErrorFile(intCheckrow, strMessage)
                        intCheckrow = intCheckrow + 1
                    End If
                End If
            End If
        Next


        ' The outcome is read back from the sheet, not from a counter. Any non-empty row left
        ' there by WriteErrorFile clears blnFileGeneration, so a check that writes nothing into
        ' the sheet cannot block generation.
        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then blnFileGeneration = False

        ' On a clean validate-only run, the user is told, ComputationDetails runs, and the method
        ' returns before the generation branches.
        If blnFileGeneration And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ComputationDetails()
            Exit Sub
        ElseIf blnFileGeneration = False And intButton = 1 Then
            ' After generation with errors, the file is still reported at filePath. TabControl1
            ' then switches to the tab at index 12 before returning.
            MsgBox("Json File Generated in " & filePath & " but Error found During Validation.", MsgBoxStyle.Critical)
            TabControl1.SelectTab(12)

            Exit Sub
        ElseIf blnFileGeneration And intButton = 1 Then
            ' The title combines fixed text with the assessment year from txtAY.
            MessageBox.Show("Json Generated Successfully", "GalreRen IT A.Y. " & txtAY.Text)

            ' JsonValidationSW.ITRSelection receives the form code "4U" and the generated file's
            ' path; ComputationDetails runs only after that call returns.
            Dim objBriteRex As New JsonValidationSW
            objBriteRex.ITRSelection("4U", filePath)
            ComputationDetails()
            ' The closing message depends on the updated-return tax due: a positive amount adds a
            ' critical warning to confirm payment details, and otherwise an informational message
            ' is shown.
            If Val(txtITRUTaxDue.Text) > 0 Then
                MsgBox("Json File is a valid Json File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & vbCrLf &
                             "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical)
            Else
                MsgBox("Json File Genarated is a Valid Json File." & vbCrLf & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information)
            End If
            ' When blnNonAck is False, the acknowledgement picture's click handler is called
            ' directly, with Nothing as sender and event arguments, so that handler must not rely
            ' on either.
            If blnNonAck = False Then PicNonEReturnAckno_Click(Nothing, Nothing)
        End If

    End Sub


End Class
