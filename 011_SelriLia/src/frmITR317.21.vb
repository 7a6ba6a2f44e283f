' Validates a tax-return form held on this Windows form by running a long, fixed sequence of
' checks over its text boxes, combo boxes and spreadsheet cells. Each failed check stores a
' numeric Tag in column 0 and a control or sheet name in column 1 of the next row of
' sprValidation_Sheet1, then passes that row index and a message to WriteErrorFile. The pintRow
' counter is the only state the checks share, and it must be advanced after every recorded error
' so that no two messages share a row. Many checks compare a summary box against a total found at
' a fixed row and column of another sheet, so moving a row in any of those sheets changes what
' gets compared. After all checks, the form counts as valid only when the validation sheet has no
' non-empty row. intButton then chooses between a success message, schema validation with
' ComputationDetails and the background worker, or a switch to tab 27.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intButton selects the ending. With 0, a clean result shows a message and runs
    ''' ComputationDetails. With 1, the XML outcome is reported and, when clean, SchemaValidation,
    ''' ComputationDetails and the background worker run in that order. Any other value ends in the
    ''' final Else and switches to tab 27 whatever the result. The Sub returns nothing, so callers
    ''' see the outcome only through message boxes, the tab switch and the rows left in
    ''' sprValidation_Sheet1.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal intButton As Int16)
        ' Column 0 of the validation sheet holds a numeric Tag per error. The values used below
        ' range from 0 to 26, and each block of related checks uses one value.
        Const cColSr As Integer = 0
        ' Column 1 of the validation sheet holds, as its Tag, the name of the control or sheet the
        ' error refers to. The name is stored as a string, not as a control reference.
        Const cColField As Integer = 1
        ' Starts True and is changed in one place only: the NonEmptyRowCount test after the last
        ' check. No individual check sets it directly.
        Dim IsValid As Boolean = True
        ' One message variable is reused by every check. It is overwritten before each
        ' WriteErrorFile call, so it always holds the most recent error text.
        Dim strError As String
        ' Index of the next free row in the validation sheet. Every recorded error uses this row
        ' and then increments it, so the final value equals the number of errors recorded in this
        ' run.
        Dim pintRow As Integer
        Dim i As Integer
        ' Shared accumulator for several independent sums (Chapter VI-A rows, OS other rows, the
        ' P&L detail sheets and BP1). Each use resets it to 0 first, so one sum never leaks into
        ' the next.
        Dim dblTotal As Double

        ' CLEARING THE TEMPORARY SHEETS
        With Me.sprValidation_Sheet1
            ' Clears the previous run's results from the whole current extent of the validation
            ' sheet. Without this, rows left from an earlier validation would still count in the
            ' final NonEmptyRowCount test.
            .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
        End With

        ''Start validation 
        sprValidation_Sheet1.RowCount = 50
        ' The sheet is resized to 50 rows and 2 columns, one column for each constant declared
        ' above.
        sprValidation_Sheet1.ColumnCount = 2
        ' Checks start writing at row 0. The count of errors recorded equals pintRow at the end.
        pintRow = 0

        'PART A Personal Information
        'Last Name/Surname
        If txtLastName.Text = "" Then
            ' Every failed check follows the same four steps: set the message, tag column 0 and
            ' column 1 of row pintRow, call WriteErrorFile with that row, and then increment. The
            ' Tags must be set before the increment; otherwise they would land on the next error's
            ' row.
            strError = "PERSONAL INFORMATION : Last Name or Surname is mandatory."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtLastName"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'PAN
        If txtPAN.Text = "" Then
            ' An empty PAN is reported here. The format check below still runs on the same empty
            ' text.
            strError = "PERSONAL INFORMATION : PAN of Assessee is mandatory."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtPAN"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        ' An error is raised only when ValidatePAN rejects the text and its fourth character is
        ' neither P nor H. A value that ValidatePAN rejects but whose fourth character is P
        ' therefore passes. Mid returns an empty string for text shorter than four characters,
        ' which matches neither letter. So if ValidatePAN also rejects an empty string, a blank
        ' PAN yields both this message and the one above.
        If ValidatePAN(txtPAN.Text) = False And Mid(txtPAN.Text, 4, 1) <> "P" And Mid(txtPAN.Text, 4, 1) <> "H" Then
            strError = "PERSONAL INFORMATION : Check the PAN of Assessee."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtPAN"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        ''Validation for Date of Birth
        If IsDate(mskDOB.Text) = False Then
            ' IsDate is applied to the masked text. An empty or partly typed mask is not a valid
            ' date, so both cases are reported here with the "mandatory" message.
            strError = "PERSONAL INFORMATION : Date of Birth is mandatory."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "mskDOB"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        ElseIf IsDate(mskDOB.Text) = False Then
            strError = "PERSONAL INFORMATION : Invalid Date of Birth."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "mskDOB"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If cboStatus.Text = "" Then
            ' The status combo is tested only for empty text. Which value was chosen matters to
            ' the later Aadhaar and Gender checks.
            strError = "PERSONAL INFORMATION : select Status of PAN, Select 'I' for Individual or 'H' for HUF."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboStatus"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Flat/Door/Block No
        If txtAddress1.Text = "" Then
            ' The address, city, country and state checks in this group test only for an exactly
            ' empty string. Text made only of spaces is not equal to "" and passes.
            strError = "PERSONAL INFORMATION : Flat / Door / Block number are mandatory."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtAddress1"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Area/Locality
        If txtAddress4.Text = "" Then
            strError = "PERSONAL INFORMATION : Area / Locality are mandatory."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtAddress4"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'City/Town/District
        If txtCity.Text = "" Then
            strError = "PERSONAL INFORMATION : Town/City/District are mandatory."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtCity"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Country
        If cboCountry.Text = "" Then
            strError = "PERSONAL INFORMATION : Enter Country. Should not be left blank"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboCountry"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'State
        If cboState.Text = "" Then
            strError = "PERSONAL INFORMATION : Select the State from the list provided. NRI can select Other from the list."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboState"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If Len(txtPIN.Text) < 6 Then
            ' Only length is tested: fewer than 6 characters fails, while 6 or more passes
            ' whatever the characters are. For example, a 5-character entry is reported and a
            ' 7-character entry is not.
            strError = "PERSONAL INFORMATION : Enter 6 digit pincode. (NRI can enter 999999)."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtPIN"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Aadhar ID/No
        If txtAadharId.Text = "" And txtAadharNo.Text = "" And cboStatus.Text = "Individual" And cboResStatus.Text = "Resident" Then
            ' Reported only when all four conditions hold: both Aadhaar boxes are empty, the
            ' status text is exactly "Individual", and the residential status is exactly
            ' "Resident". Any other status or residential status skips this check.
            strError = "Part A Personal Information  --  Enter 28 digit Aadhaar Enrolment Id or 12 digit Aadhar No."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtAadharId"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        ''Employer Category
        If cboEmployerCategory.Text = "" Then
            ' The employer category combo is tested only for being empty, for every status
            ' including HUF.
            strError = "PERSONAL INFORMATION : Select Employer Category from the list provided. For HUF select NA for Employer category."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboEmployerCategory"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Gender
        If cboSex.Text = "" And cboStatus.Text.StartsWith("IND") Then
            ' Gender is required only when the status text starts with the characters IND.
            ' String.StartsWith with a single argument is case-sensitive, so the status text must
            ' begin with those upper-case letters for this check to apply.
            strError = "PERSONAL INFORMATION : Please enter Gender."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboSex"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Mobile
        If Len(txtMobileNo1.Text) <> 10 Then
            ' Exactly 10 characters are required. Both 9 and 11 characters are reported, and the
            ' content is not checked for digits.
            strError = "PERSONAL INFORMATION : Please enter 10 digit Mobile No."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtMobileNo1"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Email
        If txtEmail1.Text = "" Then
            ' Only emptiness is tested. The address format is not examined here.
            strError = "PERSONAL INFORMATION : Provide correct e-Mail ID. This is mandatory because Acknowledgement will be mailed to Assessee on this e-Mail ID after e-Filing"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtEmail1"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Nature of Business
        Dim StrText As String
        Dim i1 As Integer
        Dim blnProfession As Boolean
        Dim blnNonProfession As Boolean
        ' First pass over the business activity rows. It reports empty codes and also sets the two
        ' flags used by the 44AD and 44ADA checks that follow. NonEmptyRowCount bounds the loop,
        ' so an empty sheet leaves both flags False.
        For i1 = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            If sprBusinessActivity_Sheet1.Cells(i1, 0).Text = "" Then
                ' The row number in the message is i1 + 1, so the first sheet row is shown as row
                ' 1.
                strError = "NATURE OF BUSINESS: Please select Business Code in row no" & CStr(i1 + 1)
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprBusinessActivity"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            'If Code starts from '06' then it is a profession.
            If sprBusinessActivity_Sheet1.Cells(i1, 0).Text.StartsWith("06") Then
                ' A code beginning with "06" marks at least one profession row. The flag stays
                ' True for the rest of the method once set.
                blnProfession = True
            Else
                ' Any other code, including an empty one, marks a non-profession row. For example,
                ' rows "0601" and "0102" set both flags, while a single "0601" row sets only
                ' blnProfession.
                blnNonProfession = True
            End If

        Next i1
        'Deemd faild validation check

        If Val(sprSchBP_Sheet1.Cells(56, 5).Value) > 0 And blnProfession = False Then
            ' Raised when Schedule BP cell (56, 5) is positive and no business row began with
            ' "06". That includes the case where the business sheet is empty.
            strError = "NATURE OF BUSINESS: The provisions of Section 44ADA is applicable only to Professionals with nature of business codes of 0601 to 0607. "
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprBusinessActivity"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Deemed and intraday validation check
        'If Deemed is opted and business code is selected of Profession then intraday should be Null
        If blnNonProfession = False And Val(sprSchBP_Sheet1.Cells(55, 5).Value) > 0 _
                   And Val(sprPLAccount_Sheet1.Cells(56, 5).Value) = 0 _
                   And Val(sprPLAccount_Sheet1.Cells(7, 6).Value) + Val(sprPLAccount_Sheet1.Cells(142, 6).Value) = 0 Then

            ' Reached when no non-profession row was seen, Schedule BP cell (55, 5) is positive,
            ' P&L cell (56, 5) is zero, and P&L cells (7, 6) and (142, 6) sum to zero. No
            ' non-profession row means every code began with "06" or there were no rows. The Tag
            ' is 3 and the field is sprPLAccount, unlike the business checks above, which use Tag
            ' 1.
            strError = "Schedule BP: Opted Deemed Sec 44AD and Nature of Business code for Profession selected."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 3
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPLAccount"
            WriteErrorFile(pintRow, strError)
            pintRow += 1

        End If

        If sprBusinessActivity_Sheet1.NonEmptyRowCount = 1 And Val(sprSchBP_Sheet1.Cells(55, 5).Value) > 0 Then
            ' Applies only when exactly one business row exists and Schedule BP cell (55, 5) is
            ' positive. It then rejects a code starting with "03" or with "3".
            If sprBusinessActivity_Sheet1.Cells(0, 0).Text.StartsWith("03") Or _
                sprBusinessActivity_Sheet1.Cells(0, 0).Text.StartsWith("3") Then
                ' The offending code is embedded in the message so the user can see which entry
                ' triggered it.
                strError = "NATURE OF BUSINESS: " & "Selected Code is " + sprBusinessActivity_Sheet1.Cells(0, 0).Text + " not applicable in case of 44AD."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprBusinessActivity"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        End If

        'Return code validation
        If cboReturnCode.Text = "" Then
            ' The return code combo is tested only for being empty. Its exact text is used again
            ' in the Original/Revised check below.
            strError = "FILING STATUS : Select the Return code for return file u/s. Usually would be 11 for return filed u/s 139(1). "
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboReturnCode"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Return Type validations
        If cboReturnType.Text = "" Then
            ' Empty return type is reported here. The two checks after this one rely on its exact
            ' text.
            strError = "FILING STATUS : Please select the Return Type"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboReturnType"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If cboReturnType.Text = "Original" And cboReturnCode.Text = "17-Revised Return-139(5)" Then
            ' Both combos must match these exact strings for the error to fire. A return code with
            ' any other wording does not trigger it.
            strError = "FILING STATUS : Return type in Income Details cannot be original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboReturnType"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If cboReturnType.Text = "Revised" And IsDate(mskRetDate.Text) = False Then
            ' A Revised return needs a parseable original filing date. An empty or partly typed
            ' mask fails IsDate and is reported.
            strError = "FILING STATUS : Enter the date of filing of original Return in case of Revised return."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboReturnType"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Validate Residential Status
        If cboResStatus.Text = "" Then
            ' Only emptiness is tested. The exact text "Resident" is what the Aadhaar check above
            ' depends on.
            strError = "FILING STATUS : Select the Residential Status."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboResStatus"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) <> Val(sprBalanceSheet_Sheet1.Cells(81, 6).Value) Then
            ' Balance sheet cells (23, 6) and (81, 6) must be equal after Val. For example, 100000
            ' against 99999 is reported, with both figures in the message.
            strError = "Balance Sheet :Source of Fund" & "= Rs." & Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value).ToString _
                & " should be equal to Total Application Of Funds" & "= Rs." & Val(sprBalanceSheet_Sheet1.Cells(81, 6).Value).ToString
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 2
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprBalanceSheet"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Representative Assessee Name
        If rdoYes.Checked = True Then
            'Name/Address of Representative Assessee
            If txtReprName.Text = "" Then
                ' The three representative-assessee checks run only when rdoYes is checked.
                ' Otherwise these fields are ignored whatever they contain.
                strError = "FILING STATUS : Name of Representative Assessee should not be blank."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtReprName"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            'address of representative Assessee
            If txtReprAddress.Text = "" Then
                strError = "FILING STATUS : Address of Representative Assessee should not be blank"
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtReprAddress"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            'ValidatePAN of Representative Assessee
            If ValidatePAN(mskReprPAN.Text) = False And mskReprPAN.Text <> "" Then
                ' An empty representative PAN is allowed. Only non-empty text is passed to
                ' ValidatePAN.
                strError = "FILING STATUS : Check the PAN of Representative Assessee"
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "mskReprPAN"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        End If

        'Audit Information
        If cboSec44AAYesNo.Text = "" Then
            ' The 44AA and 44AB combos are each tested only for being empty. The detailed auditor
            ' fields depend on cboAccountant below, not on these combos.
            strError = "AUDIT INFORMATION : Please select whether you are liable to maintain accounts as per section 44AA."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboSec44AAYesNo"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If cboSec44ABabYesNo.Text = "" Then
            ' Empty text is reported here. This combo's value is not referred to again in this
            ' method.
            strError = "AUDIT INFORMATION : Please select whether you are liable for audit under section 44AB."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboSec44ABabYesNo"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If cboAccountant.Text = "Yes" Then

            If txtAuditorName.Text = "" Then
                ' The five auditor checks in this branch run only when cboAccountant reads exactly
                ' "Yes".
                strError = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor Name."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtAuditorName"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            ' The membership number must be exactly 6 characters. Both shorter and longer values
            ' are reported.
            If Len(txtAuditorMembershipNo.Text) <> 6 Then
                strError = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor Membership No."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtAuditorMembershipNo"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If txtAuditorNameProprietorshipFirm.Text = "" Then
                strError = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor ProprietorshipFirm Name."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtAuditorNameProprietorshipFirm"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            ' Only presence of the auditor PAN is tested. ValidatePAN is not applied to it.
            If mskAuditorPAN.Text = "" Then
                strError = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor PAN No."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "mskAuditorPAN"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            ' An unfilled date mask shows as "  /  /", so only that exact text is reported. A
            ' partly filled date does not match this text and passes.
            If mskDateofAuditReport1.Text = "  /  /" Then
                strError = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Audited Date."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "mskDateofAuditReport1"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            ' Same blank-mask comparison as the audit date above, applied to the furnishing date.
            If mskFurnishingDate.Text = "  /  /" Then
                strError = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Date of furnishing of the audit Report."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "mskFurnishingDate"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

        ElseIf (cboAccountant.Text = "No" Or cboAccountant.Text = "") And txtAuditorName.Text <> "" Then
            ' Reached when cboAccountant is "No" or empty and an auditor name was still entered.
            ' The Tag points to cboAccountant rather than to the name box.
            strError = "AUDIT INFORMATION : You have entered Auditor Name and Account have been audited by an Accountant selected No."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboAccountant"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If Val(sprITR2Sch5A_Sheet1.Cells(7, 2).Value) > 0 And cboCivilCode.Text = "No" Then
            ' Raised when Schedule 5A cell (7, 2) is positive and cboCivilCode reads "No".
            strError = "Information regarding apportionment of income between spouses governed by Portuguese Civil Code Please Select Yes/No."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 0
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "cboCivilCode"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Nature of Business validation summary sheet
        If sprBusinessActivity_Sheet1.NonEmptyRowCount = 0 Then
            ' An empty business activity sheet produces one summary error. Otherwise each row is
            ' checked in the loop below.
            strError = "NATURE OF BUSINESS : Fill the Nature of Business Details (Code, Description and Trade Name)."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprBusinessActivity_Sheet1"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        Else
            For i = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1

                ' Second pass over the same rows as the first loop. Any code whose length is not 4
                ' is reported, so an empty code is reported both here and in the first loop.
                If Len(sprBusinessActivity_Sheet1.Cells(i, 0).Text) <> 4 Then
                    strError = "NATURE OF BUSINESS : Select proper code from list in Sr. No " + CStr(i + 1) + " of Nature of business"
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprBusinessActivity"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If

                If sprBusinessActivity_Sheet1.Cells(i, 1).Text = "" Then
                    ' Column 1 holds the trade name and is tested only for empty text.
                    strError = "NATURE OF BUSINESS : Provide the Trade Name in Sr. No " + CStr(i + 1) + " of Nature of business"
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 1
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprBusinessActivity"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If
            Next
        End If
        'end 

        'Income details (TI Schedule)

        'Salary Income
        If Val(txtSalIncome.Text) <> Val(txtSalaryIncome.Text) Then
            ' Salary in Income details must equal the Schedule S total. There is no positive-value
            ' guard, so two zero values pass and any difference fails.
            strError = "SCHEDULE TI : Salary Income should be equal to Total of SalaryIncome of Schedule Salary "
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtSalIncome"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'House Property Income
        If Val(txtHPIncome.Text) <> Val(txtHousePropIncome.Text) And Val(txtHousePropIncome.Text) > 0 Then
            ' Checked only when the Schedule HP total is positive. For example, txtHPIncome 0
            ' against a Schedule HP total of -5000 is skipped here. A negative HP total is instead
            ' compared with Schedule CYLA further down.
            strError = "SCHEDULE TI : HP Income should be equal to Total of HousePropert Income of ScheduleHP "
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtHPIncome"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Income from Business Profession

        If Val(txtPGFromBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(67, 5).Value) And Val(txtPGFromBusiness.Text) > 0 Then
            ' The guard uses the Income details figure, not the Schedule BP cell. A positive
            ' txtPGFromBusiness must equal BP cell (67, 5), and a zero or negative one skips the
            ' check.
            strError = "SCHEDULE TI : Bussiness Income should be equal to Total of Business Income of Schedule BP "
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtPGFromBusiness"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Speculative Income from business and profession
        If Val(txtPFFromSpeculativeBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(72, 5).Value) And Val(sprSchBP_Sheet1.Cells(67, 5).Value) >= 0 And Val(sprSchBP_Sheet1.Cells(72, 5).Value) >= 0 Then
            ' The first branch applies when BP cells (67, 5) and (72, 5) are both zero or
            ' positive, and compares with BP cell (72, 5). When (67, 5) is negative and (72, 5) is
            ' not, the ElseIf compares with set-off sheet cell (4, 4) instead. When (72, 5) is
            ' negative, neither branch runs.
            strError = "SCHEDULE TI : Speculative Bussiness Income should be equal to Total of Speculative Business Income of Schedule BP "
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        ElseIf Val(txtPFFromSpeculativeBusiness.Text) <> Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) And Val(sprSchBP_Sheet1.Cells(67, 5).Value) < 0 And Val(sprSchBP_Sheet1.Cells(72, 5).Value) >= 0 Then
            strError = "SCHEDULE TI : Speculative Bussiness Income should be equal to Total of Speculative Business Income of Schedule BP after Set Off "
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Specified Business Income
        If Val(txtPFFromSpecifiedBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(79, 5).Value) And Val(sprSchBP_Sheet1.Cells(79, 5).Value) > 0 And Val(sprSchBP_Sheet1.Cells(67, 5).Value) >= 0 Then
            ' The first branch needs BP cell (79, 5) to be positive and BP cell (67, 5) to be zero
            ' or positive.
            strError = "SCHEDULE TI : Specified Bussiness Income should be equal to Total of Specified Business Income of Schedule BP "
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        ElseIf Val(txtPFFromSpecifiedBusiness.Text) <> Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) Then
            strError = "SCHEDULE TI : Specified Bussiness Income should be equal to Total of Specified Business Income of ScheduleBP after Set Off "
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Short Term Taxable long term equity or Derivative umt@15%
        If Val(txtSTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ' The five capital-gain boxes map to column 8 of the CG set-off sheet: rows 1 and 2
            ' for STCG at 15% and 30%, row 3 for STCG at applicable rate, and rows 4 and 5 for
            ' LTCG at 10% and 20%. The Schedule CYLA checks further down compare with the same
            ' five cells.
            strError = "SCHEDULE TI : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtSTCG15Per"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Short Term Taxable long term equity or Derivative umt@30%
        If Val(txtSTCG30Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            strError = "SCHEDULE TI : STCG @30Per should be equal to Total of STCG30Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtSTCG30Per"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'STCG and other asset @app rate
        If Val(txtSTCGAppRate.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            strError = "SCHEDULE TI : STCG@Applicable Rate should be equal to Total of STCG@Applicable Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtSTCGAppRate"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Long Term Taxable/Lond Term Capital gain and bonds@10%
        If Val(txtLTCG10Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            strError = "SCHEDULE TI : LTCG@10Per should be equal to Total of LTCG@10Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtLTCG10Per"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Long Term Taxable/Lond Term Capital gain and bonds@20%
        If Val(txtLTCG20Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            strError = "SCHEDULE TI : LTCG@20Per should be equal to Total of LTCG@20Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtLTCG20Per"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Other Sources
        If Val(txtOtherIncome.Text) <> Val(txtIncomeFrmOthSrc.Text) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            ' Compared only when the Schedule OS figure is positive. A zero or negative
            ' other-source total skips this check.
            strError = "SCHEDULE TI : Other Income should be equal to OtherSource Income of Schedule OS"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtOtherIncome"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Special Rates
        If Val(txtIncSplRate.Text) <> Val(txtIncChrgAtSpecialRate.Text) Then
            ' The special-rate income box must equal the Schedule OS figure, with no guard, so two
            ' zero values pass.
            strError = "SCHEDULE TI : Special Rate InCome should be equal to IncomeChargeable at SpecialRate of Schedule OS"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtIncSplRate"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Race horse Income
        If Val(txtRaceHorseIncome.Text) <> Val(txtBalanceRaceHorseIncome.Text) And Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            ' Compared only when the balance race-horse income is positive.
            strError = "SCHEDULE TI : Other Race Horse Income should be equal to Balance Race Horse Income of Schedule OS."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtRaceHorseIncome"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Losses of Current Years
        If Val(txtLossesOfCurrentYear.Text) <> Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value + sprCurrYearSetoff_Sheet1.Cells(13, 3).Value + sprCurrYearSetoff_Sheet1.Cells(13, 4).Value) Then
            strError = "SCHEDULE TI : Lossess Of Current Year should be equal to Current Year Settoff of Schedule CYLA."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtLossesOfCurrentYear"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Losses of Brough Forward
        If Val(txtBfLossesSetOff.Text) <> Val(sprSetoffBfLosses_Sheet1.Cells(12, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 4).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 5).Value) Then
            ' The four BFLA cells in row 12, columns 2 to 5, are converted one by one with Val and
            ' then summed.
            strError = "SCHEDULE TI : Lossess Of Brought Forward should be equal to Brought Forward Year Settoff of Schedule BFLA"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtBfLossesSetOff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'SchSI Total Income
        If Val(txtSchSITotalIncome.Text) <> Val(txtSchdSITotal.Text) Then
            strError = "SCHEDULE TI : SchSI Total Income should be equal to Total Income of Schedule SI"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtSchSITotalIncome"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Deduction u/s 10A/10AA
        If Val(txtDeduction10A.Text) <> Val(txtTotalSch10A.Text) + Val(txtTotalSch10AA.Text) Then
            ' The 10A and 10AA totals are added together before comparing. For example, 3000 and
            ' 2000 require the deduction box to read 5000.
            strError = "SCHEDULE TI : Deduction u/s 10A/10AA should be equal to Total Income of Schedule10A/10AA"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtDeduction10A"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Deduction u/s Chapter VI-A
        If Val(txtDeductionChapVIA.Text) <> Val(txtTotalDeductionAllowable.Text) Then
            ' Compares the Chapter VI-A figure in Income details with the allowable total. The
            ' loop below separately checks the detailed deduction rows against the same total.
            strError = "SCHEDULE TI : Deduction u/s Chapter VI-A should be equal to Total Income of Schedule VI-A"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtDeductionChapVIA"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        dblTotal = 0
        ' Sums column 2 of every deduction row into dblTotal and, in the same pass, checks that
        ' each 80D row has its column-3 details selected.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            dblTotal = dblTotal + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
            ' Column 3 of an 80D row is compared directly with an empty string, without Val or
            ' Text.
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80D" And sprDeduction_Sheet1.Cells(i, 3).Value = "" Then
                strError = "Chapter VIA : Select 80D details in Row No." + (i + 1).ToString()
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 20
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtDeductionChapVIA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        ' Only a shortfall is reported. For example, rows of 20000 and 5000 against an allowable
        ' 30000 fail, while an allowable 25000 or less passes. A row total above the allowable
        ' figure is not reported here.
        If dblTotal < Val(txtTotalDeductionAllowable.Text) Then
            strError = "SCHEDULE TI : Deduction u/s Chapter VI-A, Total should be equal to Total of sheet"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 20
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtDeductionChapVIA"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If
        'End

        'Agriculture Income
        If Val(txtAgriIncome.Text) <> Val(txtGrossAgri.Text) Then
            ' Agricultural income must equal the gross figure, with no guard, so two zero values
            ' pass.
            strError = "SCHEDULE TI : Agriculture Income should be equal to Gross Agriculture Income of ScheduleEI"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtAgriIncome"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Losses of Carried Forward
        If Val(txtLossesOfCrYear.Text) <> Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value + sprBfCfLosses_Sheet1.Cells(10, 3).Value + sprBfCfLosses_Sheet1.Cells(10, 4).Value + sprBfCfLosses_Sheet1.Cells(10, 5).Value + sprBfCfLosses_Sheet1.Cells(10, 6).Value + sprBfCfLosses_Sheet1.Cells(10, 7).Value + sprBfCfLosses_Sheet1.Cells(10, 8).Value) Then
            ' Seven cells in row 10, columns 2 to 8, of the brought-forward/carried-forward sheet
            ' are combined before Val and must equal the carried-forward loss box.
            strError = "SCHEDULE TI : Lossess Of Carried Forward should be equal to Brought Forward CarriedForward Lossess of ScheduleCFL"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtLossesOfCrYear"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'TTI Schedule

        'Deemed Income validation
        If Val(txtdeemedIncome.Text) <> Val(sprSCHAMT_Sheet1.Cells(7, 3).Value) Then
            ' Deemed income must equal Schedule AMT cell (7, 3).
            strError = "SCHEDULE TTI : Deemed Income Should be Equal to Tax Payable u/s 115JC of ScheduleAMT."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtdeemedIncome"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Special Rate Tax validation
        If Val(txtSplRateTax.Text) <> Val(txtSITAXTotal.Text) Then
            ' Special-rate tax must equal the Schedule SI tax total.
            strError = "SCHEDULE TTI : Special Rate Tax should be equal to Tax Total of ScheduleSI"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtSplRateTax"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Tax paid u/s 115JD validation
        If Val(txtGrossTaxLiability.Text) > Val(txtdeemedTax.Text) Then
            ' This comparison applies only when gross tax liability exceeds deemed tax. Otherwise
            ' the tax-paid figure is not checked against Schedule AMTC cell (13, 5).
            If Val(txtTaxPaid115JD.Text) <> Val(sprSchAMTC16_Sheet1.Cells(13, 5).Value) Then
                strError = "SCHEDULE TTI : Tax Paid u/s 115JD should be equal to Tax Credit u/s 115JD ScheduleAMTC"
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtTaxPaid115JD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        End If

        'Relief 90
        If Val(txtRelief90.Text) <> Val(txtTotIncDTAAppl.Text) Then
            ' Each relief box must equal its matching Schedule TR total, with no guard.
            strError = "SCHEDULE TTI : Relief90 should be equal to TotalIncome of DTAA Applicable of ScheduleTR"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtRelief90"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Relief 91
        If Val(txtRelief91.Text) <> Val(txtTotIncDTANotAppl.Text) Then
            strError = "SCHEDULE TTI : Relief91 should be equal to TotalIncome of DTAA Not Applicable of ScheduleTR"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtRelief91"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Advance Tax Paid
        If Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalAdvanceTax.Text) Then
            ' Advance tax and self-assessment tax are added before comparing. For example, 4000
            ' and 1000 must match a total of 5000. The same test is repeated later with a
            ' different message.
            strError = "SCHEDULE TTI : AdvanceTax Paid should be equal to Toatl AdvanceTax of ScheduleTaxPayment"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtAdvTaxPaid"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'TDS Paid
        If Val(txtTDSPaid.Text) <> Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text) Then
            ' The TDS box must equal the sum of the salary TDS, non-salary TDS and seller TDS
            ' totals. A later check repeats this with both amounts in the message.
            strError = "SCHEDULE TTI : TDS Paid should be equal to Toatl Amount Of TDS of ScheduleTDS16,ScheduleTDS16A,Schedule26QB"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtTDSPaid"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'TCS Paid
        If Val(txtTCSPaid.Text) <> Val(txtTotalTCS.Text) Then
            ' TCS paid must equal the Schedule TCS total.
            strError = "SCHEDULE TTI : TCS Paid should be equal to Toatl TCS of ScheduleTCS"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtTCSPaid"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Refund validation
        If txtBankName.Text = "" Then
            ' Bank name and account number are required whatever the refund amount, as the
            ' messages state.
            strError = "REFUND : Please enter Bank Name (Mandatory in all cases)"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtBankName"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If txtBankAcNumber.Text = "" Then
            strError = "REFUND : Please enter Bank Account Number (Mandatory in all cases)"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtBankAcNumber"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If txtBankAcNumber.Text = "" Then
            strError = "REFUND : Enter Bank Account Number (Mandatory From AY 2014-15)."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtBankAcNumber"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        ' Any length other than 11 is reported, including an empty code.
        If txtIFSC.Text = "" Or Len(txtIFSC.Text) <> 11 Then
            strError = "REFUND : Enter 11 digit IFSC Code of Bank. (Mandatory From AY 2014-15)"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtIFSC"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        ' The fifth character must be "0". Mid returns an empty string for codes shorter than five
        ' characters, so an empty code gets this message as well as the length message.
        If Mid(txtIFSC.Text, 5, 1) <> "0" Then
            strError = "REFUND : Enter 11 digit IFSC Code of Bank with 5th character should be Zero. (Mandatory From AY 2014-15)"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtIFSC"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Refund validation
        For i = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            ' Each bank row in Schedule BA gets the same fifth-character test on column 0, plus
            ' presence checks on bank name (column 1) and account number (column 2).
            If Mid(sprSchBA_Sheet1.Cells(i, 0).Text, 5, 1) <> "0" Then
                strError = "Please Provide IFSC in Schedule BA Row No. " + (i + 1).ToString()
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchBA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If sprSchBA_Sheet1.Cells(i, 1).Text = "" Then
                strError = "Please Provide Bank Name in Schedule BA Row No. " + (i + 1).ToString()
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchBA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If sprSchBA_Sheet1.Cells(i, 2).Text = "" Then
                strError = "Please Provide A/c No in Schedule BA Row No. " + (i + 1).ToString()
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchBA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'END

        'Part B - Verification 

        'Full name
        If txtFullName.Text = "" Then
            ' The verification fields are tested only for exactly empty text. PAN format is not
            ' checked here.
            strError = "VERIFICATION : Please enter the name."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 8
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtFullName"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Father's name
        If txtFatherName.Text = "" Then
            strError = "VERIFICATION : Please enter the fathers name."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 8
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtFatherName"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Verification PAN
        If txtVerificationPAN.Text = "" Then
            strError = "VERIFICATION : Please enter the PAN."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 8
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtVerificationPAN"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Place
        If txtFormPlace.Text = "" Then
            strError = "VERIFICATION : Please enter the place."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 8
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtFormPlace"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Date
        If mskFormDate.Text = "" Then
            strError = "VERIFICATION : Please enter the date."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 8
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "mskFormDate"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Validation for Quantitative Details
        'a.  CASE I – Goods Traded
        '  Trading Concern
        For i = 0 To sprGoodsTraded_Sheet1.NonEmptyRowCount - 1
            ' Each goods-traded row needs a unit in column 1. A row with no unit is reported even
            ' when its amounts are zero.
            If sprGoodsTraded_Sheet1.Cells(i, 1).Text = "" Then
                strError = "Quantitative Detail (a)  In the case of a trading concern :Please select the Unit of measurement in Sr. No " + CStr(i + 1) + ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 5
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprGoodsTraded"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            ' Item names longer than 25 characters are reported. Exactly 25 characters passes.
            If Len(sprGoodsTraded_Sheet1.Cells(i, 0).Text) > 25 Then
                strError = "Quantitative Detail (a)  In the case of a trading concern :" + "Please enter Item Name upto 25 Character in Sr. No " + CStr(i + 1) + ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 5
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprGoodsTraded"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next i

        ' Raw-material rows get the same two tests: a unit in column 1 and an item name of at most
        ' 25 characters.
        For i = 0 To sprRawmaterial_Sheet1.NonEmptyRowCount - 1
            If sprRawmaterial_Sheet1.Cells(i, 1).Text = "" Then
                strError = "Raw Material Detail (b)  In the case of a Raw Material Detail :Please select the Unit of measurement in Sr. No " + CStr(i + 1) + ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 5
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprRawmaterial"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If Len(sprRawmaterial_Sheet1.Cells(i, 0).Text) > 25 Then
                strError = "Quantitative Detail (b)  In the case of a Raw Material Detail :" + "Please enter Item Name upto 25 Character in Sr. No " + CStr(i + 1) + ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 5
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprRawmaterial"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next i

        'Finished Product
        For i = 0 To sprFinishedProduct_Sheet1.NonEmptyRowCount - 1
            ' Finished-product rows get the same two tests as the other two quantity sheets.
            If sprFinishedProduct_Sheet1.Cells(i, 1).Text = "" Then
                strError = "Finished Product Detail (b)  In the case of a Finished Product :Please select the Unit of measurement in Sr. No " + CStr(i + 1) + ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 5
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprFinishedProduct"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If Len(sprFinishedProduct_Sheet1.Cells(i, 0).Text) > 25 Then
                strError = "Quantitative Detail (b)  In the case of a Finished Product Detail :" + "Please enter Item Name upto 25 Character in Sr. No " + CStr(i + 1) + ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 5
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprFinishedProdut"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next i



        'As per DIT Schema max Number of Rows Allowed is 20 
        If sprGoodsTraded_Sheet1.NonEmptyRowCount > 20 Then
            ' 20 rows pass and 21 fail. The same limit applies to the raw-material and
            ' finished-product sheets below.
            strError = "Quantitative Detail (a)  In the case of a trading concern :Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 5
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprGoodsTraded"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If sprRawmaterial_Sheet1.NonEmptyRowCount > 20 Then
            strError = "Quantitative Detail (b)  In the case of a manufacturing concern (Raw Material ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 5
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprRawmaterial"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If sprFinishedProduct_Sheet1.NonEmptyRowCount > 20 Then
            strError = "Quantitative Detail (b)  In the case of a manufacturing concern (Finished products/By-products ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 5
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprFinishedProduct"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        ' Together with the next check, this enforces that the raw-material and finished-product
        ' sheets are both filled or both empty. Either sheet with rows while the other is empty
        ' produces one error.
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 And sprFinishedProduct_Sheet1.NonEmptyRowCount = 0 Then
            strError = "Part A-QD : As par DIT Schema if RawMaterial details enter then also give Finished Product details otherwise leave Blank both sheet."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 5
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprFinishedProduct"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If sprRawmaterial_Sheet1.NonEmptyRowCount = 0 And sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
            strError = "Part A-QD : As par DIT Schema if Finished Product details enter then also give RawMaterial details otherwise leave Blank both sheet."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 5
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprFinishedProduct"
            WriteErrorFile(pintRow, strError)
            pintRow += 1

        End If


        'Schedule S

        If Val(txtSalaryIncome.Text) > 0 Then
            'Income from Salary validation 
            For i = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
                ' The Schedule S row checks run only when txtSalaryIncome is positive. Otherwise
                ' rows in the salary sheet are not examined.
                If sprSalary_Sheet1.Cells(i, 0).Text = "" Then
                    strError = "SCHEDULE S :(Details of Income from Salary) Select the Name of Employer in Sr. No " + CStr(i + 1) + " of Schedule S."
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 8
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSalary"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If

                ' Column 1 holds the employer PAN. An empty value skips the format test, so the
                ' employer PAN is optional here.
                StrText = sprSalary_Sheet1.Cells(i, 1).Text

                If StrText <> "" Then
                    ' An error is raised only when ValidatePAN rejects the text and its fourth
                    ' character is none of P, H, C, F, A, T, B, L or J. Any of those nine letters
                    ' in the fourth position makes the row pass even if ValidatePAN rejects it.
                    If ValidatePAN(StrText) = False And Mid(StrText, 4, 1) <> "P" And Mid(StrText, 4, 1) <> "H" And Mid(StrText, 4, 1) <> "C" And Mid(StrText, 4, 1) <> "F" And Mid(StrText, 4, 1) <> "A" And Mid(StrText, 4, 1) <> "T" And Mid(StrText, 4, 1) <> "B" And Mid(StrText, 4, 1) <> "L" And Mid(StrText, 4, 1) <> "J" Then
                        strError = "SCHEDULE S :(Details of Income from Salary) Check the PAN of Employer"
                        sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 8
                        sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSalary"
                        WriteErrorFile(pintRow, strError)
                        pintRow += 1
                    End If
                End If

                ' Columns 2 to 5 are employer address, town, state and pincode. Each is tested
                ' only for empty text.
                If sprSalary_Sheet1.Cells(i, 2).Text = "" Then
                    strError = "SCHEDULE S :(Details of Income from Salary) Provide the Address of employer in Sr. No " + CStr(i + 1) + " of Schedule S."
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 8
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSalary"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If

                If sprSalary_Sheet1.Cells(i, 3).Text = "" Then
                    strError = "SCHEDULE S :(Details of Income from Salary) Provide the Town / City of employer in Sr. No " + CStr(i + 1) + " of Schedule S."
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 8
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSalary"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If

                If sprSalary_Sheet1.Cells(i, 4).Text = "" Then
                    strError = "SCHEDULE S :(Details of Income from Salary) Select the State from the given list in Sr. No " + CStr(i + 1) + " of Schedule S."
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 8
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSalary"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If

                If sprSalary_Sheet1.Cells(i, 5).Text = "" Then
                    strError = "SCHEDULE S :(Details of Income from Salary) Provide the Pincode in Sr. No " + CStr(i + 1) + " of Schedule S."
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 8
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSalary"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If
            Next i
            'end 
        End If

        'Schedule HP

        'House Property Income

        Dim pblnExist As Boolean
        ' Loops over property columns starting at 1, so column 0 of the house property sheet is
        ' never validated. NonEmptyColumnCount sets the upper bound.
        For i = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1

            ' A property column is checked only when row 18 holds a non-zero value and its text is
            ' not empty. A property with zero in row 18 skips every check in this block.
            If sprHouseProperty_Sheet1.Cells(18, i).Value <> 0 Then

                If sprHouseProperty_Sheet1.Cells(18, i).Text <> "" Then

                    ' Rows 0 to 3 hold the owner address, town, state and pincode for this
                    ' property column.
                    If sprHouseProperty_Sheet1.Cells(0, i).Text = "" Then
                        strError = "SCHEDULE HP : Please give the Address of owner in Col No. " + CStr(i) + " of Schedule HP."
                        sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 9
                        sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprHouseProperty"
                        WriteErrorFile(pintRow, strError)
                        pintRow += 1
                    End If

                    If sprHouseProperty_Sheet1.Cells(1, i).Text = "" Then
                        strError = "SCHEDULE HP : Please give the Town / City of owner in Col No. " + CStr(i + 1) + " of Schedule HP."
                        sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 9
                        sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprHouseProperty"
                        WriteErrorFile(pintRow, strError)
                        pintRow += 1
                    End If

                    If sprHouseProperty_Sheet1.Cells(2, i).Text = "" Then
                        strError = "SCHEDULE HP : Please select the State from the given list in Col No. " + CStr(i + 1) + " of Schedule HP."
                        sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 9
                        sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprHouseProperty"
                        WriteErrorFile(pintRow, strError)
                        pintRow += 1
                    End If

                    ' The pincode row uses the same length rule as the personal PIN: fewer than 6
                    ' characters fails.
                    If Len(sprHouseProperty_Sheet1.Cells(3, i).Text) < 6 Then
                        strError = "SCHEDULE HP : Please give the Pincode in Col No. " + CStr(i + 1) + " of Schedule HP."
                        sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 9
                        sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprHouseProperty"
                        WriteErrorFile(pintRow, strError)
                        pintRow += 1
                    End If

                    'Check if Property is Co-Owned then Schedule ITR2CoOwnerProp should be filled
                    If sprHouseProperty_Sheet1.Cells(4, i).Value = "True" Then
                        ' A property counts as co-owned when row 4 holds "True". A co-owner row
                        ' must then exist for it, and the flag is reset for each property before
                        ' the search.
                        pblnExist = False
                        For k As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            ' A co-owner row belongs to this property when the number in its first
                            ' column equals the property's column index. For example, property
                            ' column 2 needs a co-owner row whose first cell is 2. The search
                            ' stops at the first match.
                            If Val(sprITR2CoOwnerProp_Sheet1.Cells(k, 0).Value) = i.ToString() Then
                                pblnExist = True
                                Exit For
                            End If
                        Next
                        ' No matching co-owner row was found for a co-owned property.
                        If pblnExist = False Then
                            strError = "Details of Income from House Property : if Property is Co-Owned then provide details of Coowner in Col No. " + CStr(i) + " of Schedule HP."
                            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 9
                            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprHouseProperty"
                            WriteErrorFile(pintRow, strError)
                            pintRow += 1
                        End If
                    End If

                    ' Row 6 holds the property type and must not be empty.
                    If sprHouseProperty_Sheet1.Cells(6, i).Text = "" Then
                        strError = "Details of Income from House Property : Please select the the type of Property (Let Out/Self-Occupied/Deemed let out) in Col No. " + CStr(i) + " of Schedule HP."
                        sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 9
                        sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprHouseProperty"
                        WriteErrorFile(pintRow, strError)
                        pintRow += 1
                    End If

                    'If Property is let out then sprTenantDetails must be filled
                    If sprHouseProperty_Sheet1.Cells(6, i).Text = "Let Out" Then
                        Dim pblnExist1 As Boolean
                        ' Reset for each property, so a tenant found for an earlier column does
                        ' not satisfy this one.
                        pblnExist1 = False
                        For k1 As Int16 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                            ' Tenant rows are linked to properties the same way as co-owner rows:
                            ' by the property column index in their first column.
                            If Val(sprTenantDetails_Sheet1.Cells(k1, 0).Value) = i.ToString() Then
                                pblnExist1 = True
                                Exit For
                            End If
                        Next
                        If pblnExist1 = False Then
                            strError = "Details of Income from House Property : if Property is let out then provide details of Tenant in Col No. " + CStr(i) + " of Schedule HP."
                            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 9
                            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprHouseProperty"
                            WriteErrorFile(pintRow, strError)
                            pintRow += 1
                        End If
                    End If
                End If
            End If
        Next i

        'Co-Ower Property percentage should not be zero
        For i = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
            ' Every co-owner row needs a non-zero percentage in column 3. An empty cell gives Val
            ' 0 and is reported.
            If Val(sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Value) = 0 Then
                strError = "Details of Income from House Property : Enter Percent of Co-owner in Row No. " + CStr(i) + " of Schedule HP."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 9
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprHouseProperty"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next

        If Val(txtHousePropIncome.Text) < 0 Then
            ' A negative Schedule HP total is negated before comparing. For example, -12000 must
            ' match 12000 in CYLA cell (0, 2).
            If -Val(txtHousePropIncome.Text) <> Val(sprCurrYearSetoff_Sheet1.Cells(0, 2).Value) Then
                strError = "SCHEDULE HP : HP Loss should be equal to HP loss of Schedule CYLA"
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 9
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtHousePropIncome"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        End If
        'end
        'Schedule DPM validations
        'Depreciation validation


        For i1 = 1 To sprDPM_Sheet1.Columns.Count - 1
            ' Loops over every column of the sheet, not just non-empty ones, starting at column 1.
            ' Depreciation at full rate in row 7 requires a non-zero row 3, and half-rate
            ' depreciation in row 8 requires a non-zero row 6.
            If Val(sprDPM_Sheet1.Cells(7, i1).Value) > 0 And Val(sprDPM_Sheet1.Cells(3, i1).Value) = 0 Then
                strError = "SCHEDULE DPM : Sr. No 10. Depreciation on 6 @ full Rate is Rs." + Val(sprDPM_Sheet1.Cells(7, i1).Value).ToString() + "  and Sr.No. 6 is Zero."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 11
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprDPM"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If Val(sprDPM_Sheet1.Cells(8, i1).Value) > 0 And Val(sprDPM_Sheet1.Cells(6, i1).Value) = 0 Then
                strError = "SCHEDULE DPM : Sr. No 11. Depreciation on 9 @ half Rate is Rs." + Val(sprDPM_Sheet1.Cells(8, i1).Value).ToString() + "  and Sr.No. 9 is Zero."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 11
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprDPM"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next i1
        'end

        'Schedule DOA validations
        'Depreciation validation

        For i = 1 To sprDOA_Sheet1.Columns.Count - 1
            ' Schedule DOA uses the same row pairs as Schedule DPM: row 7 against row 3, and row 8
            ' against row 6.
            If Val(sprDOA_Sheet1.Cells(7, i).Value) > 0 And Val(sprDOA_Sheet1.Cells(3, i).Value) = 0 Then
                strError = "SCHEDULE DOA : Sr. No 10. Depreciation on 6 @ full Rate is Rs." + Val(sprDOA_Sheet1.Cells(7, i).Value).ToString() + "  and Sr.No. 6 is Zero."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 11
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprDOA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If Val(sprDOA_Sheet1.Cells(8, i).Value) > 0 And Val(sprDOA_Sheet1.Cells(6, i).Value) = 0 Then
                strError = "SCHEDULE DOA : Sr. No 11. Depreciation on 9 @ half Rate is Rs." + Val(sprDOA_Sheet1.Cells(8, i).Value).ToString() + "  and Sr.No. 9 is Zero."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 11
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprDOA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'end

        'Schedule LTCG Long Term Capital Gains validations
        'LTCG88pointd not allowed to greater than 88pointc.
        If Val(sprLTCG_Sheet1.Cells(70, 4).Value) > Val(sprLTCG_Sheet1.Cells(69, 4).Value) Then
            ' Both conditions must hold: row 70 exceeds row 69, and row 70 is positive. For
            ' example, with 8c at -500 and 8d at 0, 8d is larger but not positive, so nothing is
            ' reported.
            If Val(sprLTCG_Sheet1.Cells(70, 4).Value) > 0 Then
                strError = "SCHEDULE CG (LTCG) : Point No. 8d " + Val(sprLTCG_Sheet1.Cells(70, 4).Value).ToString() + " should not be greader that point 8c. " + Val(sprLTCG_Sheet1.Cells(69, 4).Value).ToString()
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 14
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprLTCG"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        End If
        'END

        'Schedule CYLA
        'Salary Income 
        If Val(sprCurrYearSetoff_Sheet1.Cells(1, 1).Value) <> Val(txtSalaryIncome.Text) Then
            ' Salary in CYLA row 1 must equal the salary total with no guard. The house property,
            ' business, other-source and race-horse rows below are compared only when their source
            ' figure is positive.
            strError = "SCHEDULE CYLA : Salary should be equal to Total of Salary of ScheduleSalary"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'House Property Income
        If Val(sprCurrYearSetoff_Sheet1.Cells(2, 1).Value) <> Val(txtHousePropIncome.Text) And Val(txtHousePropIncome.Text) > 0 Then
            strError = "SCHEDULE CYLA : House Property should be equal to Total of House Property of ScheduleHP"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Other Income:Business & Profession
        If Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value) <> Val(sprSchBP_Sheet1.Cells(66, 5).Value) And Val(sprSchBP_Sheet1.Cells(66, 5).Value) > 0 Then
            ' Compares CYLA row 3 with Schedule BP cell (66, 5), not with cell (67, 5) used in the
            ' Income details check.
            strError = "SCHEDULE CYLA : Business Income should be equal to NetProfit  of ScheduleBP"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Speculative Income
        If Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) <> Val(sprSchBP_Sheet1.Cells(72, 5).Value) And Val(sprSchBP_Sheet1.Cells(67, 5).Value) > 0 And Val(sprSchBP_Sheet1.Cells(72, 5).Value) > 0 Then
            ' Unlike the Income details check, this branch needs BP cells (67, 5) and (72, 5) to
            ' be strictly positive.
            strError = "SCHEDULE CYLA : Speculative Income should be equal to Speculative Income  of Schedule BP"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1

        ElseIf Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) <> Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) And Val(sprSchBP_Sheet1.Cells(67, 5).Value) < 0 Then

            ' Applies when BP cell (67, 5) is negative. In that case the CYLA figure must match
            ' set-off cell (4, 4), whatever the speculative figure is.
            strError = "SCHEDULE CYLA : Speculative Income should be equal to Speculative Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Specified Income

        If Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) <> Val(sprSchBP_Sheet1.Cells(76, 5).Value) And
            Val(sprSchBP_Sheet1.Cells(76, 5).Value) And Val(sprSchBP_Sheet1.Cells(66, 5).Value) >= 0 Then

            strError = "SCHEDULE CYLA : Specified Income should be equal to Specified Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1

        ElseIf Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) <> Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) Then


            ' Runs whenever the first branch's condition is false, so the CYLA figure must then
            ' match set-off cell (5, 4).
            strError = "SCHEDULE CYLA : Specified Income should be equal to Specified Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1

        End If

        'LString Tern Taxable umt@ 15%
        If Val(sprCurrYearSetoff_Sheet1.Cells(6, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ' CYLA rows 6 to 10 must equal the same five CG set-off cells in column 8 that the
            ' Income details boxes are compared with.
            strError = "SCHEDULE CYLA : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'LString Tern Taxable umt@30%
        If Val(sprCurrYearSetoff_Sheet1.Cells(7, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            strError = "SCHEDULE CYLA : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'LString Tern Taxable Ikat
        If Val(sprCurrYearSetoff_Sheet1.Cells(8, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            strError = "SCHEDULE CYLA : STCGApprate should be equal to Total of STCGApprate Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Long Term Taxable/Long Term Capital Gain and Bond @ 10%
        If Val(sprCurrYearSetoff_Sheet1.Cells(9, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            strError = "SCHEDULE CYLA : LTCG10Per should be equal to Total of LTCG10Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Long Term Taxable/Long Term Capital Gain and Bond @ 20%
        If Val(sprCurrYearSetoff_Sheet1.Cells(10, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            strError = "SCHEDULE CYLA : LTCG@20Per should be equal to Total of LTCG@20Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Other Income:
        If Val(sprCurrYearSetoff_Sheet1.Cells(11, 1).Value) <> Val(txtIncomeFrmOthSrc.Text) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            ' Compared only when the other-source figure is positive.
            strError = "SCHEDULE CYLA : Other Sources should be equal to OtherSource of Schedule OS"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Race HOrses
        If Val(sprCurrYearSetoff_Sheet1.Cells(12, 1).Value) <> Val(txtBalanceRaceHorseIncome.Text) And Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            ' Compared only when the balance race-horse income is positive.
            strError = "SCHEDULE CYLA : Profit of Race horses should be equal to Race Horses Income of Schedule OS"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 17
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCurrYearSetoff"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If
        'end 

        'Schedule BFLA
        'Short Term Taxable
        If Val(sprSetoffBfLosses_Sheet1.Cells(5, 5).Value) <> (Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 5).Value)) Then
            ' BFLA cell (5, 5) must equal the sum of columns 1 to 5 in row 0 of sprSetOffCY. Each
            ' cell is converted with Val before adding, and the computed sum is repeated in the
            ' message.
            strError = "Schedule CG :" + "Accrual/receipt in Capital Gain - Total of STCG@15 " + _
                  (Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 5).Value)).ToString + _
                "should be equal to ,Schedule BFLA -STCG@15 " + Val(sprSetoffBfLosses_Sheet1.Cells(5, 5).Value).ToString()
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 15
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSetOffCY"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Short Term Taxable  Appt rate
        If Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value) <> (Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 5).Value)) Then
            ''Wriiten VAlidation
            strError = "Schedule CG :" + "Accrual/receipt in Capital Gain - Total of STCG @ App " + _
                  (Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 5).Value)).ToString + _
                "should be equal to ,Schedule BFLA -STCG@ App " + Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value).ToString()
            ''Code for Validation send to XMLValidation to write into sprError Sheet
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 15
            ' This check pairs BFLA row 7 with row 2 of sprSetOffCY. The next two checks pair BFLA
            ' rows 8 and 9 with sprSetOffCY rows 3 and 4.
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSetOffCY"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Long Term Taxable @ 10% Short Term Taxables 
        If Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value) <> (Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 5).Value)) Then
            strError = "Schedule CG :" + "Accrual/receipt in Capital Gain - Total of LTCG @ 10 " + _
                  (Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 5).Value)).ToString + _
                "should be equal to ,Schedule BFLA -LTCG@10 " + Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value).ToString()
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 15
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSetOffCY"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If


        'Long Term Taxable @ 20% Short Term Taxables 
        If Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value) <> (Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 5).Value)) Then
            strError = "Schedule CG :" + "Accrual/receipt in Capital Gain - Total of LTCG @ 20 " + _
                  (Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 5).Value)).ToString + _
                "should be equal to ,Schedule BFLA -LTCG@20 " + Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value).ToString()
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 15
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSetOffCY"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'End 


        'Minor Child Income
        For i = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            ' Each SPI row needs a name (column 0), a relationship (column 2) and a nature of
            ' income (column 3). The PAN in column 1 is optional.
            If sprMinorIncome_Sheet1.Cells(i, 0).Text = "" Then
                strError = "Income of specified persons : Please enter name of specified person such as spouse, child etc.  in Row No. " + CStr(i + 1) + " of Schedule SPI."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprMinorIncome"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprMinorIncome_Sheet1.Cells(i, 1).Text <> "" Then
                ' A non-empty PAN is reported only when ValidatePAN rejects it and its fourth
                ' character is not P.
                If ValidatePAN(sprMinorIncome_Sheet1.Cells(i, 1).Text) = False And Mid(sprMinorIncome_Sheet1.Cells(i, 1).Text, 4, 1) <> "P" Then
                    strError = "Income of specified persons : Please Check the PAN of specified person"
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprMinorIncome"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If
            End If


            If sprMinorIncome_Sheet1.Cells(i, 2).Text = "" Then
                strError = "Income of specified persons : Please enter relationship such as father, spouse etc. in Row No. " + CStr(i + 1) + " of Schedule SPI."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprMinorIncome"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprMinorIncome_Sheet1.Cells(i, 3).Text = "" Then
                strError = "Income of specified persons : Please enter details such as house property, other sources etc. in Naure of Income in Row No. " + CStr(i + 1) + " of Schedule SPI."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprMinorIncome"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next i
        'end

        'sprOSOther validation
        dblTotal = 0
        ' Each OS row needs a description, and its column-1 amount is added to dblTotal in the
        ' same pass.
        For i = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            If sprOSOther_Sheet1.Cells(i, 0).Text = "" Then
                strError = "Schedule OS:- Enter Source Discription in row No. " + CStr(i + 1) + " .if not applicable then delete row."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 16
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprOSOther"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            dblTotal = dblTotal + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
        Next
        ' Two fixed cells of the gross sheet, rows 0 and 7 of column 1, are added to the row
        ' amounts. For example, rows of 1000 and 500 with gross cells of 2000 and 300 give 3800,
        ' which must equal txtOtherGrossIncome.
        dblTotal = dblTotal + Val(sprOtherGross_Sheet1.Cells(0, 1).Value) + Val(sprOtherGross_Sheet1.Cells(7, 1).Value)
        If Val(txtOtherGrossIncome.Text) <> dblTotal Then
            strError = "Schedule OS:- Other Gross Sheet total should be equal to Total Gross."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 16
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtOtherGrossIncome"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Income for Outside India being Dividend, Interest otherwise exempt to be disclosed
        For i = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            ' Each DTAA row needs a country code (column 1), an article (column 3) and the
            ' certified flag (column 5). The messages carry no row number.
            If sprOS2_Sheet1.Cells(i, 1).Text = "" Then
                strError = "Schedule OS DDTA:- Enter Country Code in DDTA sheet."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 16
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprOS2"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprOS2_Sheet1.Cells(i, 3).Text = "" Then
                strError = "Schedule OS DDTA:- Enter DTAA article  in DDTA sheet."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 16
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprOS2"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprOS2_Sheet1.Cells(i, 5).Text = "" Then
                strError = "Schedule OS DDTA:- Select Tax Rescertified Flag  in DDTA sheet."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 16
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprOS2"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'sprIncChargebleIT3 Special Reates
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' A row is reported only when all four columns 0 to 3 are empty. A section code in
            ' column 0 is not required if any of columns 1 to 3 has text.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "" And (sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = "" And sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = "" And sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = "") Then
                strError = "Income chargeable to Income tax at special rates SI : Please select the Section Code from the given list in Row No. " + CStr(i + 1) + " of Schedule SI."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprIncChargebleIT3"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'end

        'AdvanceTax Info 
        For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            ' The BSR code is trimmed before its length is measured. Fewer than 7 characters fails
            ' and 7 or more passes, so an empty code is covered by the length test as well.
            If sprAdvanceTax_Sheet1.Cells(i, 1).Text = "" Or Len(Trim(sprAdvanceTax_Sheet1.Cells(i, 1).Text)) < 7 Then
                strError = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " + CStr(i + 1) + " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 23
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprAdvanceTax"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            ' The deposit date in column 2 must parse with IsDate.
            If Not (IsDate(sprAdvanceTax_Sheet1.Cells(i, 2).Text)) Then
                strError = "TAX PAYMENT :" + "Please give the correct date of deposit in Row No. " + CStr(i + 1) + " of Schedule IT. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 23
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprAdvanceTax"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            ' The challan serial number in column 3 is tested only for empty text.
            If sprAdvanceTax_Sheet1.Cells(i, 3).Text = "" Then
                strError = "TAX PAYMENT : Please give the Serial No. of Challan in Row No. " + CStr(i + 1) + " of Schedule IT. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 23
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprAdvanceTax"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next i
        'end 

        'TDS on Salary TDS16 validation
        For i = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            ' Column 1 holds the employer name on each salary TDS row.
            If sprTDS16_Sheet1.Cells(i, 1).Text = "" Then
                strError = "TDS On Salary (Form 16 Details) : Please give the name of employer in Row No. " + CStr(i + 1) + " of Schedule TDS1. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 23
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprTDS16"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If Val(sprTDS16_Sheet1.Cells(i, 3).Value) > 0 Then
                ' When a row shows tax deducted in column 3, the salary chargeable in column 2
                ' must be non-zero. A row with no tax in column 3 is not checked.
                If Val(sprTDS16_Sheet1.Cells(i, 2).Value) = 0 Then
                    strError = "TDS On Salary (Form 16 Details) : Please give the proper amount in Income Changable under the head of salary  in Row No. " + CStr(i + 1) + " of Schedule TDS On Salary."
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 23
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprTDS16"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If
            End If
        Next i
        'end

        'TDS on Tine TDS16A validation
        For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            ' Column 0 holds the TAN and is tested only for presence.
            If sprTDS16A_Sheet1.Cells(i, 0).Text = "" Then
                strError = "TDS On Income (Form 16A Details) : Please give the correct TAN in Row No. " + CStr(i + 1) + " of Schedule TDS2. If not applicable leave the Table blank "
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprTDS16A_Sheet1.Cells(i, 1).Text = "" Then
                strError = "TDS On Income (Form 16A Details) : Please give the Name of Deductor in Row No. " + CStr(i + 1) + " of Schedule TDS2. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 23
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprTDS16A"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            ' Certificate numbers of 1 to 7 characters are reported. An empty certificate passes,
            ' and so does one of 8 or more characters.
            If Len(sprTDS16A_Sheet1.Cells(i, 2).Text) >= 1 And Len(sprTDS16A_Sheet1.Cells(i, 2).Text) <= 7 Then
                strError = "TDS On Income (Form 16A Details) : Please give the Certificate No 8 digite in Row No. " + CStr(i + 1) + " of Schedule TDS2. If not available Just put Double OO before the 6-digit number."
                'Changed from 7-digit to 6-digit as the message shown is 8-digit
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 23
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprTDS16A"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If


            ' A negative amount in column 8 is reported. Zero passes.
            If Val(sprTDS16A_Sheet1.Cells(i, 8).Value) < 0 Then
                strError = "TDS On Income (Form 16A Details) : Negative Amount not allow in Row No. " + CStr(i + 1) + " of Schedule TDS2. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 23
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprTDS16A"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'end

        'Deduction part validations
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' For an 80G row, column 2 must equal the eligible donation total.
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80G" Then
                If Val(sprDeduction_Sheet1.Cells(i, 2).Value) <> Val(txtTotalElgDonation.Text) Then
                    strError = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 20
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprDeduction"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If
            End If

            ' For 80IA and 80IB rows, column 1 (not column 2) is compared with cell (4, 2) of
            ' Schedule 80IA or cell (12, 2) of Schedule 80IB respectively.
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80IA" Then
                If Val(sprDeduction_Sheet1.Cells(i, 1).Value) <> Val(sprSch80IA_Sheet1.Cells(4, 2).Value) Then
                    strError = "Schedule 80IA : Deduction 80IA Amount in Chalp-VIA and Schedule 80IA is not matching. Please check whether you have given 80IA Details or not"
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 20
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprDeduction"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If
            End If

            If sprDeduction_Sheet1.Cells(i, 0).Text = "80IB" Then
                If Val(sprDeduction_Sheet1.Cells(i, 1).Value) <> Val(sprSch80IB_Sheet1.Cells(12, 2).Value) Then
                    strError = "Schedule 80IB : Deduction 80IB Amount in Chalp-VIA and Schedule 80IB is not matching. Please check whether you have given 80IB Details or not"
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 20
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprDeduction"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If
            End If


        Next i

        'CG Deduct VAlidation ' date of Filing indicated in CFL

        For i = 0 To 7
            ' Declared inside the loop and cleared on each pass. The loop covers a fixed eight
            ' rows, 0 to 7, whatever the sheet's non-empty row count.
            Dim strDate As String
            strDate = ""
            strDate = sprBfCfLosses_Sheet1.Cells(i, 1).Text
            ' A row with a positive amount in column 9 must have a filing date in column 1. Rows
            ' with zero or empty amounts are not checked.
            If Val(sprBfCfLosses_Sheet1.Cells(i, 9).Value) > 0 And strDate = "" Then

                ''Wriiten VAlidation
                strError = "Schedule CFL:" + "Give date of filing in row No." + (i + 1).ToString

                ''Code for Validation send to XMLValidation to write into sprError Sheet

                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 18
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprBfCfLosses"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        ' End CG Deduct

        ' Start Schedule UD - Give Amount of Unabsorbed Depriciation of the Current Year
        If Trim(sprSchUD_Sheet1.Cells(0, 0).Text) <> strAY Then

            ' The first cell of Schedule UD, after trimming, must equal strAY exactly. Any other
            ' text, including an empty cell, is reported.
            strError = "Schedule UD:" + "Give Current Assesseement Year in First Row and First Column."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 18
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchUD"
            WriteErrorFile(pintRow, strError)
            pintRow += 1

        End If
        ' End Schedule UD

        ' Start 80GA 
        For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' Each 80G sub-schedule (A to D) checks the same six columns, 0 to 5, of every
            ' non-empty row for empty text.
            If spr80GA_Sheet1.Cells(i, 0).Text = "" Then
                strError = "Schedule 80G A: Enter Name of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If spr80GA_Sheet1.Cells(i, 1).Text = "" Then
                strError = "Schedule 80G A: Enter Address of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If spr80GA_Sheet1.Cells(i, 2).Text = "" Then
                strError = "Schedule 80G A: Enter City/town/District of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If spr80GA_Sheet1.Cells(i, 3).Text = "" Then
                strError = "Schedule 80G A: Enter State of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If spr80GA_Sheet1.Cells(i, 4).Text = "" Then
                strError = "Schedule 80G A: Enter State of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If spr80GA_Sheet1.Cells(i, 5).Text = "" Then
                strError = "Schedule 80G A: Enter PAN in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'End 80GA 

        'Start 80GB
        For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1

            ' Same six-column presence test as Schedule 80G A, applied to the B sheet.
            If spr80GB_Sheet1.Cells(i, 0).Text = "" Then
                strError = "Schedule 80G B: Enter Name of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If spr80GB_Sheet1.Cells(i, 1).Text = "" Then
                strError = "Schedule 80G B: Enter Address of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If spr80GB_Sheet1.Cells(i, 2).Text = "" Then
                strError = "Schedule 80G B: Enter City/town/District of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If spr80GB_Sheet1.Cells(i, 3).Text = "" Then
                strError = "Schedule 80G B: Enter State of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If spr80GB_Sheet1.Cells(i, 4).Text = "" Then
                strError = "Schedule 80G B: Enter Pincode of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If spr80GB_Sheet1.Cells(i, 5).Text = "" Then
                strError = "Schedule 80G B: Enter PAN in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'End 80GB 

        'Start 80GC
        For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            ' Same six-column presence test, applied to the C sheet.
            If spr80GC_Sheet1.Cells(i, 0).Text = "" Then
                strError = "Schedule 80G C: Enter Name of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GC"
                WriteErrorFile(pintRow, strError)
                pintRow += 1

            End If
            If spr80GC_Sheet1.Cells(i, 1).Text = "" Then
                strError = "Schedule 80G C: Enter Address of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GC"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If spr80GC_Sheet1.Cells(i, 2).Text = "" Then
                strError = "Schedule 80G C: Enter City/Town/District of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GC"
                WriteErrorFile(pintRow, strError)
                pintRow += 1

            End If
            If spr80GC_Sheet1.Cells(i, 3).Text = "" Then
                strError = "Schedule 80G C: Enter State of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GC"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If spr80GC_Sheet1.Cells(i, 4).Text = "" Then
                strError = "Schedule 80G C: Enter Pincode of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GC"
                WriteErrorFile(pintRow, strError)
                pintRow += 1

            End If
            If spr80GC_Sheet1.Cells(i, 5).Text = "" Then
                strError = "Schedule 80G C: Enter PAN in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GC"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'End 80GC 

        'Start 80GD
        For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1

            ' Same six-column presence test, applied to the D sheet.
            If spr80GD_Sheet1.Cells(i, 0).Text = "" Then
                strError = "Schedule 80G D: Enter Name of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If spr80GD_Sheet1.Cells(i, 1).Text = "" Then
                strError = "Schedule 80G D: Enter Address of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If spr80GD_Sheet1.Cells(i, 2).Text = "" Then
                strError = "Schedule 80G D: Enter City/Town/District of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If spr80GD_Sheet1.Cells(i, 3).Text = "" Then
                strError = "Schedule 80G D: Enter State of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If spr80GD_Sheet1.Cells(i, 4).Text = "" Then
                strError = "Schedule 80G D: Enter Pincode of Donee in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1

            End If
            If spr80GD_Sheet1.Cells(i, 5).Text = "" Then
                strError = "Schedule 80G D: Enter PAN in Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 19
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "spr80GD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

        Next
        'End 80GD

        'Validation
        'TCS Validation
        If Val(txtTCSPaid.Text) <> Val(txtTotalTCS.Text) Then
            ' Same comparison as the earlier TCS check, but this message reports both amounts and
            ' uses the Schedule TCS wording.
            strError = "Schedule TCS:" & "Please check TCS Amount in Part B-TTI " & _
            Val(txtTCSPaid.Text).ToString & " and Schedule TCS " & Val(txtTotalTCS.Text).ToString
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtTCSPaid"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If


        'TDS Validation
        If Val(txtTDSPaid.Text) <> (Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)) Then
            ' Repeats the earlier TDS comparison, with the Part B-TTI figure and the computed
            ' schedule total both shown in the message.
            strError = "Schedule TDS:" & "Please check TDS Amount in Part B-TTI " & _
            Val(txtTDSPaid.Text).ToString & " and Schedule TDS " & (Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)).ToString
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtTDSPaid"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'AdvanceTax and SA Tax details
        If Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalAdvanceTax.Text) Then
            ' Repeats the advance and self-assessment tax comparison under the Schedule IT
            ' heading.
            strError = "Schedule IT:" & "Please check Advance Tax and SA-Tax Details."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtAdvTaxPaid"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If


        'CapitalGains Deductable
        For i = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            ' Columns 0, 1 and 3 of each CG deduction row are required. Column 2 is not examined.
            If sprCGDeduct_Sheet1.Cells(i, 0).Text = "" Then
                strError = "Schedule CG2: Please Select Section in deduction Info row No." + (i).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 15
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCGDeduct"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If sprCGDeduct_Sheet1.Cells(i, 1).Text = "" Then
                strError = "Schedule CG2: Please enter Amount of Deduction in deduction Info row No." + (i).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 15
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCGDeduct"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
            If sprCGDeduct_Sheet1.Cells(i, 3).Text = "" Then
                strError = "Schedule CG2: Please enter Date of new Assets in deduction Info row No." + (i).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 15
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprCGDeduct"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        ' Schedule IF Partner Details
        For i = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1

            ' Each partner-firm row needs a name, a PAN, a profit share percentage, a share amount
            ' and a capital balance (columns 0, 1, 4, 5 and 6).
            If sprSchIFPartenerDetail_Sheet1.Cells(i, 0).Text = "" Then
                strError = "Schedule IF: Please enter Name of the firm in Schedule IF row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprSchIFPartenerDetail_Sheet1.Cells(i, 1).Text = "" Then
                strError = "Schedule IF: Please enter PAN of the firm in Schedule IF row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprSchIFPartenerDetail_Sheet1.Cells(i, 1).Text <> "" Then
                ' A firm PAN is reported only when ValidatePAN rejects it and its fourth character
                ' is not F.
                If ValidatePAN(sprSchIFPartenerDetail_Sheet1.Cells(i, 1).Text) = False And Mid(sprSchIFPartenerDetail_Sheet1.Cells(i, 1).Text, 4, 1) <> "F" Then
                    strError = "Schedule IF : Invalid PAN in Row No " + CStr(i + 1) + ". PAN format should be First 5 Alphabets, next 4 digits, then 1 Alphabet.4th character must be 'F'."
                    sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                    sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchIFPartenerDetail"
                    WriteErrorFile(pintRow, strError)
                    pintRow += 1
                End If
            End If
            If sprSchIFPartenerDetail_Sheet1.Cells(i, 4).Text = "" Then
                strError = "Schedule IF: Please enter percentage share in profit of the firm in Schedule IF Row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprSchIFPartenerDetail_Sheet1.Cells(i, 5).Text = "" Then
                strError = "Schedule IF: Please enter amount of share in profit in Schedule IF row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprSchIFPartenerDetail_Sheet1.Cells(i, 6).Text = "" Then
                strError = "Schedule IF: Please enter Capital Balance as on 31st March in the firm in Schedule IF row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'End
 
        If Val(txtGrossTotalIncome.Text) = 0 And Val(txtTaxPayable.Text) > 0 Then
            ' Reported when gross total income reads zero but tax payable is positive.
            strError = "Tax computation has been disclosed but Gross Total Income is nil"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 6
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtGrossTotalIncome"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If Val(txtTaxPayable.Text) > 0 Then
            ' Recorded like the other errors whenever tax payable is positive, so it is listed in
            ' the validation sheet alongside genuine mismatches.
            strError = "Return showing Tax Payable."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 7
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "txtTaxPayable"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Schedule TDS16 - salary income
        If sprTDS16_Sheet1.NonEmptyRowCount > 0 Then
            'Validation to check salary income 
            Dim dblSalaryReported As Long = 0
            ' Adds column 2 of every salary TDS row into dblSalaryReported.
            For i = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
                dblSalaryReported += Val(sprTDS16_Sheet1.Cells(i, 2).Value)
            Next
            ' The threshold is the reported total minus 10%, rounded with Math.Round to whole
            ' units using banker's rounding. For example, 500000 reported gives 450000, so a
            ' salary of 440000 is reported and 450000 is not. A total of 25 gives 2.5, which
            ' rounds to 2.
            If Val(txtSalIncome.Text) < dblSalaryReported - (Math.Round(dblSalaryReported * 0.1, 0)) Then
                strError = "Amount of salary disclosed in " & Chr(34) & "Income details/Part BTI" & Chr(34) & " (" & txtSalIncome.Text & _
                      ") is less than 90% of Salary reported in Schedule TDS1. (" & _
                      dblSalaryReported.ToString() + ") . Note : If you have imported TDS from 26AS then in 26AS " & _
                      "it is the Amount Paid and Not the Income Chargeable under head salary for this " & _
                      "user are requested to give Income Chargeable under the head Salary as per Form 16 " & _
                      "received from employer in Schedule TDS1 - TDS On Salary (Form 16 Details)."
                ' Column 1 gets an empty name as its Tag because this error is not tied to a
                ' single control.
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 14
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = ""
                WriteErrorFile(pintRow, strError)
                pintRow += 1
                ' Offered only when exactly one salary TDS row exists and the salary figure is
                ' positive. With several rows, it is unclear which row would receive the value.
                If Val(txtSalIncome.Text) > 0 And sprTDS16_Sheet1.NonEmptyRowCount = 1 Then
                    If MsgBox(strError & " .Do you want to put Salary Income in Schedule Salary TDS 'Income chargeable under the head Salaries'", _
                              MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Yes overwrites the chargeable salary in row 0, column 2, with the Income
                        ' details figure. The error row has already been written, so it still
                        ' counts for this run.
                        sprTDS16_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
                    End If
                End If
            End If
        End If
        'Schedule FSI validation
        For i = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
            ' Every FSI row needs an income head in column 3.
            If sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "" Then
                strError = "Please select Income head in Schedule FSI Row No. " + (i + 1).ToString()
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 24
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchdFSI"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next i
        'end 

        If (sprITR2SchdFSI_Sheet1.NonEmptyRowCount = 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0) Or _
            (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount = 0) Then
            ' The Or joins the two one-sided cases, so FSI and TR must both have rows or both be
            ' empty.
            strError = "Schedule FSI: If Schedule FSI is present then provide the details in Schedule TR also or vice-versa."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 24
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchdFSI"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        If cboYNOutsideIndia.Text = "Yes" And sprSchITR2FAA_Sheet1.NonEmptyRowCount = 0 And _
            sprITR2SchFAB_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAC_Sheet1.NonEmptyRowCount = 0 And _
            sprITR2SchFAD_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAE_Sheet1.NonEmptyRowCount = 0 And _
            sprITR2SchFAF_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAG_Sheet1.NonEmptyRowCount = 0 Then

            ' Applies only when cboYNOutsideIndia reads exactly "Yes" and all seven FA sheets are
            ' empty.
            strError = "Please enter any one table in Schedule FA"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = ""
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Schedule FA A Shares Validatin
        For i = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1

            ' FA A requires columns 1 to 7, 11 and 12 on each row. Columns 8 to 10 are not
            ' checked.
            If sprSchITR2FAA_Sheet1.Cells(i, 1).Text = "" Then
                strError = "SCHEDULE FA A: Enter the Country Code in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchITR2FAA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(i, 2).Text = "" Then
                strError = "SCHEDULE FA A: Enter the Bank Name in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchITR2FAA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(i, 3).Text = "" Then
                strError = "SCHEDULE FA A: Enter the Address of Bank in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchITR2FAA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(i, 4).Text = "" Then
                strError = "SCHEDULE FA A: Enter the Name mentioned in the account in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchITR2FAA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(i, 5).Text = "" Then
                strError = "SCHEDULE FA A: Please select status from drop-down in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchITR2FAA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(i, 6).Text = "" Then
                strError = "SCHEDULE FA A: Please enter the Account Number in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchITR2FAA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(i, 7).Text = "" Then
                strError = "SCHEDULE FA A: Please enter Account Opening Date in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchITR2FAA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(i, 11).Text = "" Then
                strError = "SCHEDULE FA A: Please enter the schedule where offered in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchITR2FAA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(i, 12).Text = "" Then
                strError = "SCHEDULE FA A: Please enter the item number of schedule in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchITR2FAA"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'end

        'Schedule FA B Investemnt Entity Validations
        For i = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1

            ' FA B requires columns 1, 3, 4, 5, 6, 9, 11 and 12. Column 2 and columns 7, 8 and 10
            ' are not checked.
            If sprITR2SchFAB_Sheet1.Cells(i, 1).Text = "" Then
                strError = "SCHEDULE FA B: Enter the Country Code in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(i, 3).Text = "" Then
                strError = "SCHEDULE FA B: Please enter the Name of the Entity in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(i, 4).Text = "" Then
                strError = "SCHEDULE FA B: Please enter the Address of the Entity in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(i, 5).Text = "" Then
                strError = "SCHEDULE FA B: Please enter the nature of interest in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(i, 6).Text = "" Then
                strError = "SCHEDULE FA B: Please enter Holding Date in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(i, 9).Text = "" Then
                strError = "SCHEDULE FA B: Please enter Nature of Income in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(i, 11).Text = "" Then
                strError = "SCHEDULE FA B: Please enter the Schedule where offered in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(i, 12).Text = "" Then
                strError = "SCHEDULE FA B: Please enter Item number of schedule in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAB"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'end

        'Schedule FA C Immovable Property Validations
        For i = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1

            ' FA C requires columns 1, 3, 4, 7, 9 and 10 on each row.
            If sprITR2SchFAC_Sheet1.Cells(i, 1).Text = "" Then
                strError = "SCHEDULE FA C: Enter the Country Code in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAC"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAC_Sheet1.Cells(i, 3).Text = "" Then
                strError = "SCHEDULE FA C: Please select Ownership from drop-down in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAC"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAC_Sheet1.Cells(i, 4).Text = "" Then
                strError = "SCHEDULE FA C: Please enter Date of acquisition in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAC"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAC_Sheet1.Cells(i, 7).Text = "" Then
                strError = "SCHEDULE FA C: Please enter the Nature of Income in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAC"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAC_Sheet1.Cells(i, 9).Text = "" Then
                strError = "SCHEDULE FA C: Please enter the Schedule where offered in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAC"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAC_Sheet1.Cells(i, 10).Text = "" Then
                strError = "SCHEDULE FA C: Please enter Item number of schedule in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAC"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'end

        'Schedule FA D - Other Asset Validations
        For i = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1

            ' FA D requires columns 1 to 4, 7, 9 and 10 on each row.
            If sprITR2SchFAD_Sheet1.Cells(i, 1).Text = "" Then
                strError = "SCHEDULE FA D: Enter the Country Code in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAD_Sheet1.Cells(i, 2).Text = "" Then
                strError = "SCHEDULE FA D: Please enter the Nature of Asset in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAD_Sheet1.Cells(i, 3).Text = "" Then
                strError = "SCHEDULE FA D: Please select Ownership from drop-down in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAD_Sheet1.Cells(i, 4).Text = "" Then
                strError = "SCHEDULE FA D: Please enter Date of acquisition in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAD_Sheet1.Cells(i, 7).Text = "" Then
                strError = "SCHEDULE FA D: Please enter the Nature of Income in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAD_Sheet1.Cells(i, 9).Text = "" Then
                strError = "SCHEDULE FA D: Please enter the Schedule where offered in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAD_Sheet1.Cells(i, 10).Text = "" Then
                strError = "SCHEDULE FA D: Please enter Item number of schedule in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAD"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'end

        'Schedule FA E Financial Interest Entity Validations
        For i = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1

            ' FA E requires columns 1, 2, 3, 5, 8 and 9. Column 1 is checked as an institution
            ' address, not as a country code.
            If sprITR2SchFAE_Sheet1.Cells(i, 1).Text = "" Then
                strError = "SCHEDULE FA E: Please enter the Address of the Institution in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAE"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAE_Sheet1.Cells(i, 2).Text = "" Then
                strError = "SCHEDULE FA E: Please enter the Name of the account holder in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAE"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAE_Sheet1.Cells(i, 3).Text = "" Then
                strError = "SCHEDULE FA E: Please enter the Account Number in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAE"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAE_Sheet1.Cells(i, 5).Text = "" Then
                strError = "SCHEDULE FA E: Please select an option from drop-down in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAE"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If


            If sprITR2SchFAE_Sheet1.Cells(i, 8).Text = "" Then
                strError = "SCHEDULE FA E: Please enter the Schedule where offered in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAE"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAE_Sheet1.Cells(i, 9).Text = "" Then
                strError = "SCHEDULE FA E: Please enter Item number of schedule in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAE"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

        Next
        'end

        'Schedule FA F Trust Validations
        For i = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1

            ' FA F requires columns 1 to 11, 14 and 15 on each row.
            If sprITR2SchFAF_Sheet1.Cells(i, 1).Text = "" Then
                strError = "SCHEDULE FA F: Enter the Country Code in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(i, 2).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Name of the trust in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(i, 3).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the address of the trust in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(i, 4).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Name of other trustees in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(i, 5).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the address of other trustees in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(i, 6).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Name of Settlor in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(i, 7).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the address of Settlor in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(i, 8).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Name of Beneficiaries in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If


            If sprITR2SchFAF_Sheet1.Cells(i, 9).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the address of Beneficiaries in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(i, 10).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Date since position held in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If


            If sprITR2SchFAF_Sheet1.Cells(i, 11).Text = "" Then
                strError = "SCHEDULE FA F: Please select an option from drop-down in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If


            If sprITR2SchFAF_Sheet1.Cells(i, 14).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Schedule where offered in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(i, 15).Text = "" Then
                strError = "SCHEDULE FA F: Please enter Item number of schedule in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAF"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

        Next
        'end

        'Schedule FA G Cash Value Insurance Contracts Validations
        For i = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1

            ' FA G requires columns 1, 2, 3, 5, 6, 8 and 9 on each row.
            If sprITR2SchFAG_Sheet1.Cells(i, 1).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the Country Code in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAG"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAG_Sheet1.Cells(i, 2).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the name of person in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAG"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAG_Sheet1.Cells(i, 3).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the address of person in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAG"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If


            If sprITR2SchFAG_Sheet1.Cells(i, 5).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the Nature of income in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAG"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAG_Sheet1.Cells(i, 6).Text = "" Then
                strError = "SCHEDULE FA G: PPlease select an option from drop-down in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAG"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If


            If sprITR2SchFAG_Sheet1.Cells(i, 8).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the Schedule where offered in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAG"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprITR2SchFAG_Sheet1.Cells(i, 9).Text = "" Then
                strError = "SCHEDULE FA G: Please enter Item number of schedule in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 25
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprITR2SchFAG"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'end

        'START SCHEDULE BP DETAILS
        For i = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            ' Each BP1 description must be present and at most 50 characters. Exactly 50 passes
            ' and 51 fails.
            If sprBP1_Sheet1.Cells(i, 0).Text = "" Or Len(sprBP1_Sheet1.Cells(i, 0).Text) > 50 Then
                strError = "SCHEDULE BP: Please enter Any Other exempt Income/Description upto 50 Character in row No." + (i + 1).ToString
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 10
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprBP1"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'END 

        dblTotal = 0
        ' The four P&L detail sheets are each summed from column 1 and compared with one P&L
        ' account cell in column 6: sheet 1 with row 5, sheet 2 with row 25, sheet 3 with row 111,
        ' and sheet 4 with row 113. For example, detail rows of 700 and 300 require the P&L cell
        ' to read 1000.
        For i = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            dblTotal = dblTotal + Val(sprPLDetails1_Sheet1.Cells(i, 1).Value)
        Next
        If Val(sprPLAccount_Sheet1.Cells(5, 6).Value) <> dblTotal Then
            strError = "Profit && Loss a/c : Please enter details in Other operating revenues"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 3
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPLAccount"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        dblTotal = 0
        ' Sums the second detail sheet for comparison with P&L row 25.
        For i = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            dblTotal = dblTotal + Val(sprPLDetails2_Sheet1.Cells(i, 1).Value)
        Next
        If Val(sprPLAccount_Sheet1.Cells(25, 6).Value) <> dblTotal Then
            strError = "Profit && Loss a/c : Please enter details in Any other income (specify nature and amount)"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 3
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPLAccount"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        dblTotal = 0
        ' Sums the third detail sheet for comparison with P&L row 111.
        For i = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            dblTotal = dblTotal + Val(sprPLDetails3_Sheet1.Cells(i, 1).Value)
        Next
        If Val(sprPLAccount_Sheet1.Cells(111, 6).Value) <> dblTotal Then
            strError = "Profit && Loss a/c : Please enter details in Other expenses (specify nature and amount )"
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 3
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPLAccount"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        dblTotal = 0
        ' Sums the fourth detail sheet for comparison with P&L row 113.
        For i = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            dblTotal = dblTotal + Val(sprPLDetails4_Sheet1.Cells(i, 1).Value)
        Next
        If Val(sprPLAccount_Sheet1.Cells(113, 6).Value) <> dblTotal Then
            strError = "Profit && Loss a/c : Please enter details in Bad debts."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 3
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPLAccount"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Any Other Income Details From Profit & Loss Detail
        dblTotal = 0
        ' BP1 amounts in column 1 must sum to Schedule BP cell (13, 5).
        For i = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            dblTotal = dblTotal + Val(sprBP1_Sheet1.Cells(i, 1).Value)
        Next
        If Val(sprSchBP_Sheet1.Cells(13, 5).Value) <> dblTotal Then
            strError = "Schedule BP : Please enter details in Any Other exempt Income ."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 10
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchBA"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If
        ' Fires when BP cell (13, 5) is positive and BP1 has no rows. In that situation dblTotal
        ' above is 0, so the previous check fires as well.
        If Val(sprSchBP_Sheet1.Cells(13, 5).Value) > 0 And sprBP1_Sheet1.NonEmptyRowCount = 0 Then
            strError = "Schedule BP : Please enter details in Any Other exempt Income ."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 10
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchBA"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If
        'end 

        'Sr. No1
        If Val(sprSchBP_Sheet1.Cells(1, 5).Value) <> Val(Val(sprPLAccount_Sheet1.Cells(125, 6).Value) + Val(sprPLAccount_Sheet1.Cells(143, 6).Value)) Then
            ''Wriiten VAlidation
            strError = "Schedule BP:" + "Sr. No 1 Profit before Tax as per P&L a/c=" + Val(sprSchBP_Sheet1.Cells(1, 5).Value).ToString + _
                "  should be equal to " + " Part A-P&L:(item 45 or item 53d)=" + ( _
                Val(sprPLAccount_Sheet1.Cells(143, 6).Value) + Val(sprPLAccount_Sheet1.Cells(125, 6).Value)).ToString()

            ''Code for Validation send to XMLValidation to write into sprError Sheet
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 10
            ' Schedule BP cell (1, 5) must equal P&L cells (125, 6) plus (143, 6). For example,
            ' 80000 and 20000 require 100000.
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPLAccount"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If
        'END

        'Sr. No 11
        If Val(sprSchBP_Sheet1.Cells(24, 5).Value) <> Val(sprPLAccount_Sheet1.Cells(124, 6).Value) Then
            ''Wriiten VAlidation
            strError = "Schedule BP:" + "Sr. No 11  Depreciation dedited to P&l a/c=" + Val(sprSchBP_Sheet1.Cells(24, 5).Value).ToString + _
                "  should be equal to, " + "Part-A P&L Account: Sr. No 44=" + Val(sprPLAccount_Sheet1.Cells(124, 6).Value).ToString()

            ''Code for Validation send to XMLValidation to write into sprError Sheet
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 10
            ' Depreciation in BP row 24 must equal P&L cell (124, 6).
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPLAccount"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If


        'Sr. No 12
        If Val(sprSchBP_Sheet1.Cells(26, 5).Value) <> Val(sprDEP_Sheet1.Cells(17, 2).Value) Then
            ''Wriiten VAlidation
            strError = "Schedule BP:" + "Sr. No.12(i)-Depreciation allowable u/s 32(1)(ii)=" + Val(sprSchBP_Sheet1.Cells(26, 5).Value).ToString + _
                "  should be equal to, " + " Schedule DEP: Sr. No 6=" + Val(sprDEP_Sheet1.Cells(17, 2).Value).ToString()

            ''Code for Validation send to XMLValidation to write into sprError Sheet
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 10
            ' BP row 26 must equal Schedule DEP cell (17, 2).
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchBP"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If


        'Sec 44ADA opted but no gross receipts of profession in P&L a/c
        If Val(sprSchBP_Sheet1.Cells(56, 5).Value) > 0 And Val(sprPLAccount_Sheet1.Cells(7, 6).Value) + Val(sprPLAccount_Sheet1.Cells(139, 6).Value) = 0 Then
            ' A positive 44ADA figure in BP cell (56, 5) requires P&L cells (7, 6) and (139, 6)
            ' not to sum to zero.
            strError = "Schedule BP: you have opted sec 44ADA in schedule BP but amount of Gross Receipt of Prefession in Profit & Loss a/c not filled."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 10
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSchBP"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        '  Sr. No 14
        If Val(sprSchBP_Sheet1.Cells(30, 5).Value) <> Val(sprOI_Sheet1.Cells(33, 4).Value) Then
            ''Wriiten VAlidation
            strError = "Schedule BP:" + "Sr. No 14-Amount Debited to P&L,to extended disallowable u/s(36)=" + Val(sprSchBP_Sheet1.Cells(30, 5).Value).ToString + _
                "  should be equal to, " + "Sr. No 6r of Part-OI=" + Val(sprOI_Sheet1.Cells(33, 4).Value).ToString()

            ''Code for Validation send to XMLValidation to write into sprError Sheet
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 4
            ' BP rows are tied to Part OI cells in column 4 as follows: row 30 to 33, row 31 to
            ' 44, row 32 to 55, row 33 to 63, row 34 to 80, row 45 to 56, and row 46 to 71. Each
            ' pair is compared after Val, and the message shows both figures.
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprOI"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        ' Sr. No 15
        If Val(sprSchBP_Sheet1.Cells(31, 5).Value) <> Val(sprOI_Sheet1.Cells(44, 4).Value) Then
            ''Wriiten VAlidation
            strError = "Schedule BP:" + "Sr. No15-Amount Debited to P&L,to extended disallowable u/s(37)=" + Val(sprSchBP_Sheet1.Cells(31, 5).Value).ToString + _
                " , should be equal to," + " Sr. No 7j of Part-OI=" + Val(sprOI_Sheet1.Cells(44, 4).Value).ToString()

            ''Code for Validation send to XMLValidation to write into sprError Sheet
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 4
            ' BP row 31 against OI row 44.
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprOI"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        ''Sr. No 16
        If Val(sprSchBP_Sheet1.Cells(32, 5).Value) <> Val(sprOI_Sheet1.Cells(55, 4).Value) Then
            ''Wriiten VAlidation
            strError = "Schedule BP:" + "Sr. No 16-Amount Debited to P&L,to extended disallowable u/s(40)=" + Val(sprSchBP_Sheet1.Cells(32, 5).Value).ToString + _
                ", should be equal to," + " Sr. No 8Ai of Part-OI)=" + Val(sprOI_Sheet1.Cells(55, 4).Value).ToString()

            ''Code for Validation send to XMLValidation to write into sprError Sheet
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 4
            ' BP row 32 against OI row 55.
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprOI"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Sr. No 17
        If Val(sprSchBP_Sheet1.Cells(33, 5).Value) <> Val(sprOI_Sheet1.Cells(63, 4).Value) Then
            ''Wriiten VAlidation
            strError = "Schedule BP:" + "Sr. No17-Amount Debited to P&L,to extended disallowable u/s(40A)=" + Val(sprSchBP_Sheet1.Cells(33, 5).Value).ToString + _
                ", should be equal to," + " Sr. No 9f of Part-OI)=" + Val(sprOI_Sheet1.Cells(63, 4).Value).ToString()

            ''Code for Validation send to XMLValidation to write into sprError Sheet
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 4
            ' BP row 33 against OI row 63.
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprOI"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If


        'Sr. No 18
        If Val(sprSchBP_Sheet1.Cells(34, 5).Value) <> Val(sprOI_Sheet1.Cells(80, 4).Value) Then
            ''Wriiten VAlidation
            strError = "Schedule BP:" + "Sr. No 18-Amount Debited to P&L,to extended disallowable u/s(43B)=" + Val(sprSchBP_Sheet1.Cells(34, 5).Value).ToString + _
                " should be equal to, " + "Sr. No11g of Part-OI=" + Val(sprOI_Sheet1.Cells(80, 4).Value).ToString()

            ''Code for Validation send to XMLValidation to write into sprError Sheet
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 4
            ' BP row 34 against OI row 80.
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprOI"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        ''Sr. No 29
        If Val(sprSchBP_Sheet1.Cells(45, 5).Value) <> Val(sprOI_Sheet1.Cells(56, 4).Value) Then
            ''Wriiten VAlidation
            strError = "Schedule BP:" + "Point No 29-Any amount disallowed u/s 40 in any preceding previous year=" + Val(sprSchBP_Sheet1.Cells(45, 5).Value).ToString + _
                " should be equal to, " + "Point 8B of Part-OI=" + Val(sprOI_Sheet1.Cells(56, 4).Value).ToString()

            ''Code for Validation send to XMLValidation to write into sprError Sheet
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 4
            ' BP row 45 against OI row 56.
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprOI"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'Sr. No 30
        If Val(sprSchBP_Sheet1.Cells(46, 5).Value) <> Val(sprOI_Sheet1.Cells(71, 4).Value) Then
            ''Wriiten VAlidation
            strError = "Schedule BP:" + "Point No 30-Any amount disallowed u/s 43B in any preceding previous year but allowable during the previous year=" + Val(sprSchBP_Sheet1.Cells(46, 5).Value).ToString + _
                " should be equal to, " + "10g of Part-OI=" + Val(sprOI_Sheet1.Cells(71, 4).Value).ToString()

            ''Code for Validation send to XMLValidation to write into sprError Sheet
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 4
            ' BP row 46 against OI row 71.
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprOI"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        'validation For Profit & Loss a/c only in case of Non Schedule Assessees

        'sprPLDetails1 Validation
        For i = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            ' Descriptions in the first three P&L detail sheets must be present and at most 50
            ' characters.
            If sprPLDetails1_Sheet1.Cells(i, 0).Text = "" Or Len(sprPLDetails1_Sheet1.Cells(i, 0).Text) > 50 Then
                strError = "Profit and Loss a/c :-Please enter other Operating Revenues details upto 50 Character."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 3
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPLDetails1"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next

        'sprPLDetails2 Validation
        For i = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails2_Sheet1.Cells(i, 0).Text = "" Or Len(sprPLDetails2_Sheet1.Cells(i, 0).Text) > 50 Then
                strError = "Profit and Loss a/c :-Please enter Any other Income details upto 50 Character."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 3
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPLDetails2"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next

        'sprPLDetails3 Validation
        For i = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails3_Sheet1.Cells(i, 0).Text = "" Or Len(sprPLDetails3_Sheet1.Cells(i, 0).Text) > 50 Then
                strError = "Profit and Loss a/c :-Please enter Other Expenses Details upto 50 Character."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 3
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPLDetails3"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            ' A row with an empty description and a zero amount gets this message in addition to
            ' the empty-description message above.
            If sprPLDetails3_Sheet1.Cells(i, 0).Text = "" And Val(sprPLDetails3_Sheet1.Cells(i, 1).Value) = 0 Then
                strError = "Profit and Loss a/c :-Please enter Other Expenses Details upto 50 Character."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 3
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPLDetails3"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If


            ' Negative amounts in the other-expenses detail are reported. Zero passes.
            If Val(sprPLDetails3_Sheet1.Cells(i, 1).Value) < 0 Then
                strError = "Profit and Loss a/c :-Please enter only Positive Amount in Other Expenses ."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 3
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPLDetails3"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

        Next
        'end

        ' STCG
        If Val(sprSTCG_Sheet1.Cells(50, 4).Value) <> Val(sprDCG_Sheet1.Cells(17, 2).Value) Then

            ' STCG cell (50, 4) must equal Schedule DCG cell (17, 2).
            strError = "STCG on depreciable assets at Schedule CG is different with the amount at Schedule DCG ."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 13
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSTCG"
            WriteErrorFile(pintRow, strError)
            pintRow += 1

        End If

        ' A positive STCG cell (11, 4) requires at least one row in the STCG detail sheet.
        If Val(sprSTCG_Sheet1.Cells(11, 4).Value) > 0 And sprSTCG1_Sheet1.NonEmptyRowCount = 0 Then
            strError = "Schedule CG: (STCG) enter details in point Id."
            sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 13
            sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSTCG"
            WriteErrorFile(pintRow, strError)
            pintRow += 1
        End If

        For i = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
            ' Each STCG detail row needs a section code in column 0. The message carries no row
            ' number.
            If sprSTCG1_Sheet1.Cells(i, 0).Text = "" Then
                strError = "Schedule CG: (STCG) Select Section Code in  details of Point Id."
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 13
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprSTCG"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next

        For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            ' Each PTI row needs a business name and a PAN of exactly 10 characters. The PAN
            ' format itself is not checked with ValidatePAN.
            If sprPTI_Sheet1.Cells(i, 0).Text = "" Then
                strError = "Schedule PTI: Enter Business name in Row No." + (i + 1).ToString()
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPTI"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If Len(sprPTI_Sheet1.Cells(i, 1).Text) <> 10 Then
                strError = "Schedule PTI: Enter Business PAN in Row No." + (i + 1).ToString()
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 22
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprPTI"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next
        'end

        'Schedule AL

        For i = 0 To sprImmovableAsset_Sheet1.NonEmptyRowCount - 1
            ' Each immovable-asset row needs a description of 1 to 25 characters, address fields
            ' in columns 1 and 4 to 7, and a PIN of exactly 6 characters.
            If sprImmovableAsset_Sheet1.Cells(i, 0).Text = "" Or Len(sprImmovableAsset_Sheet1.Cells(i, 0).Text) > 25 Then
                strError = "Schedule AL : Description should not be blank or less than 25 Character in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprImmovableAsset"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprImmovableAsset_Sheet1.Cells(i, 1).Text = "" Then
                strError = "Schedule AL : Flat/ Door/ Block No. in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprImmovableAsset"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprImmovableAsset_Sheet1.Cells(i, 4).Text = "" Then
                strError = "Schedule AL : Area/ Locality in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprImmovableAsset"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If


            If sprImmovableAsset_Sheet1.Cells(i, 5).Text = "" Then
                strError = "Schedule AL : Town/ City/ District in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprImmovableAsset"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprImmovableAsset_Sheet1.Cells(i, 6).Text = "" Then
                strError = "Schedule AL : State in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprImmovableAsset"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprImmovableAsset_Sheet1.Cells(i, 7).Text = "" Then
                strError = "Schedule AL : Country in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprImmovableAsset"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            ' Only length is tested. A 6-character PIN passes whatever its content.
            If Len(sprImmovableAsset_Sheet1.Cells(i, 8).Text) <> 6 Then
                strError = "Schedule AL : PIN code in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprImmovableAsset"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next

        'Schedule AOP
        For i = 0 To sprAOPDetails_Sheet1.NonEmptyRowCount - 1
            ' Each AOP row needs a name of 1 to 50 characters and a PAN of exactly 10 characters.
            ' The address fields and PIN are checked the same way as the immovable-asset rows, but
            ' one column further right.
            If sprAOPDetails_Sheet1.Cells(i, 0).Text = "" Or Len(sprAOPDetails_Sheet1.Cells(i, 0).Text) > 50 Then
                strError = "Schedule AL : NameOfFirm should not be blank or less than 50 Character in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprAOPDetails"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            'Name and PAN of Firm
            If Len(sprAOPDetails_Sheet1.Cells(i, 1).Text) <> 10 Then
                ' Length alone decides the PAN check. ValidatePAN is not called for AOP rows.
                strError = "Schedule AL : Pan Of Firm in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprAOPDetails"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprAOPDetails_Sheet1.Cells(i, 2).Text = "" Then
                strError = "Schedule AL : Flat/ Door/ Block No. in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprAOPDetails"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprAOPDetails_Sheet1.Cells(i, 5).Text = "" Then
                strError = "Schedule AL : Area/ Locality in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprAOPDetails"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprAOPDetails_Sheet1.Cells(i, 6).Text = "" Then
                strError = "Schedule AL : Town/ City/ District in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprAOPDetails"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprAOPDetails_Sheet1.Cells(i, 7).Text = "" Then
                strError = "Schedule AL : State in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprAOPDetails"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If sprAOPDetails_Sheet1.Cells(i, 8).Text = "" Then
                strError = "Schedule AL : Country in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprAOPDetails"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If

            If Len(sprAOPDetails_Sheet1.Cells(i, 9).Text) <> 6 Then
                strError = "Schedule AL : PIN code in Row No. " + CStr(i + 1) & ""
                sprValidation_Sheet1.Cells(pintRow, cColSr).Tag = 26
                sprValidation_Sheet1.Cells(pintRow, cColField).Tag = "sprAOPDetails"
                WriteErrorFile(pintRow, strError)
                pintRow += 1
            End If
        Next

        ' The single point where validity is decided: any non-empty row left in the validation
        ' sheet marks the data invalid.
        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then IsValid = False


        ' With intButton 0 and no errors, the success message is shown before ComputationDetails
        ' runs.
        If IsValid = True And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ComputationDetails()
        ElseIf IsValid = False And intButton = 1 Then
            ' With intButton 1 and errors, the XML has already been written to filePath. The
            ' message reports that, and tab 27 is selected.
            MsgBox("XML file Generated in " + filePath + " but Error Found During Validation.", MsgBoxStyle.Critical)
            TabControl1.SelectTab(27)
        ElseIf IsValid = True And intButton = 1 Then
            ' With intButton 1 and no errors, the message wording depends on whether tax payable
            ' is positive.
            If Val(txtTaxPayable.Text) > 0 Then
                MsgBox("XML File is a Valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." + vbCrLf + "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical)
            Else
                MsgBox("XML File Genarated is a Valid XML File." + vbCrLf + " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information)
            End If

            ' Schema validation runs before ComputationDetails, and the background worker starts
            ' only after both.
            Call SchemaValidation("4", filePath)
            ComputationDetails()
            ' The worker starts only when blnNonAck is False. BackgroundWorker.RunWorkerAsync
            ' raises InvalidOperationException if the worker is still busy from an earlier call.
            If blnNonAck = False Then
                bw.RunWorkerAsync()
            End If
        Else
            ' Covers intButton 0 with errors, and any intButton other than 0 or 1, whatever the
            ' result.
            TabControl1.SelectTab(27)
        End If
    End Sub

End Class
