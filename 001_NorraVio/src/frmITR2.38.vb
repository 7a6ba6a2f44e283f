' Checks the return-entry form's controls and spreadsheet schedules and collects every failed rule
' as a row in the validation sheet, then decides what to tell the user. CheckXMLFileForValidation
' runs a long, fixed sequence of independent checks. Each failure puts a number in column 0's Tag
' and a control or sheet name in column 1's Tag of the next validation row, passes that row and
' the message to WriteErrorFile, and advances the shared counter intRow. No failure stops the run,
' so one call can report many problems. At the end, whether the validation sheet holds any
' non-empty row, combined with the caller's intButton, picks one outcome: confirm and call
' ComputationDetails, run XMLValidation on filePath, or switch to the tab page at index 18.
Imports System
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.FpSpread
Imports System.Windows.Forms
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intButton picks the follow-up. A clean run with 0 shows a success message and recomputes. A
    ''' clean run with 1 also checks the XML at filePath and may open the acknowledgement. A failed
    ''' run with 1 says the file was produced anyway. Every other combination only switches tabs.
    ''' The method reads the form's controls and sheets directly. It writes to the validation sheet,
    ''' to the TDS sheet after a prompt, and to the visible tab, so it should run only once the
    ''' form's data is loaded.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal intButton As Short)
        ' blnValidate starts True and is set False only in the final step, from the validation
        ' sheet's contents; no single check changes it.
        Dim strError As String
        Dim intRow As Integer
        Dim blnValidate As Boolean = True
        ' Setting RowCount to 0 and then to 50 discards rows left by an earlier run, so old
        ' messages cannot make this run look failed. The sheet then starts with 50 empty rows and
        ' two columns.
        sprValidation_Sheet1.RowCount = 0
        sprValidation_Sheet1.RowCount = 50
        sprValidation_Sheet1.ColumnCount = 2

        ' intRow is the next free validation row. Each reported problem uses it for both Tag cells
        ' and for WriteErrorFile, then adds one, so messages keep the order in which the checks
        ' below run.
        intRow = 0

        'Validation for PAN
        If ValidatePAN((txtPAN.Text)) = False And Mid(txtPAN.Text, 4, 1) <> "P" And Mid(txtPAN.Text, 4, 1) <> "H" Then
            ' The assessee PAN is reported only when ValidatePAN returns False and its fourth
            ' character (Mid is 1-based) is neither "P" nor "H". A value ValidatePAN rejects still
            ' passes if that character is P or H. An empty PAN makes Mid return an empty string,
            ' so it is reported whenever ValidatePAN rejects it.
            strError = "PERSONAL INFORMATION : Please Check the PAN of Assessee"
            ' The number in column 0's Tag and the control or sheet name in column 1's Tag are
            ' kept per validation row. This method stores them but never reads them back.
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtPAN"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' A verification PAN whose fourth character is "H" is reported whatever the status combo
        ' holds, so the check is not limited to HUF returns.
        If (Mid(txtVerificationPAN.Text, 4, 1) = "H") Then
            strError = "Verification : Please Enter Karta PAN in Verification."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtVerificationPAN"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1

        End If
        ' Only an empty father name is reported; spaces alone count as filled because the text is
        ' not trimmed.
        If (txtFatherName.Text = "") Then
            strError = "Verification : Please Enter Father Name in Verification."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtFatherName"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1

        End If
        ' For status "HUF" the capacity combo must read exactly "K-Karta"; any other text, blank
        ' included, is reported. Other statuses skip this check.
        If cboStatus.Text = "HUF" And cboCapacity.Text <> "K-Karta" Then
            strError = "Verification : Please Enter Capacity in Verification."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtFatherName"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1

        End If
        ' The last name is compared with an empty string only, so a name of spaces passes.
        If txtLastName.Text = "" Then
            strError = "PERSONAL INFORMATION : Last Name or Surname should not be blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLastName"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        'validation added for date format input
        If IsDate(mskDOB.Text) = False Then
            ' IsDate rejects blank or partly filled masked text as well as impossible dates, so an
            ' untouched date-of-birth field is reported here.
            strError = "PERSONAL INFORMATION : Invalid Date of Birth."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "mskDOB"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        'validation for blank fields in Personal info 
        If (cboStatus.Text = "") Then
            ' Status is required. Later checks compare cboStatus.Text with "HUF", so the exact
            ' item text of this combo matters elsewhere too.
            strError = "PERSONAL INFORMATION : Please select Status, Select 'I' for Individual or 'H' for HUF"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboStatus"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' A blank country is reported here and also fails the "not INDIA" test below, so it
        ' produces the zip-code message as well.
        If (cboCountry.Text = "") Then
            strError = "PERSONAL INFORMATION : Country Name should not be blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboCountry"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The mobile number must be exactly 10 characters: nine or eleven are both reported. The
        ' content is not checked for digits.
        If Len(txtMobileNo1.Text) <> 10 Then
            strError = "PERSONAL INFORMATION : Enter 10 digit Mobile number is mandatory"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtMobileNo1"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The Aadhaar number is optional. Blank passes, one to eleven characters are reported, and
        ' twelve or more are not reported by this check.
        If (txtAadharNo.Text <> "" And Len(txtAadharNo.Text) < 12) Then
            strError = "Part A Personal Information  --  Enter 12 digit Aadhaar No ."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAadharNo"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The enrolment id follows the same rule with a threshold of 28: blank passes, 1 to 27
        ' characters are reported, and longer values pass.
        If (txtAadharId.Text <> "" And Len(txtAadharId.Text) < 28) Then
            strError = "Part A Personal Information  --  Enter 28 digit Aadhaar Enrolment Id ."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAadharId"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' UCase makes the comparison case-insensitive, so "india" and "India" both skip it. Any
        ' other country text, blank included, needs a zip code of exactly 8 characters.
        If (UCase(cboCountry.Text) <> "INDIA" And Len(txtZipCode.Text) <> 8) Then
            strError = "Part A Personal Information  --  Enter 8 digit zip code ."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtZipCode"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Only the first and fourth address boxes are mandatory here; the second and third are
        ' never checked by this method.
        If txtAddress1.Text = "" Then
            strError = "PERSONAL INFORMATION : Flat / Door / Block number is mandatory"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAddress1"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If txtAddress4.Text = "" Then
            strError = "PERSONAL INFORMATION : Area / Locality is mandatory"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAddress4"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The city must be non-empty; like the other blank checks, text made only of spaces is
        ' accepted.
        If txtCity.Text = "" Then
            strError = "PERSONAL INFORMATION : Enter City / Town. Should not be left blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtCity"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The state must be chosen; the check compares the combo text, so typed text also
        ' satisfies it.
        If cboState.Text = "" Then
            strError = "PERSONAL INFORMATION : Select the State from the list provided. NRI can select Other from the list"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboState"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Fewer than six characters is reported, while six or more pass. For example, "99999" is
        ' reported and "999999" is accepted.
        If Len(txtPIN.Text) < 6 Then
            strError = "PERSONAL INFORMATION : Please enter 6 digit pincode. (NRI can enter 999999)"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtPIN"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Employer category is required here. Its SelectedIndex also drives the salary-deduction
        ' limit further down.
        If cboEmployerCategory.Text = "" Then
            strError = "PERSONAL INFORMATION : Please select Employer Category from the list provided"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboEmployerCategory"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Only a blank e-mail is reported; the format of the address is not examined.
        If txtEmail1.Text = "" Then
            strError = "PERSONAL INFORMATION : Please give correct e-Mail ID. This is mandatory because Acknowledgement will be mailed to Assessee on this e-Mail ID after e-Filing"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtEmail1"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The return code is required. Its exact item texts "17-Revised Return-139(5)" and
        ' "12-After due date-139(4)" are matched by later checks, so renaming combo items would
        ' silently disable those checks.
        If (cboReturnCode.Text = "") Then
            strError = "FILING STATUS : Please select the Return code for return file u/s. Usually would be 11 for return filed u/s 139(1) "
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboReturnCode"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The return type is required. Its texts "Original" and "Revised" drive the two checks
        ' that follow.
        If (cboReturnType.Text = "") Then
            strError = "FILING STATUS : Please select the Return Type"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboReturnType"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' This check fires only on an exact text match of both combos. Any change to either
        ' combo's item text stops it from matching.
        If (cboReturnType.Text = "Original" And cboReturnCode.Text = "17-Revised Return-139(5)") Then
            strError = "FILING STATUS : Return type in Income Details cannot be original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboReturnType"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' A revised return needs a valid date of the original filing; blank or partial masked text
        ' fails IsDate and is reported against cboReturnType.
        If (cboReturnType.Text = "Revised" And IsDate(mskRetDate.Text) = False) Then
            strError = "FILING STATUS : Please enter the date of filing of original Return in case of Revised return"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboReturnType"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Residential status is required, and its text "Non-Resident" is tested later inside the
        ' HUF deduction checks.
        If (cboResStatus.Text = "") Then
            strError = "FILING STATUS : Please select the Residential Status"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboResStatus"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Any residential selection other than index 0 is reported when the foreign-asset combo
        ' reads "Yes". This includes index -1, meaning nothing is selected.
        If cboResStatus.SelectedIndex <> 0 And cboYNOutsideIndia.Text = "Yes" Then
            strError = "FILING STATUS : This field is applicable only in case of resident assessee. It is to know if the assessee has any interest in any asset/signing authority in any account located outside India."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboResStatus"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The three representative checks run only when rdoYes is checked; otherwise the
        ' representative fields are ignored whatever they hold.
        If (rdoYes.Checked = True) Then

            If txtReprName.Text = "" Then
                strError = "FILING STATUS : Name of representative should not be blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtReprName"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If txtReprAddress.Text = "" Then
                strError = "FILING STATUS : Address of representative should not be blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtReprAddress"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The representative PAN is optional. It is reported only when non-blank and rejected
            ' by ValidatePAN, and unlike the assessee PAN there is no exemption based on its
            ' fourth character.
            If ValidatePAN((mskReprPAN.Text)) = False And mskReprPAN.Text <> "" Then
                strError = "FILING STATUS : Please Check the PAN of Representative"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "mskReprPAN"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        End If

        ' The refund bank checks run unless the flag reads exactly "No", so a blank flag still
        ' enforces them.
        If cboBankFlag.Text <> "No" Then
            If txtBankAcNumber.Text = "" Then
                strError = "REFUND : Please enter Bank Account Number (Mandatory in all cases)"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtBankAcNumber"


                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The IFSC must be exactly 11 characters; both shorter and longer codes are reported.
            If Len(txtIFSC.Text) <> 11 Then
                strError = "REFUND : Please enter 11 digit IFSC Code Number of Bank (Mandatory from AY 2013-14)"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtIFSC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The fifth character, Mid(…, 5, 1), must be "0". A code shorter than five characters
            ' gives Mid an empty string, so a blank IFSC yields both this message and the length
            ' message.
            If Mid(txtIFSC.Text, 5, 1) <> "0" Then
                strError = "REFUND : Enter 11 digit IFSC Code of Bank with 4 character should be Zero. (Mandatory From AY 2014-15)"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtIFSC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        End If
        ' intCount is a Double reused for several jobs. It holds the salary column-15 total here
        ' and the other-sources gross total later, is reset before the deduction checks, and
        ' becomes the loop counter of the PTI loop.
        Dim strPAN As String
        Dim intCount As Double = 0
        'validation for blank fields in Schedule Salary
        For intcount1 As Integer = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            If (sprSalary_Sheet1.Cells(intcount1, 0).Text = "") Then
                strError = "Details of Income from Salary : Please give the name of employer in Row No. " & intcount1 + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The employer PAN is optional. When present, it is reported only if ValidatePAN
            ' rejects it and its fourth character is none of P, H, C, F, A, T, B, L or J.
            strPAN = sprSalary_Sheet1.Cells(intcount1, 1).Text
            If strPAN <> "" Then
                If ValidatePAN((strPAN)) = False And Mid(strPAN, 4, 1) <> "P" And Mid(strPAN, 4, 1) <> "H" And Mid(strPAN, 4, 1) <> "C" And Mid(strPAN, 4, 1) <> "F" And Mid(strPAN, 4, 1) <> "A" And Mid(strPAN, 4, 1) <> "T" And Mid(strPAN, 4, 1) <> "B" And Mid(strPAN, 4, 1) <> "L" And Mid(strPAN, 4, 1) <> "J" Then
                    strError = "Details of Income from Salary : Please Check the PAN of Employer" & intcount1 + 1 & " of Schedule S."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"

                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            End If
            ' Address, city and state of each employer row must be non-blank; the messages carry
            ' the 1-based row number, intcount1 + 1.
            If (sprSalary_Sheet1.Cells(intcount1, 2).Text = "") Then
                strError = "Details of Income from Salary : Please give the Address of employer in Row No. " & intcount1 + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (sprSalary_Sheet1.Cells(intcount1, 3).Text = "") Then
                strError = "Details of Income from Salary : Please give the Town / City of employer in Row No. " & intcount1 + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (sprSalary_Sheet1.Cells(intcount1, 4).Text = "") Then
                strError = "Details of Income from Salary : Please select the State from the given list in Row No. " & intcount1 + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' A pincode shorter than six characters is reported, and since Len of an empty string
            ' is 0 a blank pincode fails too.
            If Len(sprSalary_Sheet1.Cells(intcount1, 5).Text) < 6 Then
                strError = "Details of Income from Salary : Please give the Pincode in Row No. " & intcount1 + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' Column 15 is added for every salary row through Val, so blank or non-numeric cells
            ' contribute 0 to the total.
            intCount = intCount + Val(sprSalary_Sheet1.Cells(intcount1, 15).Value)

        Next
        ' When the employer category index is 2 or more and the column-15 total exceeds 5000, the
        ' row total is reported. For example, rows of 3000 and 2500 give 5500 and fail, while 2500
        ' and 2500 give exactly 5000 and pass, because the test is strictly greater.
        If (cboEmployerCategory.SelectedIndex >= 2 And intCount > 5000) Then
            strError = "Details of Income from Salary : Deduction claimed under section 16 cannot be more than 5000 in case assessee is not a government or a PSU Employee."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        'validation for blank fields in Schedule Other Allowance
        Dim recCount1 As Short
        ' Every other-allowance row up to the last non-empty one needs a nature of income in
        ' column 1; the loop counter is a Short.
        For recCount1 = 0 To sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
            If (sprOtherAllowanceDetails_Sheet1.Cells(recCount1, 1).Text = "") Then
                strError = "Details of Income from Salary :  --  Select Nature of Income."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprOtherAllowanceDetails"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' Choosing "Any Other" as the nature makes the description in column 3 mandatory;
            ' other natures leave it optional.
            If (sprOtherAllowanceDetails_Sheet1.Cells(recCount1, 1).Text = "Any Other" And sprOtherAllowanceDetails_Sheet1.Cells(recCount1, 3).Text = "") Then
                strError = "Details of Income from Salary :  - Enter Description if Any Other option Selected in Nature of Income. Row No" & recCount1 + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprOtherAllowanceDetails"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        'validation for blank fields in Schedule House Property
        Dim propertyCount As Integer = 1
        ' House-property data runs across columns from 1 upward. A column is validated only when
        ' row 18 holds a non-zero amount or row 3 holds exactly six characters, so a column with
        ' neither is skipped entirely. propertyCount starts at 1 before the loop.
        For iCount = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            ' Because a six-character row 3 alone admits a column, the pincode test below can fail
            ' only for columns admitted through a non-zero row 18.
            If Val(sprHouseProperty_Sheet1.Cells(18, iCount).Value) <> 0 Or Len(sprHouseProperty_Sheet1.Cells(3, iCount).Text) = 6 Then
                If (sprHouseProperty_Sheet1.Cells(0, iCount).Text = "") Then
                    strError = "Details of Income from House Property : Please give the Address of owner in Col No. " & iCount & " of Schedule HP."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"

                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If (sprHouseProperty_Sheet1.Cells(1, iCount).Text = "") Then
                    strError = "Details of Income from House Property : Please give the Town / City of owner in Col No. " & iCount & " of Schedule HP."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"

                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If (sprHouseProperty_Sheet1.Cells(2, iCount).Text = "") Then
                    strError = "Details of Income from House Property : Please select the State from the given list in Col No. " & iCount & " of Schedule HP."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"

                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                ' Inside this branch a pincode shorter than six characters, blank included, is
                ' reported for the property column.
                If Len(sprHouseProperty_Sheet1.Cells(3, iCount).Text) < 6 Then
                    strError = "Details of Income from House Property : Please give the Pincode in Col No. " & iCount & " of Schedule HP."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"

                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                ' Municipal tax in row 11 is rejected when the rent or letable value in row 9 is
                ' zero or blank.
                If Val(sprHouseProperty_Sheet1.Cells(9, iCount).Value) = 0 And Val(sprHouseProperty_Sheet1.Cells(11, iCount).Value) > 0 Then
                    strError = "Details of Income from House Property : Gross rent received/ receivable/ letable value is zero or null and assessee is claiming municipal tax."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"

                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If

                ' propertyCount counts self-occupied columns starting from 1. The first
                ' "Self-Occupied" column raises it to 2 without an error, and every later one is
                ' reported and leaves it at 2. For example, if columns 1, 2 and 3 are all
                ' self-occupied, columns 2 and 3 are reported.
                If sprHouseProperty_Sheet1.Cells(6, iCount).Text = "Self-Occupied" And propertyCount >= 2 Then
                    strError = "Details of Income from House Property : If more than one self occupied House property (SOP), one of then shall be treated as SOP and all other property shall be letout or deemed to be letout."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"

                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                ElseIf sprHouseProperty_Sheet1.Cells(6, iCount).Text = "Self-Occupied" Then
                    propertyCount = propertyCount + 1
                End If
                ' Row 4's value is compared with the string "True" to mark a co-owned property;
                ' only then is the co-owner sheet searched.
                If (sprHouseProperty_Sheet1.Cells(4, iCount).Value = "True") Then
                    Dim blnCoOwner As Boolean = False

                    ' A co-owner row belongs to this property when Val of its column 0 equals the
                    ' current column number; the first match ends the search.
                    For icount3 As Short = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        If Val(sprITR2CoOwnerProp_Sheet1.Cells(icount3, 0).Value) = iCount.ToString Then
                            blnCoOwner = True
                            Exit For
                        End If
                    Next
                    If blnCoOwner = False Then
                        strError = "Details of Income from House Property : if Property is Co-Owned then provide details of Coowner in Col No. " & iCount & " of Schedule HP."
                        sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                        sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"

                        WriteErrorFile(intRow, strError)
                        intRow = intRow + 1
                    End If
                    If blnCoOwner Then
                        ' dblShare adds column 3 of every co-owner row linked to this property,
                        ' not just the first match.
                        Dim dblShare As Double = 0
                        For icount3 As Short = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            If Val(sprITR2CoOwnerProp_Sheet1.Cells(icount3, 0).Value) = iCount.ToString Then
                                dblShare = dblShare + Val(sprITR2CoOwnerProp_Sheet1.Cells(icount3, 3).Value)
                            End If
                        Next
                        ' The assessee's row 5 value is multiplied by 100, added to the co-owner
                        ' total, rounded to a whole number and required to equal 100. For example,
                        ' co-owners at 30 and 20 with an assessee value of 0.5 give 30 + 20 + 50 =
                        ' 100 and pass. An assessee value of 0.4 gives 90, and the message quotes
                        ' 90.
                        If Math.Round(dblShare + Val(sprHouseProperty_Sheet1.Cells(5, iCount).Value) * 100) <> 100 Then
                            strError = "Details of Income from House Property : In case of co-owned house property assessee's share plus co-owner(s) share should be equal to 100 %. in Propety No. " & iCount.ToString & " it is " & Math.Round(dblShare + Val(sprHouseProperty_Sheet1.Cells(5, iCount).Value) * 100).ToString
                            sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"
                            WriteErrorFile(intRow, strError)
                            intRow = intRow + 1

                        End If

                    End If
                    ' Interest on borrowed capital in row 16 is rejected for a co-owned property
                    ' whose assessee share in row 5 is zero or blank.
                    If Val(sprHouseProperty_Sheet1.Cells(5, iCount).Value) = 0 And Val(sprHouseProperty_Sheet1.Cells(16, iCount).Value) > 0 Then
                        strError = "Details of Income from House Property : Assessee cannot claim interest on borrowed capital if assessee's share of co-owned property is zero"
                        sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                        sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"

                        WriteErrorFile(intRow, strError)
                        intRow = intRow + 1
                    End If
                End If
                ' Each admitted property column needs a type in row 6. A blank type also skips the
                ' self-occupied and let-out rules above and below.
                If (sprHouseProperty_Sheet1.Cells(6, iCount).Text = "") Then
                    strError = "Details of Income from House Property : Please select the the type of Property (Let Out/Self-Occupied/Deemed let out) in Col No. " & iCount & " of Schedule HP."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"

                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                ' A "Let Out" property needs at least one tenant row whose column 0 equals the
                ' property's column number, found the same way as co-owners.
                If (sprHouseProperty_Sheet1.Cells(6, iCount).Text = "Let Out") Then
                    Dim blnTenant As Boolean = False

                    For icount3 As Short = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(sprTenantDetails_Sheet1.Cells(icount3, 0).Value) = iCount.ToString Then
                            blnTenant = True
                            Exit For
                        End If
                    Next
                    If blnTenant = False Then
                        strError = "Details of Income from House Property : if Property is let out then provide details of Tenant in Col No. " & iCount & " of Schedule HP."
                        sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                        sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"

                        WriteErrorFile(intRow, strError)
                        intRow = intRow + 1
                    End If
                End If
            End If
        Next
        ' Every co-owner row in the sheet, whichever property it names, needs a non-zero
        ' percentage in column 3.
        For iCount As Short = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
            If Val(sprITR2CoOwnerProp_Sheet1.Cells(iCount, 3).Value) = 0 Then
                strError = "Details of Income from House Property : Enter Percent of Co-owner in Row No. " & iCount & " of Schedule HP."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        'validation for losses cannot be carried forward if return filed after due date
        If cboReturnCode.Text = "12-After due date-139(4)" And (Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) <> 0 Or Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) <> 0 Or Val(sprBfCfLosses_Sheet1.Cells(10, 5).Value) <> 0) Then
            ' With the exact late-filing return code, any non-zero loss in row 10, columns 3 to 5,
            ' of the carried-forward sheet is reported.
            strError = "Part B-TI: Return Filed after due date so, Losses from Current Year can not be carried forward."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLossesOfCrYear"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Row 3, column 1 of the current-year set-off sheet must equal row 1, column 8 of the
        ' capital-gains set-off sheet. The identical comparison is repeated further down under the
        ' Schedule CYLA heading, so one mismatch produces two messages.
        If Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            strError = "Schedule CG setOff : Total of STCG@15% " & Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value).ToString & " should be equal to, Schedule CYLA -STCG@15% " & Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCGSetOffLOsses"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The next three checks pair rows 5, 6 and 7 of the current-year sheet with rows 3, 4 and
        ' 5 of column 8 in the capital-gains set-off sheet.
        If Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            strError = "Schedule CG setOff : Total of STCG@Applicable Rates " & Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value).ToString & " should be equal to, Schedule BFLA -STCG@Applicable Rates " & Val(sprCurrYearSetoff_Sheet1.Cells(5, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCGSetOffLOsses"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(6, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            strError = "Schedule CG setOff : Total of LTCG@10% " & Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value).ToString & " should be equal to, Schedule BFLA -LTCG@10% " & Val(sprCurrYearSetoff_Sheet1.Cells(6, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCGSetOffLOsses"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(7, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            strError = "Schedule CG setOff : Total of LTCG@20% " & Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value).ToString & "  should be equal to, Schedule BFLA -LTCG@20% " & Val(sprCurrYearSetoff_Sheet1.Cells(7, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCGSetOffLOsses"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Row 2, column 3 of the brought-forward set-off sheet must equal the sum of columns 1 to
        ' 5 in row 0 of the set-off sheet. For example, 100, 0, 50, 0 and 0 require 150. The
        ' message quotes both values.
        If Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) <> Val(Val(sprSetOffCY17_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 5).Value)) Then
            strError = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG  @ 15 Rs." & Val(Val(sprSetOffCY17_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 5).Value)).ToString & " should be equal to ,Schedule BFLA -STCG@15 " & Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSetOffCY17"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The same sum rule pairs set-off rows 3 and 4 with brought-forward rows 5 and 6.
        If Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) <> Val(Val(sprSetOffCY17_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 5).Value)) Then
            strError = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 10 Rs." & Val(Val(sprSetOffCY17_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 5).Value)).ToString & " should be equal to ,Schedule BFLA -LTCG@10 " & Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSetOffCY17"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) <> Val(Val(sprSetOffCY17_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 5).Value)) Then
            strError = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 20 Rs." & Val(Val(sprSetOffCY17_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 5).Value)).ToString & " should be equal to ,Schedule BFLA -LTCG @ 20 Rs." & Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSetOffCY17"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Salary in the current-year sheet is compared exactly, including zero, unlike the
        ' house-property, other-sources and race-horse checks below, which run only when the
        ' source total is positive.
        If Val(sprCurrYearSetoff_Sheet1.Cells(1, 1).Value) <> Val(txtSalaryIncome.Text) Then
            strError = "Schedule CYLA : Salary should be equal to Total of Salary of ScheduleSalary"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The comparison runs only when the house-property total is positive, so a loss skips it;
        ' for example, a total of -20000 is never compared.
        If Val(sprCurrYearSetoff_Sheet1.Cells(2, 1).Value) <> Val(txtHousePropIncome.Text) And Val(txtHousePropIncome.Text) > 0 Then
            strError = "Schedule CYLA : House Property should be equal to Total of House Property of Schedule HP"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' These five checks repeat the row-by-row pairing of the current-year sheet with column 8
        ' of the capital-gains set-off sheet, adding row 4 paired with row 2.
        If (Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)) Then
            strError = "Schedule CYLA : STCG15Per should be equal to Total of STCG15Per Income of Schedule CG Setoff Losses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)) Then
            strError = "Schedule CYLA : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)) Then
            strError = "Schedule CYLA : STCGApplicable should be equal to Total of STCGApplicable Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(sprCurrYearSetoff_Sheet1.Cells(6, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)) Then
            strError = "Schedule CYLA : LTCG10Per should be equal to Total of LTCG10Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(sprCurrYearSetoff_Sheet1.Cells(7, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)) Then
            strError = "Schedule CYLA : LTCG20Per should be equal to Total of LTCG20Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Other-sources income is compared only when positive; zero or a loss skips the check.
        If (Val(sprCurrYearSetoff_Sheet1.Cells(8, 1).Value) <> Val(txtIncomeFrmOthSrc.Text)) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            strError = "Schedule CYLA : Other Sources should be equal to OtherSource of ScheduleOS"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Race-horse income uses the same rule: compared only when its balance is positive.
        If (Val(sprCurrYearSetoff_Sheet1.Cells(9, 1).Value) <> Val(txtBalanceRaceHorseIncome.Text)) And Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            strError = "Schedule CYLA : Profit of Race horses should be equal to RaceHorses Income of Schedule OS"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' A specified-person row is examined only when its column 4 has text; rows without it are
        ' skipped whatever else they hold.
        For Cnt2 As Integer = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            If sprMinorIncome_Sheet1.Cells(Cnt2, 4).Text <> "" Then
                If (sprMinorIncome_Sheet1.Cells(Cnt2, 0).Text = "") Then
                    strError = "Income of specified persons : Please enter name of specified person such as spouse, child etc.  in Row No. " & Cnt2 + 1 & " of Schedule SPI."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprMinorIncome"

                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprMinorIncome_Sheet1.Cells(Cnt2, 1).Text <> "" Then
                    ' The specified person's PAN is optional. When given, it is reported if
                    ' ValidatePAN rejects it and its fourth character is not "P".
                    If (ValidatePAN((sprMinorIncome_Sheet1.Cells(Cnt2, 1).Text)) = False And Mid(sprMinorIncome_Sheet1.Cells(Cnt2, 1).Text, 4, 1) <> "P") Then
                        strError = "Income of specified persons : Please Check the PAN of specified person"
                        sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                        sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprMinorIncome"

                        WriteErrorFile(intRow, strError)
                        intRow = intRow + 1
                    End If
                End If
                If (sprMinorIncome_Sheet1.Cells(Cnt2, 2).Text = "") Then
                    strError = "Income of specified persons : Please enter relationship such as father, spouse etc. in Row No. " & Cnt2 + 1 & " of Schedule SPI."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprMinorIncome"

                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If (sprMinorIncome_Sheet1.Cells(Cnt2, 3).Text = "") Then
                    strError = "Income of specified persons : Please enter details such as house property, other sources etc. in Naure of Income in Row No. " & Cnt2 + 1 & " of Schedule SPI."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprMinorIncome"

                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            End If
        Next

        ' Each income row taxed under an agreement needs a nature in column 1; the message asks
        ' the user to delete the row if it does not apply.
        For intCntVar As Short = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            If (sprOS2_Sheet1.Cells(intCntVar, 1).Text = "") Then
                strError = "Schedule OS:- Enter Nature in Income chargeable to be taxed under DTAA in row No. " & intCntVar + 1 & " .if not applicable then delete row."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprOS2"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' The interest total must equal the sum of the four interest boxes exactly. For example,
        ' 1200, 5000, 0 and 300 require a total of 6500.
        If (Val(txtInterestIncome.Text) <> Val(txtOSbnksaving.Text) + Val(txtOSTermDeposit.Text) + Val(txtOSTaxRefund.Text) + Val(txtOSotherinterest.Text)) Then
            strError = "Schedule OS:- Interest Total Should be same as Total of all Interest Income."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 8
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtInterestIncome"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' intCount is reset here so it can collect column 1 of the other-sources rows for the
        ' gross comparison below.
        intCount = 0
        ' A source row with no description is reported, but its amount in column 1 is still added
        ' to the total.
        For intCount1 As Integer = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            If (sprOSOther_Sheet1.Cells(intCount1, 0).Text = "") Then
                strError = "Schedule OS:- Enter Source Discription in row No. " & intCount1 + 1 & " .if not applicable then delete row."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprOSOther"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            intCount = intCount + Val(sprOSOther_Sheet1.Cells(intCount1, 1).Value)
        Next
        ' Rows 6 and 13 of column 1 in the other-gross sheet are added to the row total before it
        ' is compared with the gross box.
        intCount = intCount + sprOtherGross_Sheet1.Cells(6, 1).Value + Val(sprOtherGross_Sheet1.Cells(13, 1).Value)
        If (Val(txtOtherGrossIncome.Text) <> intCount) Then
            strError = "Schedule OS:- Other Gross Sheet total should be equal to Total Gross."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 8
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtOtherGrossIncome"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        'Validation for Schedule SI Sheet
        For intCount1 As Integer = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' A section code is required only for rows that have an amount in column 2; rows
            ' without one pass even if blank.
            If (sprIncChargebleIT3_Sheet1.Cells(intCount1, 0).Text = "" And sprIncChargebleIT3_Sheet1.Cells(intCount1, 2).Text <> "") Then
                strError = "Income chargeable to Income tax at special rates IB : Please select the Section Code from the given list in Row No. " & intCount1 + 1 & " of Schedule SI."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprIncChargebleIT3"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' Each row coded exactly "112 (LTCG on others)" is compared on its own with
            ' brought-forward row 6, column 3, so two such rows would each have to equal that one
            ' figure.
            If (sprIncChargebleIT3_Sheet1.Cells(intCount1, 0).Text = "112 (LTCG on others)" And Val(sprIncChargebleIT3_Sheet1.Cells(intCount1, 2).Value) <> Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value)) Then
                strError = "Schedule SI : Income of LTCG @ 20% in Row No. " & intCount1 + 1 _
                    & " Rs." & Val(sprIncChargebleIT3_Sheet1.Cells(intCount1, 2).Value).ToString _
                    & " should be same as Schedule BFLA @ 20% Rs." & Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprIncChargebleIT3"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (sprIncChargebleIT3_Sheet1.Cells(intCount1, 0).Text = "112 (LTCG on others)" And Val(sprIncChargebleIT3_Sheet1.Cells(intCount1, 3).Value) > 0 And Val(sprIncChargebleIT3_Sheet1.Cells(intCount1, 3).Value) = 0) Then
                strError = "Schedule SI : LTCG Tax @ 20% in Row No. " & intCount1 + 1 _
                    & " is greater than zero then enter amount Taxable Income after adjusting for Min Chargeable to Tax*"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprIncChargebleIT3"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            'Validation for STCG
            If (sprIncChargebleIT3_Sheet1.Cells(intCount1, 0).Text = "111A (STCG on shares where STT paid)" And Val(sprIncChargebleIT3_Sheet1.Cells(intCount1, 2).Value) <> Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value)) Then
                ' Rows coded exactly "111A (STCG on shares where STT paid)" are compared in the
                ' same way with brought-forward row 2, column 3.
                strError = "Schedule SI : Income of STCG @ 15% in Row No. " & intCount1 + 1 _
                    & " Rs." & Val(sprIncChargebleIT3_Sheet1.Cells(intCount1, 2).Value).ToString _
                    & " should be same as Schedule BFLA @ 15% Rs." & Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprIncChargebleIT3"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (sprIncChargebleIT3_Sheet1.Cells(intCount1, 0).Text = "111A (STCG on shares where STT paid)" And Val(sprIncChargebleIT3_Sheet1.Cells(intCount1, 3).Value) > 0 And Val(sprIncChargebleIT3_Sheet1.Cells(intCount1, 3).Value) = 0) Then
                strError = "Schedule SI : STCG Tax @ 15% in Row No. " & intCount1 + 1 _
                    & " is greater than zero then enter amount Taxable Income after adjusting for Min Chargeable to Tax*"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprIncChargebleIT3"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        ' Validation for Schedule CGSTCG
        If (Val(sprSTCG_Sheet1.Cells(6, 4).Value) > 0) And (Val(sprSTCG_Sheet1.Cells(2, 4).Value) = 0) Then
            ' Each short-term block pairs a cost row with a consideration row in column 4: 6 with
            ' 2, 16 with 14, 34 with 30, and 49 with 47. A positive cost against zero
            ' consideration is reported, and all four share one message.
            strError = "In Schedule CG (STCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSTCG"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(sprSTCG_Sheet1.Cells(16, 4).Value) > 0) And (Val(sprSTCG_Sheet1.Cells(14, 4).Value) = 0) Then
            strError = "In Schedule CG (STCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSTCG"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(sprSTCG_Sheet1.Cells(34, 4).Value) > 0) And (Val(sprSTCG_Sheet1.Cells(30, 4).Value) = 0) Then
            strError = "In Schedule CG (STCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSTCG"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(sprSTCG_Sheet1.Cells(49, 4).Value) > 0) And (Val(sprSTCG_Sheet1.Cells(47, 4).Value) = 0) Then
            strError = "In Schedule CG (STCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSTCG"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        'Validation for Schedule CG LTCG
        If (Val(sprLTCG_Sheet1.Cells(6, 4).Value) > 0) And (Val(sprLTCG_Sheet1.Cells(4, 4).Value) = 0) Then
            ' The long-term blocks pair rows 6 with 4, 16 with 14, 26 with 24, 48 with 43, and 67
            ' with 63, all in column 4, with the same rule and message.
            strError = "In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprLTCG"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(sprLTCG_Sheet1.Cells(16, 4).Value) > 0) And (Val(sprLTCG_Sheet1.Cells(14, 4).Value) = 0) Then
            strError = "In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprLTCG"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(sprLTCG_Sheet1.Cells(26, 4).Value) > 0) And (Val(sprLTCG_Sheet1.Cells(24, 4).Value) = 0) Then
            strError = "In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprLTCG"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(sprLTCG_Sheet1.Cells(48, 4).Value) > 0) And (Val(sprLTCG_Sheet1.Cells(43, 4).Value) = 0) Then
            strError = "In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprLTCG"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(sprLTCG_Sheet1.Cells(67, 4).Value) > 0) And (Val(sprLTCG_Sheet1.Cells(63, 4).Value) = 0) Then
            strError = "In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprLTCG"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Each tax-payment row is checked for a bank code, a deposit date and a challan number;
        ' rows up to the last non-empty one are included.
        For iCount As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            ' A code whose trimmed text is shorter than seven characters is reported, and a blank
            ' code fails the same test; codes longer than seven pass.
            If (sprAdvanceTax_Sheet1.Cells(iCount, 1).Text = "" Or Len(Trim(sprAdvanceTax_Sheet1.Cells(iCount, 1).Text)) < 7) Then
                strError = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " & iCount + 1 & " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprAdvanceTax"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' IsDate accepts any date the current culture can parse, so the deposit date is not
            ' tied to one display format here.
            If (IsDate(sprAdvanceTax_Sheet1.Cells(iCount, 2).Text) = False) Then
                strError = "TAX PAYMENT :Please give the correct date of deposit in Row No. " & iCount + 1 & " of Schedule IT. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprAdvanceTax"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (sprAdvanceTax_Sheet1.Cells(iCount, 3).Text = "") Then
                strError = "TAX PAYMENT : Please give the Serial No. of Challan in Row No. " & iCount + 1 & " of Schedule IT. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprAdvanceTax"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        'validation for Schedule 16
        For intCntVar As Integer = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            ' Each salary-TDS row needs a TAN in column 0 and an employer name in column 1.
            If (sprTDS16_Sheet1.Cells(intCntVar, 0).Text = "") Then
                strError = "TDS On Salary (Form 16 Details) : Please give the TAN of employer in Row No. " & intCntVar + 1 & " of Schedule TDS1. "
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (sprTDS16_Sheet1.Cells(intCntVar, 1).Text = "") Then
                strError = "TDS On Salary (Form 16 Details) : Please give the name of employer in Row No. " & intCntVar + 1 & " of Schedule TDS1. "
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            ' A row with tax in column 3 must also carry the salary income in column 2; a row
            ' without tax may leave the income blank.
            If Val(sprTDS16_Sheet1.Cells(intCntVar, 3).Value) > 0 Then
                If Val(sprTDS16_Sheet1.Cells(intCntVar, 2).Value) = 0 Then
                    strError = "TDS On Salary (Form 16 Details) : Please give the proper amount in Income Changable under the head of salary  in Row No. " & intCntVar + 1 & " of Schedule TDS On Salary."

                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16"

                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            End If

        Next
        'Validation For Schedule 16A
        For intCntVar As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            ' In the other-TDS sheet the TAN sits in column 1. Column 0 holds the source flag
            ' tested at the end of this loop.
            If (sprTDS16A_Sheet1.Cells(intCntVar, 1).Text = "") Then
                strError = "TDS On Income (Form 16A Details) : Please give the TAN of Deductor in Row No. " & intCntVar + 1 & " of Schedule TDS2. "
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (sprTDS16A_Sheet1.Cells(intCntVar, 2).Text = "") Then
                strError = "TDS On Income (Form 16A Details) : Please give the Name of Deductor in Row No. " & intCntVar + 1 & " of Schedule TDS2. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' A certificate number of one to seven characters is reported. Blank and eight or more
            ' pass, so a six-digit number is reported and the same number with two leading zeros
            ' is accepted.
            If Len(sprTDS16A_Sheet1.Cells(intCntVar, 3).Text) >= 1 And Len(sprTDS16A_Sheet1.Cells(intCntVar, 3).Text) <= 7 Then
                strError = "TDS On Income (Form 16A Details) : Please give the Certificate No 8 digite in Row No. " & intCntVar + 1 & " of Schedule TDS2. If not available Just put Double OO before the 6-digit number."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            ' Brought-forward TDS in column 5 needs the year in column 4.
            If Val(sprTDS16A_Sheet1.Cells(intCntVar, 5).Value) > 0 And sprTDS16A_Sheet1.Cells(intCntVar, 4).Text = "" Then
                strError = "TDS On Income (Form 16A Details) : Select Year from list is brought forward TDS claimed. "
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 23
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' A row with both brought-forward (column 5) and current-year (column 6) amounts is
            ' reported, so each must go on its own row.
            If Val(sprTDS16A_Sheet1.Cells(intCntVar, 5).Value) > 0 And Val(sprTDS16A_Sheet1.Cells(intCntVar, 6).Value) > 0 Then
                strError = "TDS On Income (Form 16A Details) :Unclaimed TDS brought forward and details of TDS current FY should be provide in different rows in Sch TDS."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 23
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' When the flag reads exactly "O - Other PAN", both column 13 and column 9 must be
            ' filled; either being blank is reported.
            If sprTDS16A_Sheet1.Cells(intCntVar, 0).Text = "O - Other PAN" And (sprTDS16A_Sheet1.Cells(intCntVar, 13).Text = "" Or sprTDS16A_Sheet1.Cells(intCntVar, 9).Text = "") Then
                strError = "TDS On Income (Form 16A Details) : If TDS from Other's then Provide PAN of that person. "
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 23
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        'Validation for Verification Place PAN
        If txtFormPlace.Text = "" Then
            ' The place and PAN of verification are both required, separate from the PAN checks at
            ' the top.
            strError = "Verification : Please give the Place in Verification"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtFormPlace"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The same verification PAN is compared with each donee PAN below, so a blank one here
        ' also matches any blank donee PAN.
        If txtVerificationPAN.Text = "" Then
            strError = "Verification : Please give the PAN in Verification"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtVerificationPAN"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        'Validation  For Schedule CFL
        For iCntFrm = 0 To 7
            ' Rows 0 to 7 of the carried-forward sheet are always checked, whatever
            ' NonEmptyRowCount says. strDOF is declared inside the loop, so each row starts from a
            ' fresh value.
            Dim strDOF As String = ""
            strDOF = sprBfCfLosses_Sheet1.Cells(iCntFrm, 1).Text
            ' A positive amount in column 6 needs a filing date in column 1 that IsDate accepts.
            If Val(sprBfCfLosses_Sheet1.Cells(iCntFrm, 6).Value) > 0 And Not IsDate(strDOF) Then
                strError = "Schedule CFL:Give date of filing in row No." & iCntFrm
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprBfCfLosses"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1

            End If
        Next
        'Validation for Schedule 80GA
        For intCntVar As Integer = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' The four donation sheets A to D share one layout. Column 0 is the name, 1 the
            ' address, 2 the city, 3 the state, 4 the pincode and 5 the PAN, and each is checked
            ' the same way.
            If (spr80GA_Sheet1.Cells(intCntVar, 0).Text = "") Then
                strError = "Schedule 80G A: Enter Name of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GA_Sheet1.Cells(intCntVar, 1).Text = "") Then
                strError = "Schedule 80G A: Enter Address of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GA_Sheet1.Cells(intCntVar, 2).Text = "") Then
                strError = "Schedule 80G A: Enter City/town/District of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GA_Sheet1.Cells(intCntVar, 3).Text = "") Then
                strError = "Schedule 80G A: Enter State of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' A pincode of five characters or fewer, blank included, is reported; six or more
            ' pass.
            If (spr80GA_Sheet1.Cells(intCntVar, 4).Text.Length <= 5) Then
                strError = "Schedule 80G A: Enter Pincode of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GA_Sheet1.Cells(intCntVar, 5).Text = "") Then
                strError = "Schedule 80G A: Enter PAN in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The donee PAN is compared as exact text with the verification PAN. When both are
            ' blank they match, so such a row is reported here as well as for the missing PAN.
            If txtVerificationPAN.Text = spr80GA_Sheet1.Cells(intCntVar, 5).Text Then
                strError = "Schedule 80G A: Donee PAN should not be same as Assessee PAN" & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        'Validation for Schedule 80GB
        For intCntVar As Integer = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            ' Sheet B repeats the sheet A rules column for column; only the message prefix and the
            ' stored sheet name differ.
            If (spr80GB_Sheet1.Cells(intCntVar, 0).Text = "") Then
                strError = "Schedule 80G B: Enter Name of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GB_Sheet1.Cells(intCntVar, 1).Text = "") Then
                strError = "Schedule 80G B: Enter Address of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GB_Sheet1.Cells(intCntVar, 2).Text = "") Then
                strError = "Schedule 80G B: Enter City/town/District of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GB_Sheet1.Cells(intCntVar, 3).Text = "") Then
                strError = "Schedule 80G B: Enter State of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GB_Sheet1.Cells(intCntVar, 4).Text.Length <= 5) Then
                strError = "Schedule 80G B: Enter Pincode of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GB_Sheet1.Cells(intCntVar, 5).Text = "") Then
                strError = "Schedule 80G B: Enter PAN in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The exact-match comparison with the verification PAN applies here too, with the same
            ' blank-equals-blank effect.
            If txtVerificationPAN.Text = spr80GB_Sheet1.Cells(intCntVar, 5).Text Then
                strError = "Schedule 80G B: Donee PAN should not be same as Assessee PAN" & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        'Validation for Schedule 80GC
        For intCntVar As Integer = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            ' Sheet C applies the same six-column rules as sheets A and B.
            If (spr80GC_Sheet1.Cells(intCntVar, 0).Text = "") Then
                strError = "Schedule 80G C: Enter Name of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GC_Sheet1.Cells(intCntVar, 1).Text = "") Then
                strError = "Schedule 80G C: Enter Address of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GC_Sheet1.Cells(intCntVar, 2).Text = "") Then
                strError = "Schedule 80G C: Enter City/Town/District of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GC_Sheet1.Cells(intCntVar, 3).Text = "") Then
                strError = "Schedule 80G C: Enter State of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GC_Sheet1.Cells(intCntVar, 4).Text.Length <= 5) Then
                strError = "Schedule 80G C: Enter Pincode of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GC_Sheet1.Cells(intCntVar, 5).Text = "") Then
                strError = "Schedule 80G C: Enter PAN in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' As in the other sheets, a blank donee PAN with a blank verification PAN is reported
            ' as identical.
            If txtVerificationPAN.Text = spr80GC_Sheet1.Cells(intCntVar, 5).Text Then
                strError = "Schedule 80G C: Donee PAN should not be same as Assessee PAN" & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        'Validation for Schedule 80GD
        For intCntVar As Integer = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            ' Sheet D is the last of the four identically laid-out donation sheets.
            If (spr80GD_Sheet1.Cells(intCntVar, 0).Text = "") Then
                strError = "Schedule 80G D: Enter Name of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GD_Sheet1.Cells(intCntVar, 1).Text = "") Then
                strError = "Schedule 80G D: Enter Address of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GD_Sheet1.Cells(intCntVar, 2).Text = "") Then
                strError = "Schedule 80G D: Enter City/Town/District of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GD_Sheet1.Cells(intCntVar, 3).Text = "") Then
                strError = "Schedule 80G D: Enter State of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GD_Sheet1.Cells(intCntVar, 4).Text.Length <= 5) Then
                strError = "Schedule 80G D: Enter Pincode of Donee in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (spr80GD_Sheet1.Cells(intCntVar, 5).Text = "") Then
                strError = "Schedule 80G D: Enter PAN in Row No." & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The verification PAN comparison closes each donation sheet's row checks.
            If txtVerificationPAN.Text = spr80GD_Sheet1.Cells(intCntVar, 5).Text Then
                strError = "Schedule 80G D: Donee PAN should not be same as Assessee PAN" & intCntVar + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        'Validation for Schedule 260C
        If Val(txtTDSPaid.Text) <> Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text) Then
            ' TDS paid must equal the salary TDS, other TDS and buyer-deducted TDS together. The
            ' same comparison runs again under the ScheduleTTI heading, so a mismatch yields two
            ' messages.
            strError = "Schedule TDS: Please check TDS Amount in Part B-TTI and Schedule TDS"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtTDSPaid"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        'Validation for Schedule IT
        If Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalAdvanceTax.Text) Then
            ' Advance tax plus self-assessment tax must equal the total advance tax; this
            ' comparison is also repeated under ScheduleTTI.
            strError = "Schedule IT: Please check Advance Tax and SA-Tax Details."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAdvTaxPaid"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        'Validation for Schedule EI
        If Val(txtISchEITotal.Text) < 0 Then
            ' Only a negative exempt-income total is rejected; zero and positive totals pass.
            strError = "ScheduleEI : Negative not allow in Total Exempt Income."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSalIncome"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        '--------------- Income Detail -------------------------
        If Val(txtSalIncome.Text) <> Val(txtSalaryIncome.Text) Then
            ' This compares txtSalIncome with txtSalaryIncome. Several deduction limits below use
            ' one of these boxes and some use the other, so both must agree for those limits to be
            ' consistent.
            strError = "ScheduleTI : Salary Income should be equal to Total of SalaryIncome of Schedule Salary "
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSalIncome"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Each of the six exemption sheets requires a section code in column 0 for every row up to
        ' its last non-empty row.
        If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
            For recCount3 As Short = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                If sprDeduct1_Sheet1.Cells(recCount3, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG Sr No. 1d."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct1"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If
        If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
            For recCount3 As Short = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                If sprDeduct2_Sheet1.Cells(recCount3, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct2"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If
        If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
            For recCount3 As Short = 0 To sprDeduct31_Sheet1.NonEmptyRowCount - 1
                If sprDeduct31_Sheet1.Cells(recCount3, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct31"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If
        If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then
            For recCount3 As Short = 0 To sprDeduct4_Sheet1.NonEmptyRowCount - 1
                If sprDeduct4_Sheet1.Cells(recCount3, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct4"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If

        If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then
            For recCount3 As Short = 0 To sprDeduct51_Sheet1.NonEmptyRowCount - 1
                If sprDeduct51_Sheet1.Cells(recCount3, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct51"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If
        If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then
            For recCount3 As Short = 0 To sprDeduct6_Sheet1.NonEmptyRowCount - 1
                If sprDeduct6_Sheet1.Cells(recCount3, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct6"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If
        ' Income-detail capital gains are compared with rows 1 to 5 of column 8 in the
        ' capital-gains set-off sheet, the same cells used by the current-year checks above.
        If (Val(txtSTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)) Then
            strError = "ScheduleTI : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSTCG15Per"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(txtSTCG30Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)) Then
            strError = "ScheduleTI : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSTCG30Per"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(txtSTCGAppRate.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)) Then
            strError = "ScheduleTI : STCG Applicate Rate should be equal to Total of STCG Applicate Rate Income of Schedule CGSetoff Losses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSTCGAppRate"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(txtLTCG10Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)) Then
            strError = "ScheduleTI : LTCG10Per should be equal to Total of LTCG10Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLTCG10Per"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(txtLTCG20Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)) Then
            strError = "ScheduleTI : LTCG20Per should be equal to Total of LTCG10Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLTCG20Per"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Other income is compared only when the other-sources total is positive, matching the
        ' gating used in the current-year checks.
        If (Val(txtOtherIncome.Text) <> Val(txtIncomeFrmOthSrc.Text)) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            strError = "ScheduleTI : Other InCome should be equal to OtherSource Income of Schedule OS"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtOtherIncome"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(txtIncSplRate.Text) <> Val(txtIncChrgAtSpecialRate.Text)) Then
            strError = "ScheduleTI : SpecialRate InCome should be equal to IncomeChargeable at SpecialRate of ScheduleOS"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtIncSplRate"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Race-horse income is compared only when its balance is positive.
        If (Val(txtRaceHorseIncome.Text) <> Val(txtBalanceRaceHorseIncome.Text)) And Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            strError = "ScheduleTI : Other RaceHorse InCome should be equal to Balance RaceHorse Income of Schedule OS"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtRaceHorseIncome"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Current-year losses must equal the sum of row 10, columns 2 to 4, of the current-year
        ' set-off sheet.
        If (Val(txtLossesOfCurrentYear.Text) <> Val(Val(sprCurrYearSetoff_Sheet1.Cells(10, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(10, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(10, 4).Value))) Then
            strError = "ScheduleTI : Lossess Of CurrentYear should be equal to Current Year Settoff of Schedule CYLA"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLossesOfCurrentYear"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Brought-forward losses set off must equal row 9, column 2 of the brought-forward set-off
        ' sheet.
        If (Val(txtBfLossesSetOff.Text) <> Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value)) Then
            strError = "ScheduleTI : Lossess Of BroughtForward should be equal to Brought Forward Year Settoff of Schedule BFLA"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtBfLossesSetOff"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The deduction total entered in the income details must equal the allowable total
        ' computed in the deduction schedule.
        If (Val(txtDeductionChapVIA.Text) <> Val(txtTotalDeductionAllowable.Text)) Then
            strError = "ScheduleTI : Deduction Of ChpVIA should be equal to Total Deduction of ScheduleDeduction"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtDeductionChapVIA"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Special-rate income must match the special-income total, and the chargeable total must
        ' match the schedule total; the second comparison runs again a little further down.
        If (Val(txtSplIncome.Text) <> Val(txtSIincTot.Text)) Then
            strError = "SCHEDULE TI : Schedule SI Total Income should be equal to PartB TI SrNo. 10"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSplIncome"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(txtSchSITotalIncome.Text) <> Val(txtSchdSITotal.Text)) Then
            strError = "SCHEDULE TI : Schedule SI Total income chargable to Tax should be equal to PartB TI SrNo. 13"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSchSITotalIncome"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        'Validation for Schedule Chap-VIA
        If (Val(txtOSbnksaving.Text) < Val(txt80TTAAllowable.Text)) Then
            ' A deduction larger than savings-bank interest is reported. For example, savings
            ' interest of 8000 with a claim of 10000 fails.
            strError = "Schedule Chap-VIA - Deduction u/s 80TTA is claimed by the assessee who doesn't have Bank saving interest income under the head income from other sources"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80TTAAllowable"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' With the late-filing return code, a positive amount in either of these two deduction
        ' boxes is reported.
        If ((Val(txt80QQBAllowable.Text) > 0 Or Val(txt80RRBAllowable.Text) > 0) And cboReturnCode.Text = "12-After due date-139(4)") Then
            strError = "Deduction u/s 80-IA, 80-IAB, 80-IAC, 80-IB, 80-IBA, 80-IC, 80-ID, 80-IE, 80JJA, 80JJAA, 80LA, 80P, 80PA, 80QQB and 80RRB is not available if return is submitted after due date."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80QQBAllowable"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        intCount = 0
        ' The three boxes together may not exceed 150000. For example, 100000 + 30000 + 25000 =
        ' 155000 fails, and an exact 150000 passes.
        If ((Val(txt80CAllowable.Text) + Val(txt80CCCAllowable.Text) + Val(txt80CCD1EmployeeAllowable.Text)) > 150000) Then
            strError = "Schedule Chap-VIA - Sum of deduction claimed u/s 80C, 80CCC & 80CCD (1) can not be more than 1,50,000"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80CAllowable"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Seven deduction boxes are checked for HUF status only. The three non-resident rules are
        ' nested inside this block, so they never run for individuals.
        If cboStatus.Text = "HUF" Then
            If (Val(txt80CCD1BAllowable.Text) > 0) Then
                strError = "Schedule Chap-VIA - Deduction u/s 80CCD (1B) is not allowed to HUF"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80CCD1BAllowable"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (Val(txt80EAllowable.Text) > 0) Then
                strError = "Schedule Chap-VIA - Deduction u/s 80E is claimed by HUF"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80EAllowable"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (Val(txt80EEAllowable.Text) > 0) Then
                strError = "Schedule Chap-VIA - Deduction u/s 80EE is claimed by HUF."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80EEAllowable"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (Val(txt80CCD2EmployerAllowable.Text) > 0) Then
                strError = "Schedule Chap-VIA - Deduction u/s 80CCD (2) is not allowed to HUF"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80CCD2EmployerAllowable"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If (Val(txt80CCD1EmployeeAllowable.Text) > 0) Then
                strError = "Schedule Chap-VIA - Deduction u/s 80CCD (1) is not applicable to HUF"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80CCD1EmployeeAllowable"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' This requires both HUF status and the exact text "Non-Resident"; a non-resident
            ' individual is not checked here.
            If cboResStatus.Text = "Non-Resident" And Val(txt80CCGAllowable.Text) > 0 Then
                strError = "Schedule Chap-VIA - Deduction u/s 80CCG is not allowed to Non-residents & HUF"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80CCGAllowable"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If cboResStatus.Text = "Non-Resident" And Val(txt80QQBAllowable.Text) > 0 Then
                strError = "Schedule Chap-VIA - Deduction u/s 80QQB is not applicable to Non-resident individuals & HUF"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80QQBAllowable"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If cboResStatus.Text = "Non-Resident" And Val(txt80RRBAllowable.Text) > 0 Then
                strError = "Schedule Chap-VIA - Deduction u/s 80RRB is not applicable to Non-resident Individuals &n HUF."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80RRBAllowable"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        End If
        ' With positive salary, the limit is 10% of txtSalaryIncome rounded to whole rupees. For
        ' example, a salary of 500000 gives a limit of 50000, so 50001 fails. Math.Round rounds
        ' halves to the even value.
        If Val(txtSalaryIncome.Text) > 0 And Val(txt80CCD1EmployeeAllowable.Text) > Math.Round(Val(txtSalaryIncome.Text) * 0.1, 0) Then
            strError = "Schedule Chap-VIA - Maximum amount that can be claimed for u/s 80CCD(1) for employees is 10% of Salary."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80CCD1EmployeeAllowable"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        ElseIf Val(txtSalaryIncome.Text) = 0 And Val(txt80CCD1EmployeeAllowable.Text) > Math.Round(Val(txtGrossTotalIncome.Text) * 0.2, 0) Then
            ' Only a salary of exactly zero selects the 20% limit on gross total income. For
            ' example, a gross total of 300000 allows 60000. A negative salary is checked by
            ' neither branch.
            strError = "Schedule Chap-VIA - Maximum amount that can be claimed for u/s 80CCD(1) for other than salaried employees is 20% of Gross Total Income."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80CCD1EmployeeAllowable"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Any 80TTA claim is reported when the total interest is zero, even if the savings
        ' comparison above already caught it.
        If Val(txtInterestIncome.Text) = 0 And Val(txt80TTAAllowable.Text) > 0 Then
            strError = "Schedule Chap-VIA - Deduction u/s 80TTA is claimed by the assessee who doesn't have interest income under the head income from other sources."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80TTAAllowable"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' This limit uses txtSalIncome, not the txtSalaryIncome box used for 80CCD(1). For
        ' example, 400000 allows 40000.
        If Val(txt80CCD2EmployerAllowable.Text) > Math.Round(Val(txtSalIncome.Text) * 0.1) Then
            strError = "Schedule Chap-VIA - In Schedule VIA deduction u/s 80CCD(2) cannot be more than 10% of Income chargeable under the head Salaries"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80CCD2EmployerAllowable"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' A positive 80CCG claim is reported once gross total income exceeds 1200000; exactly
        ' 1200000 passes.
        If Val(txtGrossTotalIncome.Text) > 1200000 And Val(txt80CCGAllowable.Text) > 0 Then
            strError = "Schedule Chap-VIA - Deduction u/s 80CCG is claimed by the assessee whose Gross Total Income is more than 12 Lakhs"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80CCGAllowable"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The limit is 25% of the balance total income, rounded. For example, 400000 allows
        ' 100000.
        If Val(txt80GGAllowable.Text) > Math.Round(Val(txtBalanceTotalIncome.Text) * 0.25) Then
            strError = "Schedule Chap-VIA - Maximum amount that can be claimed as deduction u/s 80GG is 25% of Total Income."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txt80GGAllowable"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' This repeats the chargeable-income comparison made above under SCHEDULE TI, so a
        ' mismatch is listed twice.
        If (Val(txtSchSITotalIncome.Text) <> Val(txtSchdSITotal.Text)) Then
            strError = "ScheduleTI : SchSI ToatlIncome should be equal to Total Income of ScheduleSI"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSchSITotalIncome"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Agricultural income in the income details must match the gross figure of the
        ' exempt-income schedule.
        If (Val(txtAgriIncome.Text) <> Val(txtGrossAgri.Text)) Then
            strError = "ScheduleTI : Agriculture Income should be equal to Gross Agriculture Income of ScheduleEI"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAgriIncome"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Losses carried forward must equal row 10, columns 2 to 6, of the carried-forward sheet
        ' added together.
        If (Val(txtLossesOfCrYear.Text) <> Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 5).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 6).Value)) Then
            strError = "ScheduleTI : Lossess Of CarriedForward should be equal to BroughtForward CarriedForward Lossess of ScheduleCFL"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLossesOfCrYear"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        '------------- Tax ------------------------------
        ' Schedule Tax Total Tax
        If (Val(txtSplRateTax.Text) <> Val(txtSITAXTotal.Text)) Then
            ' The tax figures are cross-checked against their schedules: special-rate tax against
            ' the special-income tax total, and the two reliefs against the foreign-tax totals.
            strError = "ScheduleTTI : Special Rate Tax should be equal to Tax Total of ScheduleSI"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSplRateTax"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Relief 90 is compared with the treaty-applicable total, and relief 91 after it with the
        ' non-treaty total.
        If ((Val(txtRelief90.Text)) <> (Val(txtTotIncDTAAppl.Text))) Then
            strError = "ScheduleTTI : Relief90 should be equal to TotalIncome of DTAA Applicable of ScheduleTR"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtRelief90"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If ((Val(txtRelief91.Text)) <> Val(txtTotIncDTANotAppl.Text)) Then
            strError = "ScheduleTTI : Relief91 should be equal to TotalIncome of DTAA Not Applicable of ScheduleTR"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtRelief91"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' These two comparisons repeat the TDS and advance-tax checks above, so each mismatch is
        ' reported twice with different wording.
        If (Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalAdvanceTax.Text)) Then
            strError = "ScheduleTTI : AdvanceTax / SA Tax Paid should be equal to Total AdvanceTax of ScheduleTaxPayment"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAdvTaxPaid"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If (Val(txtTDSPaid.Text) <> (Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text))) Then
            strError = "ScheduleTTI : TDS Paid should be equal to Toatl Amount Of TDS of ScheduleTDS16,ScheduleTDS16A,Schedule26QB"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtTDSPaid"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Tax payable on total income while txtTotal is zero is reported.
        If (Val(txtTotal.Text) = 0 And Val(txtTaxPayableOnTotalIncome.Text) > 0) Then
            strError = "Tax computation has been disclosed but Gross Total Income is nil."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtTotal"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Each bank-account row needs a fifth IFSC character of "0", a bank name and an account
        ' number. Unlike the refund IFSC, no length is checked.
        For iCounter As Short = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            ' Mid on a code shorter than five characters returns an empty string, so a blank IFSC
            ' in this sheet is reported.
            If Mid(sprSchBA_Sheet1.Cells(iCounter, 0).Text, 5, 1) <> "0" Then
                strError = "Please Provide IFSC in Schedule BA Row No. " & (iCounter + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchBA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSchBA_Sheet1.Cells(iCounter, 1).Text = "" Then
                strError = "Please Provide Bank Name in Schedule BA Row No. " & (iCounter + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchBA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSchBA_Sheet1.Cells(iCounter, 2).Text = "" Then
                strError = "Please Provide A/c No in Schedule BA Row No. " & (iCounter + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchBA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' Each foreign-income row needs an income head in column 3.
        For iCounter As Integer = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1

            If sprITR2SchdFSI_Sheet1.Cells(iCounter, 3).Text = "" Then
                strError = "Please select Income head in Schedule FSI Row No. " & (iCounter + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchdFSI"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' In VB And binds tighter than Or, so this is true exactly when one of the two sheets has
        ' rows and the other has none. Both empty or both filled pass.
        If sprITR2SchdFSI_Sheet1.NonEmptyRowCount = 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount = 0 Then
            strError = "FSI: If details of Schedule FSI is present then please provide details of Schedule TR or Vice-versa"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 15
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchdFSI"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If cboYNOutsideIndia.Text <> "Yes" And (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 _
            Or sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 _
            Or sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 _
            Or sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0) Then
            ' Any row in any of the seven foreign-asset sheets requires the foreign-asset combo to
            ' read "Yes"; the message is tied to that combo.
            strError = "Select Foreign Property Yes/No in Part B-TTI if fill Schedule FA."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboYNOutsideIndia"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Sheet A rows need columns 1 to 7 and 11 to 14; columns 8 to 10 are not checked.
        For iCounter As Short = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1
            If sprSchITR2FAA_Sheet1.Cells(iCounter, 1).Text = "" Then
                strError = "SCHEDULE FA A: Enter the Country Code in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(iCounter, 2).Text = "" Then
                strError = "SCHEDULE FA A: Enter the Bank Name in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(iCounter, 3).Text = "" Then
                strError = "SCHEDULE FA A: Enter the Address of Bank in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(iCounter, 4).Text = "" Then
                strError = "SCHEDULE FA A: Enter the Name mentioned in the account in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(iCounter, 5).Text = "" Then
                strError = "SCHEDULE FA A: Please select status from drop-down in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(iCounter, 6).Text = "" Then
                strError = "SCHEDULE FA A: Please enter the Account Number in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(iCounter, 7).Text = "" Then
                strError = "SCHEDULE FA A: Please enter Account Opening Date in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(iCounter, 11).Text = "" Then
                strError = "SCHEDULE FA A: Please enter the schedule where offered in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(iCounter, 12).Text = "" Then
                strError = "SCHEDULE FA A: Please enter the item number of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(iCounter, 13).Text = "" Then
                strError = "SCHEDULE FA A: Please enter the Zip code of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(iCounter, 14).Text = "" Then
                strError = "SCHEDULE FA A: Please enter the Swift code of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' Sheet B rows need columns 1, 3, 4, 5, 6, 9, 11, 12 and 13.
        For iCounter As Short = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAB_Sheet1.Cells(iCounter, 1).Text = "" Then
                strError = "SCHEDULE FA B: Enter the Country Code in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(iCounter, 3).Text = "" Then
                strError = "SCHEDULE FA B: Please enter the Name of the Entity in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(iCounter, 4).Text = "" Then
                strError = "SCHEDULE FA B: Please enter the Address of the Entity in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(iCounter, 5).Text = "" Then
                strError = "SCHEDULE FA B: Please enter the nature of interest in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(iCounter, 6).Text = "" Then
                strError = "SCHEDULE FA B: Please enter Holding Date in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(iCounter, 9).Text = "" Then
                strError = "SCHEDULE FA B: Please enter Nature of Income in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(iCounter, 11).Text = "" Then
                strError = "SCHEDULE FA B: Please enter the Schedule where offered in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(iCounter, 12).Text = "" Then
                strError = "SCHEDULE FA B: Please enter Item number of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(iCounter, 13).Text = "" Then
                strError = "SCHEDULE FA B: Please enter Zip Code of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' Sheet C rows need columns 1, 3, 4, 7, 9, 10 and 11.
        For iCounter As Short = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAC_Sheet1.Cells(iCounter, 1).Text = "" Then
                strError = "SCHEDULE FA C: Enter the Country Code in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(iCounter, 3).Text = "" Then
                strError = "SCHEDULE FA C: Please select Ownership from drop-down in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(iCounter, 4).Text = "" Then
                strError = "SCHEDULE FA C: Please enter Date of acquisition in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(iCounter, 7).Text = "" Then
                strError = "SCHEDULE FA C: Please enter the Nature of Income in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(iCounter, 9).Text = "" Then
                strError = "SCHEDULE FA C: Please enter the Schedule where offered in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(iCounter, 10).Text = "" Then
                strError = "SCHEDULE FA C: Please enter Item number of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(iCounter, 11).Text = "" Then
                strError = "SCHEDULE FA C: Please enter Zip code of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' Sheet D rows need columns 1, 2, 3, 4, 7, 9, 10 and 11.
        For iCounter As Short = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAD_Sheet1.Cells(iCounter, 1).Text = "" Then
                strError = "SCHEDULE FA D: Enter the Country Code in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(iCounter, 2).Text = "" Then
                strError = "SCHEDULE FA D: Please enter the Nature of Asset in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(iCounter, 3).Text = "" Then
                strError = "SCHEDULE FA D: Please select Ownership from drop-down in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(iCounter, 4).Text = "" Then
                strError = "SCHEDULE FA D: Please enter Date of acquisition in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(iCounter, 7).Text = "" Then
                strError = "SCHEDULE FA D: Please enter the Nature of Income in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(iCounter, 9).Text = "" Then
                strError = "SCHEDULE FA D: Please enter the Schedule where offered in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(iCounter, 10).Text = "" Then
                strError = "SCHEDULE FA D: Please enter Item number of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(iCounter, 11).Text = "" Then
                strError = "SCHEDULE FA D: Please enter zip code of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' Sheet E rows need columns 1, 2, 3, 5, 8, 9, 10, 11 and 12; column 1 here is an address,
        ' not a country code.
        For iCounter As Short = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAE_Sheet1.Cells(iCounter, 1).Text = "" Then
                strError = "SCHEDULE FA E: Please enter the Address of the Institution in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(iCounter, 2).Text = "" Then
                strError = "SCHEDULE FA E: Please enter the Name of the account holder in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(iCounter, 3).Text = "" Then
                strError = "SCHEDULE FA E: Please enter the Account Number in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(iCounter, 5).Text = "" Then
                strError = "SCHEDULE FA E: Please select an option from drop-down in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(iCounter, 8).Text = "" Then
                strError = "SCHEDULE FA E: Please enter the Schedule where offered in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(iCounter, 9).Text = "" Then
                strError = "SCHEDULE FA E: Please enter Item number of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(iCounter, 10).Text = "" Then
                strError = "SCHEDULE FA E: Select Country Name of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(iCounter, 11).Text = "" Then
                strError = "SCHEDULE FA E: Please Country Code of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(iCounter, 12).Text = "" Then
                strError = "SCHEDULE FA E: Please enter Zip code of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' Sheet F rows need columns 1 through 11 plus 14 and 15.
        For iCounter As Short = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 1).Text = "" Then
                strError = "SCHEDULE FA F: Enter the Country Code in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 2).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Name of the trust in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 3).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the address of the trust in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 4).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Name of other trustees in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 5).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the address of other trustees in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 6).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Name of Settlor in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 7).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the address of Settlor in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 8).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Name of Beneficiaries in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 9).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the address of Beneficiaries in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 10).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Date since position held in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 11).Text = "" Then
                strError = "SCHEDULE FA F: Please select an option from drop-down in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 14).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Schedule where offered in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(iCounter, 15).Text = "" Then
                strError = "SCHEDULE FA F: Please enter Item number of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' Sheet G rows need columns 1, 2, 3, 5, 6, 8, 9 and 10.
        For iCounter As Short = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAG_Sheet1.Cells(iCounter, 1).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the Country Code in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(iCounter, 2).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the name of person in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(iCounter, 3).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the address of person in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(iCounter, 5).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the Nature of income in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(iCounter, 6).Text = "" Then
                strError = "SCHEDULE FA G: PPlease select an option from drop-down in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(iCounter, 8).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the Schedule where offered in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(iCounter, 9).Text = "" Then
                strError = "SCHEDULE FA G: Please enter Item number of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(iCounter, 10).Text = "" Then
                strError = "SCHEDULE FA G: Please enter Zip Code of schedule in row No." & iCounter + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        'Validation for Schedule PTI
        For intCount = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            ' The Double intCount is the row counter in this loop, so its earlier totals are
            ' overwritten. The messages show intCount + 1 as the row number.
            If sprPTI_Sheet1.Cells(intCount, 0).Text = "" Then
                strError = "Schedule PTI : Please give the Business Name in Row No. " & intCount + 1 & ""
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprPTI"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The business PAN only needs exactly ten characters; ValidatePAN is not applied here.
            If Len(sprPTI_Sheet1.Cells(intCount, 1).Text) <> 10 Then
                strError = "Schedule PTI : Please give the PAN of Business in Row No. " & intCount + 1 & ""
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprPTI"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprPTI_Sheet1.Cells(intCount, 2).Text = "" Then
                strError = "Schedule PTI : Select the Income Head in Row No. " & intCount + 1 & ""
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprPTI"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' Only the two exact head texts require a section code in column 3; other heads leave
            ' it optional.
            If (sprPTI_Sheet1.Cells(intCount, 2).Text = "SectionBIncomeExmptDetails" Or sprPTI_Sheet1.Cells(intCount, 2).Text = "SectionCIncomeExmptDetails") And sprPTI_Sheet1.Cells(intCount, 3).Text = "" Then
                strError = "Schedule PTI : Give the Section Code in Row No. " & intCount + 1 & ""
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprPTI"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        'validation for totaltds16
        If sprTDS16_Sheet1.NonEmptyRowCount > 0 Then
            ' lngTDSAmount is a Long, so each addition of a Val result is converted back to a
            ' whole number and fractional amounts are rounded at every step.
            Dim lngTDSAmount As Long = 0
            Dim dblSalaryAmount As Double = 0
            For recCount As Short = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
                lngTDSAmount = lngTDSAmount + (Val(sprTDS16_Sheet1.Cells(recCount, 2).Value))

            Next
            ' The salary side adds columns 7 to 10 of every salary row to txtSalIncome before the
            ' comparison.
            For recCount As Short = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
                dblSalaryAmount = dblSalaryAmount + Val(sprSalary_Sheet1.Cells(recCount, 7).Value) + Val(sprSalary_Sheet1.Cells(recCount, 8).Value) + Val(sprSalary_Sheet1.Cells(recCount, 9).Value) + Val(sprSalary_Sheet1.Cells(recCount, 10).Value)
            Next
            ' Salary is reported when it falls below the TDS salary total minus 10% of it. For
            ' example, TDS rows totalling 600000 give a threshold of 540000. A salary income of
            ' 500000 plus 30000 from the salary columns is 530000 and fails.
            If (Val(txtSalIncome.Text) + dblSalaryAmount) < lngTDSAmount - Math.Round(lngTDSAmount * 0.1, 0) Then
                strError = "Amount of salary disclosed in ""Income details/Part BTI"" (" & txtSalIncome.Text & ") is less than 90% of Salary reported in Schedule TDS1. (" & lngTDSAmount.ToString & ") . Note : If you have imported TDS from 26AS then in 26AS it is the Amount Paid and Not the Income Chargeable under head salary for this user are requested to give Income Chargeable under the head Salary as per Form 16 received from employer in Schedule TDS1 - TDS On Salary (Form 16 Details)."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                ' Column 1's Tag is set to an empty string here, so this row names no control or
                ' sheet.
                sprValidation_Sheet1.Cells(intRow, 1).Tag = ""

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
                ' The prompt appears only when salary income is positive and the TDS sheet has
                ' exactly one row. It runs in the middle of validation, before the remaining
                ' checks.
                If Val(txtSalIncome.Text) > 0 And sprTDS16_Sheet1.NonEmptyRowCount = 1 Then
                    If MsgBox(strError & " .Do you want to put Salary Income in Schedule Salary TDS " & "'Income chargeable under the head Salaries'", vbYesNo) = vbYes Then
                        ' Answering Yes writes salary income into the first TDS row's income cell.
                        ' The message already recorded stays in place and no check is run again,
                        ' so this run still ends as failed.
                        sprTDS16_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
                    End If
                End If

            End If
        End If
        ' Rows in the immovable-asset sheet require the flag combo to read exactly "Yes".
        If sprImmovableAsset_Sheet1.NonEmptyRowCount > 0 And cboImmovableFlag.Text <> "Yes" Then
            strError = "Schedule AL : If have immovable property then select 'Yes' in 'Do you own any immovable asset'"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 17
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboImmovableFlag"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1

        End If

        ' Each immovable-asset row is checked for its description, address parts, state, country
        ' and PIN.
        For iCount As Short = 0 To sprImmovableAsset_Sheet1.NonEmptyRowCount - 1

            ' A blank description or one longer than 25 characters is reported; exactly 25
            ' characters pass.
            If sprImmovableAsset_Sheet1.Cells(iCount, 0).Text = "" Or Len(sprImmovableAsset_Sheet1.Cells(iCount, 0).Text) > 25 Then
                strError = "Schedule AL : Description should not be blank or less than 25 Character in Row No. " & iCount + 1 & ""
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprImmovableAsset"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprImmovableAsset_Sheet1.Cells(iCount, 1).Text = "" Then
                strError = "Schedule AL : Flat/ Door/ Block No. in Row No. " & iCount + 1 & ""
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprImmovableAsset"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprImmovableAsset_Sheet1.Cells(iCount, 4).Text = "" Then
                strError = "Schedule AL : Area/ Locality in Row No. " & iCount + 1 & ""
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprImmovableAsset"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprImmovableAsset_Sheet1.Cells(iCount, 5).Text = "" Then
                strError = "Schedule AL : Town/ City/ District in Row No. " & iCount + 1 & ""
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprImmovableAsset"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprImmovableAsset_Sheet1.Cells(iCount, 6).Text = "" Then
                strError = "Schedule AL : State in Row No. " & iCount + 1 & ""
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprImmovableAsset"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprImmovableAsset_Sheet1.Cells(iCount, 7).Text = "" Then
                strError = "Schedule AL : Country in Row No. " & iCount + 1 & ""
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprImmovableAsset"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The PIN must be exactly six characters; both shorter and longer values are reported.
            If Len(sprImmovableAsset_Sheet1.Cells(iCount, 8).Text) <> 6 Then
                strError = "Schedule AL : PIN code in Row No. " & iCount + 1 & ""
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprImmovableAsset"

                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' A positive value in row 10, column 4 that is smaller than row 11, column 4 is reported;
        ' zero or blank in row 10 skips the check.
        If Val(sprLTCG_Sheet1.Cells(10, 4).Value) < Val(sprLTCG_Sheet1.Cells(11, 4).Value) And Val(sprLTCG_Sheet1.Cells(10, 4).Value) > 0 Then
            strError = "Schedule CG LTCG : Deduction in Sr.No. 1d should be less than 1c."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprImmovableAsset"

            WriteErrorFile(intRow, strError)
            intRow = intRow + 1

        End If

        ' Success is judged from the validation sheet's non-empty rows, not from intRow, so the
        ' outcome depends on what the calls above leave in that sheet.
        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then
            blnValidate = False
        End If
        ' A clean run with intButton 0 shows a success message and calls ComputationDetails,
        ' without any XML validation.
        If blnValidate = True And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ComputationDetails()
        ElseIf blnValidate = False And intButton = 1 Then
            ' Errors with intButton 1 still report the file at filePath as produced. The tab
            ' control then jumps to the page at index 18.
            MsgBox("XML file Generated in " & filePath & " but Error found During Validation.", MsgBoxStyle.Critical)
            TabControl1.SelectTab(18)
        Else
            ' This branch is reached for a clean run with intButton 1, for errors with intButton
            ' 0, and for any other intButton value. Only the first of these validates XML.
            If blnValidate = True And intButton = 1 Then
                Dim objXMLValidation As New XMLValidation
                ' ITRSelection receives "2" and filePath, and ComputationDetails runs before
                ' txtTaxPayable is read below.
                objXMLValidation.ITRSelection("2", filePath)
                ComputationDetails()
                ' A positive tax payable gets a critical-style warning to confirm the payment
                ' details; zero or negative gets an information message.
                If Val(txtTaxPayable.Text) > 0 Then
                    MsgBox("XML File is a valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & vbCrLf & "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical)
                Else
                    MsgBox("XML File Genarated is a Valid XML File." & vbCrLf & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information)
                End If
                ' The acknowledgement click handler is called directly, with Nothing for sender
                ' and arguments, only when blnNonAck is False.
                If blnNonAck = False Then
                    PicNonEReturnAckno_Click(Nothing, Nothing)
                End If

            Else
                ' Errors with intButton 0, and any intButton other than 0 or 1, end here by
                ' switching to the tab page at index 18, with no message box.
                TabControl1.SelectTab(18)
            End If
        End If
    End Sub
End Class
