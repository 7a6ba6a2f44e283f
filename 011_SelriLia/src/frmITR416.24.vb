' Runs every data-entry check for the return held on this form before its XML file is accepted,
' across text boxes, combo boxes and many FarPoint sheets (personal details, filing status, audit,
' business codes, income schedules, tax payments, bank accounts, donations, foreign assets and the
' P&L and BP schedules). Each failed check stores two tags in the validation sheet at the shared
' row cursor intCount, passes the same index and a message to WriteErrorFile, then moves the
' cursor on. No check stops the run, so one call reports every problem at once. Only after all
' checks does the method look at the validation sheet. The intButton argument then decides among a
' success message, schema validation of filePath, the computation step, starting bw, or switching
' to the tab that shows the errors.
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

#Region "Check XML For Validation"

    ''' <summary>
    ''' Every check runs in a fixed order with no early exit, and the outcome is decided only at the
    ''' end from sprValidation_Sheet1. One check can change data: it may offer, through a message
    ''' box, to copy salary into sprTDS16_Sheet1. So this is not a read-only pass, and a caller that
    ''' validates twice can see different results.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal intButton As Short)
        'Button 0 for Validate the XML File 
        'Button 1 for Create, Validate the XML File and Generate the Return file.
        Dim strErrorMsg As String
        ' intCount is the row cursor shared by every check. Each failure must set both tag cells
        ' and call WriteErrorFile with the same value before incrementing it, or a message and its
        ' tags end up on different rows.
        Dim intCount As Integer
        Dim intRow As Integer
        ' sAns holds the employer PAN text of the salary row being checked, so the long PAN test
        ' below reads one local value instead of the cell each time.
        Dim sAns As String
        ' Despite its prefix this is a Boolean. It starts True and is cleared only by the final
        ' test of the validation sheet, not by any single check.
        Dim intFlage As Boolean
        intFlage = True

        ' Clears whatever the previous validation run left in the sheet, data only, so a fixed
        ' problem does not linger as an old message.
        Me.sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount - 1, True)
        ' The sheet is reset to 50 rows and 2 columns. In each row the column 0 tag takes a
        ' numeric code that is the same for checks in the same section (0 for personal and filing
        ' fields, 7 for tax paid and refund), and the column 1 tag takes the name of the control
        ' or sheet the message refers to.
        Me.sprValidation_Sheet1.RowCount = 50
        Me.sprValidation_Sheet1.ColumnCount = 2
        ' Error rows fill from row 0 downward in the order the checks below run.
        intCount = 0

        ' Required-field checks compare the text with "" exactly, so a field holding only spaces
        ' counts as filled and passes.
        If txtLastName.Text = "" Then
            strErrorMsg = "PERSONAL INFORMATION : Last Name or Surname is mandatory."
            ' Pattern used by every check: the column 0 tag gets the section code, the column 1
            ' tag gets the control name, and WriteErrorFile gets the same row index and the
            ' message.
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtLastName"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' An empty PAN is reported here and then goes through the format test below as well, so a
        ' blank PAN can yield two rows.
        If txtPAN.Text = "" Then
            strErrorMsg = "PERSONAL INFORMATION : PAN of Assessee is mandatory."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtPAN"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' An error is raised only when ValidatePAN rejects the value and its fourth character is
        ' neither "P" nor "H". A value whose fourth character is "P" passes whatever ValidatePAN
        ' returns. Mid returns "" for a value shorter than four characters, which is neither
        ' letter.
        If (ValidatePAN(txtPAN.Text) = False) And (Mid(txtPAN.Text, 4, 1) <> "P") And (Mid(txtPAN.Text, 4, 1) <> "H") Then
            strErrorMsg = "PERSONAL INFORMATION : Check the PAN of Assessee."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtPAN"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' IsDate on the masked text fails both for an empty mask and for an impossible date, so
        ' this one message covers both cases.
        If Not IsDate(mskDOB.Text) Then
            strErrorMsg = "PERSONAL INFORMATION : Date of Birth is mandatory."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "mskDOB"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        ElseIf Not IsDate(mskDOB.Text) Then
            strErrorMsg = "PERSONAL INFORMATION : Invalid Date of Birth."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "mskDOB"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Status, country, state and the other combo checks test the displayed Text, so typed text
        ' that is not in the list still passes.
        If cboStatus.Text = "" Then
            strErrorMsg = "PERSONAL INFORMATION : select Status of PAN, Select 'I' for Individual or 'H' for HUF."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboStatus"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        If txtAddress1.Text = "" Then
            strErrorMsg = "PERSONAL INFORMATION : Flat / Door / Block number are mandatory."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtAddress1"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If txtAddress4.Text = "" Then
            strErrorMsg = "PERSONAL INFORMATION : Area / Locality are mandatory."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtAddress4"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Town or city must be non-empty; no list lookup is done.
        If txtCity.Text = "" Then
            strErrorMsg = "PERSONAL INFORMATION : Town/City/District are mandatory."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtCity"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Country is required only as non-empty text.
        If cboCountry.Text = "" Then
            strErrorMsg = "PERSONAL INFORMATION : Enter Country. Should not be left blank"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboCountry"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' State is required only as non-empty text; the NRI hint is in the message alone and no
        ' check follows it.
        If cboState.Text = "" Then
            strErrorMsg = "PERSONAL INFORMATION : Select the State from the list provided. NRI can select Other from the list."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboState"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Only the length is tested: "12345" is flagged, while "1234567" and "ABCDEF" both pass
        ' because they have at least 6 characters.
        If Len(txtPIN.Text) < 6 Then
            strErrorMsg = "PERSONAL INFORMATION : Enter 6 digit pincode. (NRI can enter 999999)."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtPIN"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Employer category is required for every status; choosing NA for HUF is up to the user.
        If cboEmployerCategory.Text = "" Then
            strErrorMsg = "PERSONAL INFORMATION : Select Employer Category from the list provided. For HUF select NA for Employer category."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboEmployerCategory"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' Gender is required only when the status text starts with "IND" (a case-sensitive prefix
        ' test), so other statuses may leave it blank.
        If cboSex.Text = "" And cboStatus.Text.StartsWith("IND") Then
            strErrorMsg = "PERSONAL INFORMATION : Please enter Gender."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboSex"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' The length must be exactly 10, so both 9 and 11 characters are flagged, and no digit
        ' test is made.
        If Not Len(txtMobileNo1.Text) = 10 Then
            strErrorMsg = "PERSONAL INFORMATION : Please enter 10 digit Mobile No."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtMobileNo1"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Only emptiness is checked; no e-mail format rule is applied.
        If txtEmail1.Text = "" Then
            strErrorMsg = "PERSONAL INFORMATION : Provide correct e-Mail ID. This is mandatory because Acknowledgement will be mailed to Assessee on this e-Mail ID after e-Filing"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtEmail1"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If


        ' Walks the business activity rows up to NonEmptyRowCount. A row inside that range can
        ' still have an empty code cell (for example when only the trade name was typed), and such
        ' a row is reported here with its 1-based number.
        For intRow = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            If sprBusinessActivity_Sheet1.Cells(intRow, 0).Text = "" Then
                strErrorMsg = "NATURE OF BUSINESS: Please select Business Code in row no" & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprBusinessActivity"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next

        ' Applies only when exactly one business row is filled and Schedule BP cell (53,5) is
        ' positive. A code starting "03" or "3" is then rejected: "0301" is flagged, "0401" is
        ' not.
        If (sprBusinessActivity_Sheet1.NonEmptyRowCount = 1) And Val(sprSchBP_Sheet1.Cells(53, 5).Value) > 0 Then '4.2.5
            If sprBusinessActivity_Sheet1.Cells(0, 0).Text.StartsWith("03") Or sprBusinessActivity_Sheet1.Cells(0, 0).Text.StartsWith("3") Then
                strErrorMsg = "NATURE OF BUSINESS: Selected Code is " & sprBusinessActivity_Sheet1.Cells(0, 0).Text & " not applicable in case of 44AD."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprBusinessActivity"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        End If
        ' Return code, return type and residential status are required as non-empty combo text.
        If cboReturnCode.Text = "" Then
            strErrorMsg = "FILING STATUS : Select the Return code for return file u/s. Usually would be 11 for return filed u/s 139(1). "
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboReturnCode"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        If cboReturnType.Text = "" Then
            strErrorMsg = "FILING STATUS : Please select the Return Type"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboReturnType"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' The return code must match this exact text, including the dashes, for the
        ' Original/139(5) conflict to be caught; any other spelling in the combo skips the check.
        If cboReturnType.Text = "Original" And (cboReturnCode.Text = "17-Revised Return-139(5)") Then
            strErrorMsg = "FILING STATUS : Return type in Income Details cannot be original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboReturnType"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' A revised return needs a valid date in mskRetDate, but the tag points the user at
        ' cboReturnType rather than at the date box.
        If cboReturnType.Text = "Revised" And Not IsDate(mskRetDate.Text) Then
            strErrorMsg = "FILING STATUS : Enter the date of filing of original Return in case of Revised return."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboReturnType"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        If cboResStatus.Text = "" Then
            strErrorMsg = "FILING STATUS : Select the Residential Status."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboResStatus"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        '3.1
        If Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) <> Val(sprBalanceSheet_Sheet1.Cells(81, 6).Value) Then
            strErrorMsg = "Balance Sheet :Source of Fund= Rs." & Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value).ToString & " should be equal to Total Application Of Funds= Rs." & Val(sprBalanceSheet_Sheet1.Cells(81, 6).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 2
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprBalanceSheet"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' The three representative-assessee checks run only when rdoYes is checked; otherwise
        ' whatever is in those fields is ignored.
        If rdoYes.Checked = True Then
            If txtReprName.Text = "" Then
                strErrorMsg = "FILING STATUS : Name of Representative Assessee should not be blank."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtReprName"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If txtReprAddress.Text = "" Then
                strErrorMsg = "FILING STATUS : Address of Representative Assessee should not be blank"
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtReprAddress"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            ' The representative PAN is optional: an empty value skips the format test, and a
            ' non-empty value must pass ValidatePAN with no fourth-character exception.
            If (ValidatePAN(mskReprPAN.Text) = False) And (mskReprPAN.Text <> "") Then
                strErrorMsg = "FILING STATUS : Check the PAN of Representative Assessee"
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "mskReprPAN"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        End If '4.1
        ' Both 44AA and 44AB answers must be chosen; they use section code 1, as do the business
        ' and audit checks.
        If cboSec44AAYesNo.Text = "" Then
            strErrorMsg = "AUDIT INFORMATION : Please select whether you are liable to maintain accounts as per section 44AA."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboSec44AAYesNo"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        If cboSec44ABabYesNo.Text = "" Then
            strErrorMsg = "AUDIT INFORMATION : Please select whether you are liable for audit under section 44AB."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboSec44ABabYesNo"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' The auditor block depends on the cboAccountant answer, not on the 44AB combo. "Yes"
        ' requires all six auditor fields, "No" with an auditor name typed is flagged, and any
        ' other text (including blank) skips both branches.
        If cboAccountant.Text = "Yes" Then
            If txtAuditorName.Text = "" Then
                strErrorMsg = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor Name."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtAuditorName"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            ' The membership number must be exactly 6 characters long; its content is not tested.
            If Not Len(txtAuditorMembershipNo.Text) = 6 Then
                strErrorMsg = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor Membership No."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtAuditorMembershipNo"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If txtAuditorNameProprietorshipFirm.Text = "" Then
                strErrorMsg = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor ProprietorshipFirm Name."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtAuditorNameProprietorshipFirm"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            ' Auditor PAN is checked for emptiness only, with no ValidatePAN call.
            If mskAuditorPAN.Text = "" Then
                strErrorMsg = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor PAN No."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "mskAuditorPAN"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            ' The date is treated as missing when the masked box shows only its separators. A date
            ' with just some digits typed differs from that text and passes this test.
            If mskDateofAuditReport1.Text = "  /  /" Then
                strErrorMsg = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Audited Date."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "mskDateofAuditReport1"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            ' Same empty-mask test for the date the audit report was furnished.
            If mskFurnishingDate.Text = "  /  /" Then
                strErrorMsg = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Date of furnishing of the audit Report."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "mskFurnishingDate"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        ElseIf (cboAccountant.Text = "No") And (txtAuditorName.Text <> "") Then
            strErrorMsg = "AUDIT INFORMATION : You have entered Auditor Name and Account have been audited by an Accountant selected No."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboAccountant"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' Raised when Schedule 5A cell (7,2) is positive but cboCivilCode still reads "No".
        If (Val(sprITR2Sch5A_Sheet1.Cells(7, 2).Value) > 0) And (cboCivilCode.Text = "No") Then
            strErrorMsg = "Information regarding apportionment of income between spouses governed by Portuguese Civil Code Please Select Yes/No."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboCivilCode"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' With no business rows at all a single message is raised; otherwise each row is checked
        ' for a 4-character code and a trade name.
        If (sprBusinessActivity_Sheet1.NonEmptyRowCount = 0) Then
            strErrorMsg = "NATURE OF BUSINESS : Fill the Nature of Business Details (Code, Description and Trade Name)."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprBusinessActivity_Sheet1"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        Else
            For k = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
                ' A code must be exactly 4 characters. An empty code fails here too, so such a row
                ' gets both this message and the one from the earlier loop.
                If Len(sprBusinessActivity_Sheet1.Cells(k, 0).Text) <> 4 Then
                    strErrorMsg = "NATURE OF BUSINESS : Select proper code from list in Sr. No " & k + 1 & " of Nature of business"
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprBusinessActivity"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
                ' Column 1 of each business row holds the trade name and must be non-empty.
                If sprBusinessActivity_Sheet1.Cells(k, 1).Text = "" Then
                    strErrorMsg = "NATURE OF BUSINESS : Provide the Trade Name in Sr. No " & k + 1 & " of Nature of business"
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 1
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprBusinessActivity"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
            Next
        End If

        ' From here, Schedule TI totals typed on the form are compared with the totals of their
        ' own schedules, all with section code 6. Val reads empty text as 0, so two empty boxes
        ' compare equal.
        If (Val(txtSalIncome.Text) <> Val(txtSalaryIncome.Text)) Then
            strErrorMsg = "SCHEDULE TI : Salary Income should be equal to Total of SalaryIncome of Schedule Salary "
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtSalIncome"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Checked only when the HP schedule total is positive. A loss such as -20000 skips this
        ' comparison and is handled by the CYLA loss check further down.
        If (Val(txtHPIncome.Text) <> Val(txtHousePropIncome.Text)) And (Val(txtHousePropIncome.Text) > 0) Then
            strErrorMsg = "SCHEDULE TI : HP Income should be equal to Total of HousePropert Income of ScheduleHP "
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtHPIncome"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' The business guard is on the TI side: a zero or negative TI value skips the comparison
        ' with Schedule BP cell (64,5).
        If (Val(txtPGFromBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(64, 5).Value)) And (Val(txtPGFromBusiness.Text) > 0) Then
            strErrorMsg = "SCHEDULE TI : Bussiness Income should be equal to Total of Business Income of Schedule BP "
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtPGFromBusiness"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' The first branch compares with Schedule BP (69,5) only when that figure is positive and
        ' BP (64,5) is not negative. Otherwise the ElseIf compares with the set-off sheet cell
        ' (4,4). For example, with BP (64,5) = -10000 the first branch is skipped, and TI 0
        ' against a set-off figure of 0 raises nothing.
        If (Val(txtPFFromSpeculativeBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(69, 5).Value)) And Val(sprSchBP_Sheet1.Cells(69, 5).Value) > 0 And ((Val(sprSchBP_Sheet1.Cells(64, 5).Value)) >= 0) Then
            strErrorMsg = "SCHEDULE TI : Speculative Bussiness Income should be equal to Total of Speculative Business Income of Schedule BP "
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        ElseIf Val(txtPFFromSpeculativeBusiness.Text) <> Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) Then
            strErrorMsg = "SCHEDULE TI : Speculative Bussiness Income should be equal to Total of Speculative Business Income of Schedule BP after Set Off "
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Same two-way choice for specified business, but with no positive guard on BP (76,5), so
        ' a zero there still takes the first branch whenever BP (64,5) is not negative.
        If (Val(txtPFFromSpecifiedBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(76, 5).Value)) And (Val(sprSchBP_Sheet1.Cells(64, 5).Value) >= 0) Then
            strErrorMsg = "SCHEDULE TI : Specified Bussiness Income should be equal to Total of Specified Business Income of Schedule BP "
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        ElseIf Val(txtPFFromSpecifiedBusiness.Text) <> Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) Then
            strErrorMsg = "SCHEDULE TI : Specified Bussiness Income should be equal to Total of Specified Business Income of ScheduleBP after Set Off "
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Rows 1 to 5 of column 8 of the CG set-off sheet supply the STCG 15%, STCG 30%, STCG
        ' applicable-rate, LTCG 10% and LTCG 20% totals. The CYLA checks further down read the
        ' same five cells, so moving those rows affects both groups.
        If (Val(txtSTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)) Then
            strErrorMsg = "SCHEDULE TI : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtSTCG15Per"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(txtSTCG30Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)) Then
            strErrorMsg = "SCHEDULE TI : STCG @30Per should be equal to Total of STCG30Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtSTCG30Per"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(txtSTCGAppRate.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)) Then
            strErrorMsg = "SCHEDULE TI : STCG@Applicable Rate should be equal to Total of STCG@Applicable Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtSTCGAppRate"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(txtLTCG10Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)) Then
            strErrorMsg = "SCHEDULE TI : LTCG@10Per should be equal to Total of LTCG@10Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtLTCG10Per"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        If (Val(txtLTCG20Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)) Then
            strErrorMsg = "SCHEDULE TI : LTCG@20Per should be equal to Total of LTCG@20Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtLTCG20Per"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Other-source income is compared only when the Schedule OS figure is positive.
        If (Val(txtOtherIncome.Text) <> Val(txtIncomeFrmOthSrc.Text)) And (Val(txtIncomeFrmOthSrc.Text) > 0) Then
            strErrorMsg = "SCHEDULE TI : Other Income should be equal to OtherSource Income of Schedule OS"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtOtherIncome"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Special-rate income must equal the figure on the OS tab, with no guard, so a blank on
        ' one side and a value on the other is flagged.
        If (Val(txtIncSplRate.Text) <> Val(txtIncChrgAtSpecialRate.Text)) Then
            strErrorMsg = "SCHEDULE TI : Special Rate InCome should be equal to IncomeChargeable at SpecialRate of Schedule OS"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtIncSplRate"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Race horse income is compared only when the Schedule OS balance is positive.
        If (Val(txtRaceHorseIncome.Text) <> Val(txtBalanceRaceHorseIncome.Text)) And (Val(txtBalanceRaceHorseIncome.Text) > 0) Then
            strErrorMsg = "SCHEDULE TI : Other RaceHorse Income should be equal to Balance Race Horse Income of Schedule OS"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtRaceHorseIncome"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' The current-year set-off total is taken from row 13, columns 2 to 4, of the CYLA sheet.
        If (Val(txtLossesOfCurrentYear.Text) <> Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value + sprCurrYearSetoff_Sheet1.Cells(13, 3).Value + sprCurrYearSetoff_Sheet1.Cells(13, 4).Value)) Then
            strErrorMsg = "SCHEDULE TI : Lossess Of CurrentYear should be equal to Current Year Settoff of Schedule CYLA"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtLossesOfCurrentYear"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' The brought-forward set-off total is the sum of row 12, columns 2 to 5, of the BFLA
        ' sheet, each cell converted with Val before adding.
        If (Val(txtBfLossesSetOff.Text) <> (Val(sprSetoffBfLosses_Sheet1.Cells(12, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 4).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 5).Value))) Then
            strErrorMsg = "SCHEDULE TI : Lossess Of Brought Forward should be equal to Brought Forward Year Settoff of Schedule BFLA"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtBfLossesSetOff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        If (Val(txtSchSITotalIncome.Text) <> Val(txtSchdSITotal.Text)) Then
            strErrorMsg = "SCHEDULE TI : SchSI Toatl Income should be equal to Total Income of ScheduleSI"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtSchSITotalIncome"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' The TI deduction must equal the 10A and 10AA schedule totals added together: 40000 +
        ' 10000 requires 50000 in the TI box.
        If (Val(txtDeduction10A.Text) <> Val(txtTotalSch10A.Text) + Val(txtTotalSch10AA.Text)) Then
            strErrorMsg = "SCHEDULE TI : Deduction u/s 10A/10AA should be equal to Total Income of Schedule10A/10AA"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtDeduction10A"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        If (Val(txtDeductionChapVIA.Text) <> Val(txtTotalDeductionAllowable.Text)) Then
            strErrorMsg = "SCHEDULE TI : Deduction u/s Chapter VI-A should be equal to Total Income of Schedule VI-A"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtDeductionChapVIA"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' dblAmount is reused later as an accumulator for the OS and P&L detail sums; each use
        ' resets it to 0 first.
        Dim dblAmount As Double
        dblAmount = 0
        For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            dblAmount = dblAmount + Val(sprDeduction_Sheet1.Cells(k, 2).Value)
        Next
        ' Only a sheet total below the allowable total is flagged. A sheet summing to 60000
        ' against 50000 allowable passes, while 40000 against 50000 fails. The message uses
        ' section code 20, like the other deduction-sheet checks.
        If dblAmount < Val(txtTotalDeductionAllowable.Text) Then
            strErrorMsg = "SCHEDULE TI : Deduction u/s Chapter VI-A, Total should be equal to Total of sheet"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 20
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtDeductionChapVIA"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        If (Val(txtAgriIncome.Text) <> Val(txtGrossAgri.Text)) Then
            strErrorMsg = "SCHEDULE TI : Agriculture Income should be equal to Gross Agriculture Income of ScheduleEI"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtAgriIncome"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' The carried-forward loss figure is compared with row 10, columns 2 to 8, of the CFL
        ' sheet.
        If (Val(txtLossesOfCrYear.Text) <> Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value + sprBfCfLosses_Sheet1.Cells(10, 3).Value + sprBfCfLosses_Sheet1.Cells(10, 4).Value + sprBfCfLosses_Sheet1.Cells(10, 5).Value + sprBfCfLosses_Sheet1.Cells(10, 6).Value + sprBfCfLosses_Sheet1.Cells(10, 7).Value + sprBfCfLosses_Sheet1.Cells(10, 8).Value)) Then
            strErrorMsg = "SCHEDULE TI : Lossess Of Carried Forward should be equal to Brought Forward CarriedForward Lossess of ScheduleCFL"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtLossesOfCrYear"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' From here the Schedule TTI checks use section code 7; deemed income must match AMT cell
        ' (7,3).
        If (Val(txtdeemedIncome.Text) <> Val(sprSCHAMT_Sheet1.Cells(7, 3).Value)) Then
            strErrorMsg = "SCHEDULE TTI : Deemed Income Should be Equal to Tax Payable u/s 115JC of ScheduleAMT."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtdeemedIncome"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        If (Val(txtSplRateTax.Text) <> Val(txtSITAXTotal.Text)) Then
            strErrorMsg = "SCHEDULE TTI : Special Rate Tax should be equal to Tax Total of ScheduleSI"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtSplRateTax"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' The 115JD credit is compared with AMTC cell (12,5) only when gross tax liability exceeds
        ' deemed tax; otherwise any value in txtTaxPaid115JD is accepted.
        If Val(txtGrossTaxLiability.Text) > Val(txtdeemedTax.Text) Then
            If Val(txtTaxPaid115JD.Text) <> Val(sprSchAMTC16_Sheet1.Cells(12, 5).Value) Then
                strErrorMsg = "SCHEDULE TTI : Tax Paid u/s 115JD should be equal to Tax Credit u/s 115JD ScheduleAMTC"
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtTaxPaid115JD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        End If

        ' Both relief figures are matched against the DTAA-applicable and DTAA-not-applicable
        ' totals of the TR tab.
        If (Val(txtRelief90.Text) <> Val(txtTotIncDTAAppl.Text)) Then
            strErrorMsg = "SCHEDULE TTI : Relief90 should be equal to TotalIncome of DTAA Applicable of ScheduleTR"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtRelief90"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        If (Val(txtRelief91.Text) <> Val(txtTotIncDTANotAppl.Text)) Then
            strErrorMsg = "SCHEDULE TTI : Relief91 should be equal to TotalIncome of DTAA Not Applicable of ScheduleTR"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtRelief91"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If


        ' Advance tax and self-assessment tax are added before comparing: 3000 + 2000 must equal a
        ' total of 5000.
        If (Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalAdvanceTax.Text)) Then
            strErrorMsg = "SCHEDULE TTI : AdvanceTax Paid should be equal to Toatl AdvanceTax of ScheduleTaxPayment"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtAdvTaxPaid"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' TDS paid must equal the three TDS sources added together: salary TDS, 16A TDS and seller
        ' TDS.
        If (Val(txtTDSPaid.Text) <> Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)) Then
            strErrorMsg = "SCHEDULE TTI : TDS Paid should be equal to Toatl Amount Of TDS of ScheduleTDS16,ScheduleTDS16A,Schedule26QB"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtTDSPaid"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(txtTCSPaid.Text) <> Val(txtTotalTCS.Text)) Then
            strErrorMsg = "SCHEDULE TTI : TCS Paid should be equal to Toatl TCS of ScheduleTCS"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtTCSPaid"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' The declared account count must be one more than the filled rows of Schedule BA. With 2
        ' rows there, txtNoofBankAcc must read 3.
        If (Val(txtNoofBankAcc.Text) <> Val(sprSchBA_Sheet1.NonEmptyRowCount + 1)) Then
            strErrorMsg = "The details of Bank Accounts held during the year do not match the number of bank accounts reported."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchBA"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' Bank name and account number for the refund are required whatever the tax position.
        If (txtBankName.Text) = "" Then
            strErrorMsg = "REFUND : Please enter Bank Name (Mandatory in all cases)"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtBankName"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If txtBankAcNumber.Text = "" Then
            strErrorMsg = "REFUND : Please enter Bank Account Number (Mandatory in all cases)"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtBankAcNumber"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If txtBankAcNumber.Text = "" Then
            strErrorMsg = "REFUND : Enter Bank Account Number (Mandatory From AY 2014-15)."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtBankAcNumber"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' The IFSC must be exactly 11 characters; an empty code also fails the fifth-character
        ' test just below, giving two rows.
        If txtIFSC.Text = "" Or Len(txtIFSC.Text) <> 11 Then
            strErrorMsg = "REFUND : Enter 11 digit IFSC Code of Bank. (Mandatory From AY 2014-15)"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtIFSC"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' Mid takes the fifth character; the code must have "0" there. A code shorter than five
        ' characters yields "" and is flagged.
        If Mid(txtIFSC.Text, 5, 1) <> "0" Then
            strErrorMsg = "REFUND : Enter 11 digit IFSC Code of Bank with 5th character should be Zero. (Mandatory From AY 2014-15)"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtIFSC"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If


        ' Account type is required as non-empty combo text.
        If cboAccType.Text = "" Then
            strErrorMsg = "REFUND : Tick the Type of Account Saving / Current (Mandatory in Refund cases)"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "cboAccType"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' For each Schedule BA row: column 0 is the IFSC (fifth character must be "0", so a blank
        ' IFSC is reported as missing), column 1 the bank name, column 2 the account number and
        ' column 3 the account type. Row numbers in messages are 1-based.
        For intRow = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            If Mid(sprSchBA_Sheet1.Cells(intRow, 0).Text, 5, 1) <> "0" Then
                strErrorMsg = "Please Provide IFSC in Schedule BA Row No. " & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchBA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchBA_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "Please Provide Bank Name in Schedule BA Row No. " & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchBA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchBA_Sheet1.Cells(intRow, 2).Text = "" Then
                strErrorMsg = "Please Provide A/c No in Schedule BA Row No. " & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchBA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchBA_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "Please Provide Bank Account Type in Schedule BA Row No. " & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchBA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

        Next


        ' Verification fields use section code 8 and are checked only for emptiness.
        If txtFullName.Text = "" Then
            strErrorMsg = "VERIFICATION : Please enter the name."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 8
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtFullName"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If txtFatherName.Text = "" Then
            strErrorMsg = "VERIFICATION : Please enter the fathers name."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 8
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtFatherName"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' The verification PAN is not passed through ValidatePAN, unlike the assessee PAN above.
        If txtVerificationPAN.Text = "" Then
            strErrorMsg = "VERIFICATION : Please enter the PAN."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 8
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtVerificationPAN"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If txtFormPlace.Text = "" Then
            strErrorMsg = "VERIFICATION : Please enter the place."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 8
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtFormPlace"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If mskFormDate.Text = "" Then
            strErrorMsg = "VERIFICATION : Please enter the date."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 8
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "mskFormDate"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' Goods traded rows need a unit of measure in column 1 and an item name in column 0 of at
        ' most 25 characters; an empty item name passes this length test.
        If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
            For intRow = 0 To sprGoodsTraded_Sheet1.NonEmptyRowCount - 1
                If sprGoodsTraded_Sheet1.Cells(intRow, 1).Text = "" Then
                    strErrorMsg = "Quantitative Detail (a)  In the case of a trading concern :Please select the Unit of measurement in Sr. No " & (intRow + 1) & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 5
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprGoodsTraded"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
                If Len(sprGoodsTraded_Sheet1.Cells(intRow, 0).Text) > 25 Then
                    strErrorMsg = "Quantitative Detail (a)  In the case of a trading concern :Please enter Item Name upto 25 Character in Sr. No " & (intRow + 1) & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 5
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprGoodsTraded"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
            Next
        End If
        ' Raw-material rows follow the same unit and 25-character rules.
        For intRow = 0 To sprRawmaterial_Sheet1.NonEmptyRowCount - 1
            If sprRawmaterial_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "Raw Material Detail (b)  In the case of a Raw Material Detail :Please select the Unit of measurement in Sr. No " & (intRow + 1) & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 5
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprRawmaterial"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If Len(sprRawmaterial_Sheet1.Cells(intRow, 0).Text) > 25 Then
                strErrorMsg = "Quantitative Detail (b)  In the case of a Raw Material Detail :Please enter Item Name upto 25 Character in Sr. No " & (intRow + 1) & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 5
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprRawmaterial"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Finished-product rows follow the same unit and 25-character rules.
        For intRow = 0 To sprFinishedProduct_Sheet1.NonEmptyRowCount - 1
            If sprFinishedProduct_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "Finished Product Detail (b)  In the case of a Finished Product :Please select the Unit of measurement in Sr. No " & (intRow + 1) & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 5
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprFinishedProduct"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If Len(sprFinishedProduct_Sheet1.Cells(intRow, 0).Text) > 25 Then
                strErrorMsg = "Quantitative Detail (b)  In the case of a Finished Product Detail :Please enter Item Name upto 25 Character in Sr. No " & (intRow + 1) & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 5
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprFinishedProdut"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' The limit is tested on NonEmptyRowCount, so 20 rows pass and 21 are flagged, counting
        ' blank rows that sit before the last filled one.
        If sprGoodsTraded_Sheet1.NonEmptyRowCount > 20 Then
            strErrorMsg = "Quantitative Detail (a)  In the case of a trading concern :Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 20 Then
            strErrorMsg = "Quantitative Detail (b)  In the case of a manufacturing concern (Raw Material ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprRawmaterial"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If sprFinishedProduct_Sheet1.NonEmptyRowCount > 20 Then
            strErrorMsg = "Quantitative Detail (b)  In the case of a manufacturing concern (Finished products/By-products ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Raw material and finished products must be both filled or both empty; either one-sided
        ' case gets its own message.
        If (sprRawmaterial_Sheet1.NonEmptyRowCount > 0) And (sprFinishedProduct_Sheet1.NonEmptyRowCount = 0) Then
            strErrorMsg = "Part A-QD : As par DIT Schema if RawMaterial details enter then also give Finished Product details otherwise leave Blank both sheet."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        ElseIf (sprRawmaterial_Sheet1.NonEmptyRowCount = 0) And (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0) Then
            strErrorMsg = "Part A-QD : As par DIT Schema if Finished Product details enter then also give RawMaterial details otherwise leave Blank both sheet."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 5
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' The salary schedule rows are checked only when the salary total is positive, so rows
        ' typed with a zero total are never examined.
        If (Val(txtSalaryIncome.Text) > 0) Then
            For intRow = 0 To (sprSalary_Sheet1.NonEmptyRowCount - 1)
                If sprSalary_Sheet1.Cells(intRow, 0).Text = "" Then
                    strErrorMsg = "SCHEDULE S :(Details of Income from Salary) Select the Name of Employer in Sr. No " & (intRow + 1) & " of Schedule S."
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 8
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSalary"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
                ' The employer PAN is optional here: an empty cell skips the format test entirely.
                sAns = sprSalary_Sheet1.Cells(intRow, 1).Text
                If sAns <> "" Then
                    ' The PAN is rejected only when ValidatePAN fails and its fourth character is
                    ' none of P, H, C, F, A, T, B, L, J. Any value with one of these letters in
                    ' fourth place passes.
                    If (ValidatePAN(sAns) = False) And _
                       (Mid(sAns, 4, 1) <> "P") And _
                       (Mid(sAns, 4, 1) <> "H") And _
                       (Mid(sAns, 4, 1) <> "C") And _
                       (Mid(sAns, 4, 1) <> "F") And _
                       (Mid(sAns, 4, 1) <> "A") And _
                       (Mid(sAns, 4, 1) <> "T") And _
                        (Mid(sAns, 4, 1) <> "B") And _
                        (Mid(sAns, 4, 1) <> "L") And _
                        (Mid(sAns, 4, 1) <> "J") Then
                        strErrorMsg = "SCHEDULE S :(Details of Income from Salary) Check the PAN of Employer"
                        sprValidation_Sheet1.Cells(intCount, 0).Tag = 8
                        sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSalary"
                        WriteErrorFile(intCount, strErrorMsg)
                        intCount = intCount + 1
                    End If
                End If
                ' Columns 2 to 5 of a salary row hold address, town or city, state and pincode,
                ' each required as non-empty text.
                If sprSalary_Sheet1.Cells(intRow, 2).Text = "" Then
                    strErrorMsg = "SCHEDULE S :(Details of Income from Salary) Provide the Address of employer in Sr. No " & (intRow + 1) & " of Schedule S."
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 8
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSalary"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
                If sprSalary_Sheet1.Cells(intRow, 3).Text = "" Then
                    strErrorMsg = "SCHEDULE S :(Details of Income from Salary) Provide the Town / City of employer in Sr. No " & (intRow + 1) & " of Schedule S."
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 8
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSalary"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
                If sprSalary_Sheet1.Cells(intRow, 4).Text = "" Then
                    strErrorMsg = "SCHEDULE S :(Details of Income from Salary) Select the State from the given list in Sr. No " & (intRow + 1) & " of Schedule S."
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 8
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSalary"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
                If sprSalary_Sheet1.Cells(intRow, 5).Text = "" Then
                    strErrorMsg = "SCHEDULE S :(Details of Income from Salary) Provide the Pincode in Sr. No " & (intRow + 1) & " of Schedule S."
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 8
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSalary"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
            Next
        End If

        ' Both flags are set False before each search and turned True only when a matching row is
        ' found.
        Dim blnCoOwnerFound As Boolean
        Dim blnTenantFound As Boolean
        ' Each column from 1 onward of the house property sheet is one property; column 0 is not
        ' treated as a property.
        For k = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            ' A property is checked only when row 18 holds a non-zero value that also shows as
            ' text; a column with zero there is skipped entirely.
            If sprHouseProperty_Sheet1.Cells(18, k).Value <> 0 Then
                If sprHouseProperty_Sheet1.Cells(18, k).Text <> "" Then
                    If sprHouseProperty_Sheet1.Cells(0, k).Text = "" Then
                        strErrorMsg = "SCHEDULE HP : Please give the Address of owner in Col No. " & k & " of Schedule HP."
                        sprValidation_Sheet1.Cells(intCount, 0).Tag = 9
                        sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(intCount, strErrorMsg)
                        intCount = intCount + 1
                    End If

                    ' Rows 0 to 3 of a property column hold address, town or city, state and
                    ' pincode.
                    If sprHouseProperty_Sheet1.Cells(1, k).Text = "" Then
                        strErrorMsg = "SCHEDULE HP : Please give the Town / City of owner in Col No. " & (k + 1) & " of Schedule HP."
                        sprValidation_Sheet1.Cells(intCount, 0).Tag = 9
                        sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(intCount, strErrorMsg)
                        intCount = intCount + 1
                    End If
                    If sprHouseProperty_Sheet1.Cells(2, k).Text = "" Then
                        strErrorMsg = "SCHEDULE HP : Please select the State from the given list in Col No. " & (k + 1) & " of Schedule HP."
                        sprValidation_Sheet1.Cells(intCount, 0).Tag = 9
                        sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(intCount, strErrorMsg)
                        intCount = intCount + 1
                    End If
                    ' Pincode is judged by length alone: "40001" is flagged, "400001" passes.
                    If Len(sprHouseProperty_Sheet1.Cells(3, k).Text) < 6 Then
                        strErrorMsg = "SCHEDULE HP : Please give the Pincode in Col No. " & (k + 1) & " of Schedule HP."
                        sprValidation_Sheet1.Cells(intCount, 0).Tag = 9
                        sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(intCount, strErrorMsg)
                        intCount = intCount + 1
                    End If
                    ' Only a row 4 value equal to "True" marks the property as co-owned and starts
                    ' the co-owner search.
                    If sprHouseProperty_Sheet1.Cells(4, k).Value = "True" Then
                        blnCoOwnerFound = False
                        For i As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            ' A co-owner row belongs to a property when the numeric value of its
                            ' column 0 equals the property's column number k. A property in column
                            ' 2 needs a co-owner row whose first cell is 2.
                            If Val(sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Value) = k.ToString() Then
                                blnCoOwnerFound = True
                                Exit For
                            End If
                        Next
                        If blnCoOwnerFound = False Then
                            strErrorMsg = "Details of Income from House Property : if Property is Co-Owned then provide details of Coowner in Col No. " & k & " of Schedule HP."
                            sprValidation_Sheet1.Cells(intCount, 0).Tag = 9
                            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprHouseProperty"
                            WriteErrorFile(intCount, strErrorMsg)
                            intCount = intCount + 1
                        End If
                    End If
                    ' Row 6 holds the property type, and it must be chosen for every property that
                    ' passed the row 18 guard.
                    If sprHouseProperty_Sheet1.Cells(6, k).Text = "" Then
                        strErrorMsg = "Details of Income from House Property : Please select the the type of Property (Let Out/Self-Occupied/Deemed let out) in Col No. " & (k) & " of Schedule HP."
                        sprValidation_Sheet1.Cells(intCount, 0).Tag = 9
                        sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(intCount, strErrorMsg)
                        intCount = intCount + 1
                    End If
                    ' Only the exact text "Let Out" requires a tenant; the search over
                    ' sprTenantDetails uses the same column-number match as the co-owner search.
                    If sprHouseProperty_Sheet1.Cells(6, k).Text = "Let Out" Then
                        blnTenantFound = False
                        For i As Int16 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                            If Val(sprTenantDetails_Sheet1.Cells(i, 0).Value) = k.ToString() Then
                                blnTenantFound = True
                                Exit For
                            End If
                        Next
                        If blnTenantFound = False Then
                            strErrorMsg = "Details of Income from House Property : if Property is let out then provide details of Tenant in Col No. " & k & " of Schedule HP."
                            sprValidation_Sheet1.Cells(intCount, 0).Tag = 9
                            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprHouseProperty"
                            WriteErrorFile(intCount, strErrorMsg)
                            intCount = intCount + 1
                        End If
                    End If
                End If
            End If
        Next

        ' Every co-owner row, whichever property it points at, needs a non-zero share in column 3.
        For intRow = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
            If Val(sprITR2CoOwnerProp_Sheet1.Cells(intRow, 3).Value) = 0 Then
                strErrorMsg = "Details of Income from House Property : Enter Percent of Co-owner in Row No. " & (intRow) & " of Schedule HP."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 9
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprHouseProperty"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next


        ' For a house property loss the sign is flipped before comparing: -20000 needs 20000 in
        ' CYLA cell (0,2).
        If (Val(txtHousePropIncome.Text) < 0) Then
            If (-Val(txtHousePropIncome.Text)) <> Val(sprCurrYearSetoff_Sheet1.Cells(0, 2).Value) Then
                strErrorMsg = "SCHEDULE HP : HP Loss should be equal to HP loss of Schedule CYLA"
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 9
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtHousePropIncome"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        End If
        ' Each depreciation column from 1 to the last is checked. Full-rate depreciation in row 7
        ' needs a non-zero base in row 3, and half-rate depreciation in row 8 needs a non-zero
        ' base in row 6.
        For intCol = 1 To CInt(sprDPM_Sheet1.Columns.Count) - 1
            If Val(sprDPM_Sheet1.Cells(7, intCol).Value) > 0 And Val(sprDPM_Sheet1.Cells(3, intCol).Value) = 0 Then '4.2.4.5
                strErrorMsg = "SCHEDULE DPM : Sr. No 10. Depreciation on 6 @ full Rate is Rs." & Val(sprDPM_Sheet1.Cells(7, intCol).Value).ToString & "  and Sr.No. 6 is Zero."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 11
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprDPM"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If Val(sprDPM_Sheet1.Cells(8, intCol).Value) > 0 And Val(sprDPM_Sheet1.Cells(6, intCol).Value) = 0 Then '4.2.4.5
                strErrorMsg = "SCHEDULE DPM : Sr. No 11. Depreciation on 9 @ half Rate is Rs." & Val(sprDPM_Sheet1.Cells(8, intCol).Value).ToString & "  and Sr.No. 9 is Zero."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 11
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprDPM"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' The same two depreciation-base rules are applied to the DOA sheet.
        For intCol = 1 To CInt(sprDOA_Sheet1.Columns.Count) - 1
            If Val(sprDOA_Sheet1.Cells(7, intCol).Value) > 0 And Val(sprDOA_Sheet1.Cells(3, intCol).Value) = 0 Then '4.2.4.5
                strErrorMsg = "SCHEDULE DOA : Sr. No 10. Depreciation on 6 @ full Rate is Rs." & Val(sprDOA_Sheet1.Cells(7, intCol).Value).ToString & "  and Sr.No. 6 is Zero."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 11
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprDOA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If Val(sprDOA_Sheet1.Cells(8, intCol).Value) > 0 And Val(sprDOA_Sheet1.Cells(6, intCol).Value) = 0 Then '4.2.4.5
                strErrorMsg = "SCHEDULE DOA : Sr. No 11. Depreciation on 9 @ half Rate is Rs." & Val(sprDOA_Sheet1.Cells(8, intCol).Value).ToString & "  and Sr.No. 9 is Zero."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 11
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprDOA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next

        ' LTCG cell (70,4) may not exceed (69,4) when it is positive: 5000 against 4000 is
        ' flagged, 0 against anything passes.
        If Val(sprLTCG_Sheet1.Cells(70, 4).Value) > Val(sprLTCG_Sheet1.Cells(69, 4).Value) And Val(sprLTCG_Sheet1.Cells(70, 4).Value) > 0 Then '4.2.4.5
            strErrorMsg = "SCHEDULE CG (LTCG) : Point No. 8d " & Val(sprLTCG_Sheet1.Cells(70, 4).Value).ToString & " should not be greader that point 8c. " & Val(sprLTCG_Sheet1.Cells(69, 4).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 14
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprLTCG"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' The CYLA checks use section code 17 and compare column 1, rows 1 to 12, with the income
        ' heads of their schedules. The salary row has no guard, so any mismatch is reported.
        If (Val(sprCurrYearSetoff_Sheet1.Cells(1, 1).Value) <> Val(txtSalaryIncome.Text)) Then
            strErrorMsg = "SCHEDULE CYLA : Salary should be equal to Total of Salary of ScheduleSalary"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' House property income is compared only when positive; a loss is compared separately,
        ' through CYLA cell (0,2), above.
        If (Val(sprCurrYearSetoff_Sheet1.Cells(2, 1).Value) <> Val(txtHousePropIncome.Text)) And Val(txtHousePropIncome.Text) > 0 Then
            strErrorMsg = "SCHEDULE CYLA : House Property should be equal to Total of House Property of ScheduleHP"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' Business income is compared only when BP (64,5) is positive.
        If (Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value) <> Val(sprSchBP_Sheet1.Cells(64, 5).Value)) And Val(sprSchBP_Sheet1.Cells(64, 5).Value) > 0 Then
            strErrorMsg = "SCHEDULE CYLA : Business Income should be equal to NetProfit  of ScheduleBP"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' Speculative income uses the same two-way choice as in Schedule TI: BP (69,5) when
        ' positive and business income is not negative, otherwise set-off cell (4,4).
        If (Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) <> Val(sprSchBP_Sheet1.Cells(69, 5).Value)) And Val(sprSchBP_Sheet1.Cells(69, 5).Value) > 0 And Val(sprSchBP_Sheet1.Cells(64, 5).Value) >= 0 Then
            strErrorMsg = "SCHEDULE CYLA : Speculative Income should be equal to Speculative Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        ElseIf Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) <> Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) Then
            strErrorMsg = "SCHEDULE CYLA : Speculative Income should be equal to Speculative Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' Specified income compares with BP (76,5) when it is positive and BP (66,5) is not
        ' negative; otherwise it is compared with set-off cell (5,4).
        If (Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) <> Val(sprSchBP_Sheet1.Cells(76, 5).Value)) And Val(sprSchBP_Sheet1.Cells(76, 5).Value) > 0 And Val(sprSchBP_Sheet1.Cells(66, 5).Value) >= 0 Then  '4.2.5
            strErrorMsg = "SCHEDULE CYLA : Specified Income should be equal to Specified Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        ElseIf Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) <> Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) Then
            strErrorMsg = "SCHEDULE CYLA : Specified Income should be equal to Specified Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' CYLA rows 6 to 10 are matched one-to-one with CG set-off rows 1 to 5 in column 8.
        If (Val(sprCurrYearSetoff_Sheet1.Cells(6, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)) Then
            strErrorMsg = "SCHEDULE CYLA : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(sprCurrYearSetoff_Sheet1.Cells(7, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)) Then
            strErrorMsg = "SCHEDULE CYLA : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(sprCurrYearSetoff_Sheet1.Cells(8, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)) Then
            strErrorMsg = "SCHEDULE CYLA : STCGApprate should be equal to Total of STCGApprate Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(sprCurrYearSetoff_Sheet1.Cells(9, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)) Then
            strErrorMsg = "SCHEDULE CYLA : LTCG10Per should be equal to Total of LTCG10Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(sprCurrYearSetoff_Sheet1.Cells(10, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)) Then
            strErrorMsg = "SCHEDULE CYLA : LTCG@20Per should be equal to Total of LTCG@20Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        '4.2.4.5
        If (Val(sprCurrYearSetoff_Sheet1.Cells(11, 1).Value) <> Val(txtIncomeFrmOthSrc.Text)) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            strErrorMsg = "SCHEDULE CYLA : Other Sources should be equal to OtherSource of Schedule OS"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(sprCurrYearSetoff_Sheet1.Cells(12, 1).Value) <> Val(txtBalanceRaceHorseIncome.Text)) And Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            strErrorMsg = "SCHEDULE CYLA : Profit of Race horses should be equal to Race Horses Income of Schedule OS"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' The BFLA figure is checked against a row of the current-year set-off sheet summed across
        ' columns 1 to 4. With 1000, 2000, 0 and 500 in row 0, BFLA cell (5,5) must read 3500.
        ' Both amounts appear in the message.
        If Val(sprSetoffBfLosses_Sheet1.Cells(5, 5).Value) <> (Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value)) Then
            strErrorMsg = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG@15 " & (Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value)).ToString & "should be equal to ,Schedule BFLA -STCG@15 " & Val(sprSetoffBfLosses_Sheet1.Cells(5, 5).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 15
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSetOffCY"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' Same rule for the next capital gain rows: set-off rows 2, 3 and 4 pair with BFLA rows 7,
        ' 8 and 9 in column 5.
        If Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value) <> (Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value)) Then
            strErrorMsg = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG @ App " & (Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value)).ToString & "should be equal to ,Schedule BFLA -STCG@ App " & Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 15
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSetOffCY"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value) <> (Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value)) Then
            strErrorMsg = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 10 " & (Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value)).ToString & "should be equal to ,Schedule BFLA -LTCG@10 " & Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 15
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSetOffCY"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value) <> (Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value)) Then
            strErrorMsg = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 20 " & (Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value)).ToString & "should be equal to ,Schedule BFLA -LTCG@20 " & Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 15
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSetOffCY"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Income of specified persons: column 0 name, column 2 relationship and column 3 nature of
        ' income are required; the PAN in column 1 is optional.
        For intRow = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            If sprMinorIncome_Sheet1.Cells(intRow, 0).Text = "" Then
                strErrorMsg = "Income of specified persons : Please enter name of specified person such as spouse, child etc.  in Row No. " & intRow + 1 & " of Schedule SPI."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprMinorIncome"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprMinorIncome_Sheet1.Cells(intRow, 1).Text <> "" Then
                ' A specified person's PAN passes if ValidatePAN accepts it or its fourth
                ' character is "P".
                If (ValidatePAN(sprMinorIncome_Sheet1.Cells(intRow, 1).Text) = False) And (Mid(sprMinorIncome_Sheet1.Cells(intRow, 1).Text, 4, 1) <> "P") Then
                    strErrorMsg = "Income of specified persons : Please Check the PAN of specified person"
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprMinorIncome"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
            End If
            If sprMinorIncome_Sheet1.Cells(intRow, 2).Text = "" Then
                strErrorMsg = "Income of specified persons : Please enter relationship such as father, spouse etc. in Row No. " & intRow + 1 & " of Schedule SPI."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprMinorIncome"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprMinorIncome_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "Income of specified persons : Please enter details such as house property, other sources etc. in Naure of Income in Row No. " & intRow + 1 & " of Schedule SPI."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprMinorIncome"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next

        ' Every filled OS row must carry a description in column 0.
        For intRow = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            If sprOSOther_Sheet1.Cells(intRow, 0).Text = "" Then
                strErrorMsg = "Schedule OS:- Enter Source Discription in row No. " & (intRow + 1) & " .if not applicable then delete row."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 16
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprOSOther"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next

        ' The column 1 amounts of the OS rows are added and must equal txtOtherGrossIncome
        ' exactly.
        dblAmount = 0
        For intRow = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            dblAmount = dblAmount + Val(sprOSOther_Sheet1.Cells(intRow, 1).Value)
        Next
        If Val(txtOtherGrossIncome.Text) <> dblAmount Then
            strErrorMsg = "Schedule OS:- Other Gross Sheet total should be equal to Total Gross."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 16
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtOtherGrossIncome"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' Each DTAA row needs a country code (column 1), an article (column 3) and the certificate
        ' flag (column 5).
        For intRow = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            If sprOS2_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "Schedule OS DDTA:- Enter Country Code in DDTA sheet."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 16
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprOS2"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprOS2_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "Schedule OS DDTA:- Enter DTAA article  in DDTA sheet."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 16
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprOS2"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprOS2_Sheet1.Cells(intRow, 5).Text = "" Then
                strErrorMsg = "Schedule OS DDTA:- Select Tax Rescertified Flag  in DDTA sheet."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 16
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprOS2"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' A special-rate row is flagged only when columns 0 to 3 are all empty, so a row with any
        ' of them filled passes.
        For intRow = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = "" And sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Text = "" And sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = "" And sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "Income chargeable to Income tax at special rates SI : Please select the Section Code from the given list in Row No. " & intRow + 1 & " of Schedule SI."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprIncChargebleIT3"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Advance-tax rows need a BSR code in column 1 of at least 7 characters after trimming, a
        ' date in column 2 and a challan number in column 3.
        For intRow = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            ' An empty code meets both conditions but yields one message; "123456" is flagged,
            ' "1234567" passes.
            If sprAdvanceTax_Sheet1.Cells(intRow, 1).Text = "" Or Len(Trim(sprAdvanceTax_Sheet1.Cells(intRow, 1).Text)) < 7 Then
                strErrorMsg = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " & intRow + 1 & " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            ' The deposit date is judged by IsDate on the displayed text.
            If Not IsDate(sprAdvanceTax_Sheet1.Cells(intRow, 2).Text) Then
                strErrorMsg = "TAX PAYMENT :Please give the correct date of deposit in Row No. " & intRow + 1 & " of Schedule IT. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprAdvanceTax_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "TAX PAYMENT : Please give the Serial No. of Challan in Row No. " & intRow + 1 & " of Schedule IT. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Form 16 rows need the employer name in column 1.
        For intRow = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            If sprTDS16_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "TDS On Salary (Form 16 Details) : Please give the name of employer in Row No. " & intRow + 1 & " of Schedule TDS1. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprTDS16"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            ' When TDS in column 3 is positive, the income in column 2 must be non-zero.
            If Val(sprTDS16_Sheet1.Cells(intRow, 3).Value) > 0 Then
                If Val(sprTDS16_Sheet1.Cells(intRow, 2).Value) = 0 Then
                    strErrorMsg = "TDS On Salary (Form 16 Details) : Please give the proper amount in Income Changable under the head of salary  in Row No. " & intRow + 1 & " of Schedule TDS On Salary."
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 23
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprTDS16"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
            End If
        Next
        ' Form 16A rows: the TAN in column 0 is checked only for emptiness.
        For intRow = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            If sprTDS16A_Sheet1.Cells(intRow, 0).Text = "" Then
                strErrorMsg = "TDS On Income (Form 16A Details) : Please give the correct TAN in Row No. " & intRow + 1 & " of Schedule TDS2. If not applicable leave the Table blank "
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprTDS16A_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "TDS On Income (Form 16A Details) : Please give the Name of Deductor in Row No. " & intRow + 1 & " of Schedule TDS2. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprTDS16A"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            ' Only certificate numbers of 1 to 7 characters are flagged: "123456" is rejected,
            ' while an empty value and "00123456" both pass.
            If Len(sprTDS16A_Sheet1.Cells(intRow, 2).Text) >= 1 And Len(sprTDS16A_Sheet1.Cells(intRow, 2).Text) <= 7 Then
                strErrorMsg = "TDS On Income (Form 16A Details) : Please give the Certificate No 8 digite in Row No. " & intRow + 1 & " of Schedule TDS2. If not available Just put Double OO before the 6-digit number."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprTDS16A"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            ' Column 8 of a 16A row must not be negative.
            If Val(sprTDS16A_Sheet1.Cells(intRow, 8).Value) < 0 Then
                strErrorMsg = "TDS On Income (Form 16A Details) : Negative Amount not allow in Row No. " & intRow + 1 & " of Schedule TDS2. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprTDS16A"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Chapter VI-A rows are matched by exact code text. For "80G" column 2 must equal
        ' txtTotalElgDonation; for "80IA" and "80IB" column 1 must match the totals on their own
        ' sheets.
        For intRow = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intRow, 0).Text = "80G" Then      '4.2.5
                If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) <> Val(txtTotalElgDonation.Text) Then
                    strErrorMsg = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 20
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprDeduction"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
            End If
            If sprDeduction_Sheet1.Cells(intRow, 0).Text = "80IA" Then     '4.2.5
                If Val(sprDeduction_Sheet1.Cells(intRow, 1).Value) <> Val(sprSch80IA_Sheet1.Cells(4, 2).Value) Then
                    strErrorMsg = "Schedule 80IA : Deduction 80IA Amount in Chalp-VIA and Schedule 80IA is not matching. Please check whether you have given 80IA Details or not"
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 20
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprDeduction"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
            End If
            If sprDeduction_Sheet1.Cells(intRow, 0).Text = "80IB" Then '4.2.5
                If Val(sprDeduction_Sheet1.Cells(intRow, 1).Value) <> Val(sprSch80IB_Sheet1.Cells(12, 2).Value) Then
                    strErrorMsg = "Schedule 80IB : Deduction 80IB Amount in Chalp-VIA and Schedule 80IB is not matching. Please check whether you have given 80IB Details or not"
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 20
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprDeduction"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
            End If
        Next
        ' Rows 0 to 7 of the CFL sheet are always visited, whatever NonEmptyRowCount says.
        intRow = 0
        Do
            strErrorMsg = ""
            ' strErrorMsg first holds the filing-date cell text. A positive loss in column 9 with
            ' that cell empty turns it into the message.
            strErrorMsg = sprBfCfLosses_Sheet1.Cells(intRow, 1).Text
            If Val(sprBfCfLosses_Sheet1.Cells(intRow, 9).Value) > 0 And strErrorMsg = "" Then
                strErrorMsg = "Schedule CFL:Give date of filing in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 18
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprBfCfLosses"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            intRow = intRow + 1
        Loop Until intRow > 7
        ' The first cell of Schedule UD, trimmed, must equal strAY exactly.
        If Trim(sprSchUD_Sheet1.Cells(0, 0).Text) <> strAY Then  '4.2.4.1, 4.2.4.2 
            strErrorMsg = "Schedule UD:Give Current Assesseement Year in First Row and First Column."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 18
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchUD"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' Each donee row of the four 80G sheets needs all six columns 0 to 5 filled, the last
        ' being the PAN; only emptiness is tested.
        For intRow = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            If spr80GA_Sheet1.Cells(intRow, 0).Text = "" Then
                strErrorMsg = "Schedule 80G A: Enter Name of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "Schedule 80G A: Enter Address of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 2).Text = "" Then
                strErrorMsg = "Schedule 80G A: Enter City/town/District of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "Schedule 80G A: Enter State of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 4).Text = "" Then
                strErrorMsg = "Schedule 80G A: Enter State of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 5).Text = "" Then
                strErrorMsg = "Schedule 80G A: Enter PAN in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Second donee sheet: same six required columns.
        For intRow = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            If spr80GB_Sheet1.Cells(intRow, 0).Text = "" Then
                strErrorMsg = "Schedule 80G B: Enter Name of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "Schedule 80G B: Enter Address of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If spr80GB_Sheet1.Cells(intRow, 2).Text = "" Then
                strErrorMsg = "Schedule 80G B: Enter City/town/District of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If spr80GB_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "Schedule 80G B: Enter State of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 4).Text = "" Then
                strErrorMsg = "Schedule 80G B: Enter Pincode of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 5).Text = "" Then
                strErrorMsg = "Schedule 80G B: Enter PAN in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next '4.2.4.2


        ' Third donee sheet: same six required columns.
        For intRow = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            If spr80GC_Sheet1.Cells(intRow, 0).Text = "" Then
                strErrorMsg = "Schedule 80G C: Enter Name of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GC"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "Schedule 80G C: Enter Address of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GC"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 2).Text = "" Then
                strErrorMsg = "Schedule 80G C: Enter City/Town/District of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GC"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If spr80GC_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "Schedule 80G C: Enter State of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GC"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 4).Text = "" Then
                strErrorMsg = "Schedule 80G C: Enter Pincode of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GC"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 5).Text = "" Then
                strErrorMsg = "Schedule 80G C: Enter PAN in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GC"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Fourth donee sheet: same six required columns.
        For intRow = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            If spr80GD_Sheet1.Cells(intRow, 0).Text = "" Then
                strErrorMsg = "Schedule 80G D: Enter Name of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "Schedule 80G D: Enter Address of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If spr80GD_Sheet1.Cells(intRow, 2).Text = "" Then
                strErrorMsg = "Schedule 80G D: Enter City/Town/District of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If spr80GD_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "Schedule 80G D: Enter State of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 4).Text = "" Then
                strErrorMsg = "Schedule 80G D: Enter Pincode of Donee in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 5).Text = "" Then
                strErrorMsg = "Schedule 80G D: Enter PAN in Row No." & intRow + 1
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "spr80GD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        '4.1
        If (Val(txtTCSPaid.Text) <> Val(txtTotalTCS.Text)) Then
            strErrorMsg = "Schedule TCS: Please check TCS Amount in Part B-TTI " & Val(txtTCSPaid.Text).ToString & " and Schedule TCS " & Val(txtTotalTCS.Text).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtTCSPaid"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(txtTDSPaid.Text) <> Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)) Then
            strErrorMsg = "Schedule TDS: Please check TDS Amount in Part B-TTI " & Val(txtTDSPaid.Text).ToString & " and Schedule TDS " & (Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtTDSPaid"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalAdvanceTax.Text)) Then
            strErrorMsg = "Schedule IT: Please check Advance Tax and SA-Tax Details."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtAdvTaxPaid"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Capital gain deduction rows need a section in column 0, an amount in column 1 and a date
        ' in column 3; the row number shown is the 0-based index.
        For intRow = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1     '4.2.4.5
            If sprCGDeduct_Sheet1.Cells(intRow, 0).Text = "" Then
                strErrorMsg = "Schedule CG2: Please Select Section in deduction Info row No." & intRow.ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 15
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCGDeduct"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprCGDeduct_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "Schedule CG2: Please enter Amount of Deduction in deduction Info row No." & intRow.ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 15
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCGDeduct"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprCGDeduct_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "Schedule CG2: Please enter Date of new Assets in deduction Info row No." & intRow.ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 15
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprCGDeduct"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Each firm in Schedule IF needs name, PAN, profit-share percentage, share amount and
        ' capital balance (columns 0, 1, 4, 5, 6).
        For intRow = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1  '4.2.4.2.b
            If sprSchIFPartenerDetail_Sheet1.Cells(intRow, 0).Text = "" Then
                strErrorMsg = "Schedule IF: Please enter Name of the firm in Schedule IF row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchIFPartenerDetail_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "Schedule IF: Please enter PAN of the firm in Schedule IF row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchIFPartenerDetail_Sheet1.Cells(intRow, 1).Text <> "" Then
                ' A firm PAN passes if ValidatePAN accepts it or its fourth character is "F".
                If (ValidatePAN(sprSchIFPartenerDetail_Sheet1.Cells(intRow, 1).Text) = False) And (Mid(sprSchIFPartenerDetail_Sheet1.Cells(intRow, 1).Text, 4, 1) <> "F") Then  '2.3.2.5
                    strErrorMsg = "Schedule IF : Invalid PAN in Row No " & (intRow + 1) & ". PAN format should be First 5 Alphabets, next 4 digits, then 1 Alphabet.4th character must be 'F'."
                    sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                    sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchIFPartenerDetail"
                    WriteErrorFile(intCount, strErrorMsg)
                    intCount = intCount + 1
                End If
            End If

            If sprSchIFPartenerDetail_Sheet1.Cells(intRow, 4).Text = "" Then
                strErrorMsg = "Schedule IF: Please enter percentage share in profit of the firm in Schedule IF Row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprSchIFPartenerDetail_Sheet1.Cells(intRow, 5).Text = "" Then
                strErrorMsg = "Schedule IF: Please enter amount of share in profit in Schedule IF row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchIFPartenerDetail_Sheet1.Cells(intRow, 6).Text = "" Then
                strErrorMsg = "Schedule IF: Please enter Capital Balance as on 31st March in the firm in Schedule IF row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next

        ' Flags a positive tax payable with a gross total income of 0.
        If (Val(txtGrossTotalIncome.Text) = 0) And (Val(txtTaxPayable.Text) > 0) Then
            strErrorMsg = "Tax computation has been disclosed but Gross Total Income is nil"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtGrossTotalIncome"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Any positive tax payable adds a row as a notice, in addition to the later message about
        ' payment details.
        If (Val(txtTaxPayable.Text) > 0) Then
            strErrorMsg = "Return showing Tax Payable."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "txtTaxPayable"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' The salary income from all TDS1 rows is summed into a Long. Each addition is converted
        ' back to Long on assignment, so fractions are rounded away as the sum grows.
        Dim lngTDSSalary As Long
        If sprTDS16_Sheet1.NonEmptyRowCount > 0 Then '4.2.4.5
            lngTDSSalary = 0
            For intRow = 0 To (sprTDS16_Sheet1.NonEmptyRowCount - 1)
                lngTDSSalary = lngTDSSalary + Val(sprTDS16_Sheet1.Cells(intRow, 2).Value)
            Next

            ' The threshold is 90% of the TDS salary, with the 10% part rounded by Math.Round,
            ' which rounds halves to even. For 12345 the 10% part is 1234.5, which rounds to 1234,
            ' so the threshold is 11111; a salary of 11110 is flagged.
            If Val(txtSalIncome.Text) < (lngTDSSalary - Math.Round(lngTDSSalary * 0.1, 0)) Then
                strErrorMsg = "Amount of salary disclosed in ""Income details/Part BTI"" (" & txtSalIncome.Text & ") is less than 90% of Salary reported in Schedule TDS1. (" & lngTDSSalary.ToString & ") . Note : If you have imported TDS from 26AS then in 26AS it is the Amount Paid and Not the Income Chargeable under head salary for this user are requested to give Income Chargeable under the head Salary as per Form 16 received from employer in Schedule TDS1 - TDS On Salary (Form 16 Details)."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 14
                ' An empty control tag means this row names no specific control.
                sprValidation_Sheet1.Cells(intCount, 1).Tag = ""
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
                ' The fix-up prompt is offered only when the salary total is positive and exactly
                ' one TDS1 row exists, so the single row is the target.
                If Val(txtSalIncome.Text) > 0 And sprTDS16_Sheet1.NonEmptyRowCount = 1 Then
                    If MsgBox(strErrorMsg & " .Do you want to put Salary Income in Schedule Salary TDS 'Income chargeable under the head Salaries'", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Answering Yes overwrites that row's income with the salary total. The
                        ' error row already written stays in the sheet for this run, so the change
                        ' counts only on the next validation.
                        sprTDS16_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
                    End If
                End If
            End If
        End If '4.5.31

        ' Each foreign-income row needs an income head in column 3.
        For intRow = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1  '4.2.4.5
            If sprITR2SchdFSI_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "Please select Income head in Schedule FSI Row No. " & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 24
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchdFSI"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next

        ' Schedules FSI and TR must be both filled or both empty; either one alone raises this
        ' message.
        If (sprITR2SchdFSI_Sheet1.NonEmptyRowCount = 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0) Or (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount = 0) Then
            strErrorMsg = "Schedule FSI: If Schedule FSI is present then provide the details in Schedule TR also or vice-versa."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 24
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchdFSI"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Answering "Yes" to assets outside India requires at least one of the seven FA tables to
        ' have a row; the message carries no control tag.
        If cboYNOutsideIndia.Text = "Yes" And sprSchITR2FAA_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAB_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAC_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAD_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAE_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAF_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAG_Sheet1.NonEmptyRowCount = 0 Then
            strErrorMsg = "Please enter any one table in Schedule FA"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
            sprValidation_Sheet1.Cells(intCount, 1).Tag = ""
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' Table A rows need columns 1 to 7 and 11 to 12 filled; columns 8 to 10 are not checked.
        For intRow = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1  '4.2.4.2.C
            If sprSchITR2FAA_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "SCHEDULE FA A: Enter the Country Code in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(intRow, 2).Text = "" Then
                strErrorMsg = "SCHEDULE FA A: Enter the Bank Name in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "SCHEDULE FA A: Enter the Address of Bank in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(intRow, 4).Text = "" Then
                strErrorMsg = "SCHEDULE FA A: Enter the Name mentioned in the account in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(intRow, 5).Text = "" Then
                strErrorMsg = "SCHEDULE FA A: Please select status from drop-down in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(intRow, 6).Text = "" Then
                strErrorMsg = "SCHEDULE FA A: Please enter the Account Number in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(intRow, 7).Text = "" Then
                strErrorMsg = "SCHEDULE FA A: Please enter Account Opening Date in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(intRow, 11).Text = "" Then
                strErrorMsg = "SCHEDULE FA A: Please enter the schedule where offered in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprSchITR2FAA_Sheet1.Cells(intRow, 12).Text = "" Then
                strErrorMsg = "SCHEDULE FA A: Please enter the item number of schedule in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Table B rows need columns 1, 3 to 6, 9, 11 and 12 filled.
        For intRow = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1  '4.2.4.2.d
            If sprITR2SchFAB_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "SCHEDULE FA B: Enter the Country Code in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "SCHEDULE FA B: Please enter the Name of the Entity in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(intRow, 4).Text = "" Then
                strErrorMsg = "SCHEDULE FA B: Please enter the Address of the Entity in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(intRow, 5).Text = "" Then
                strErrorMsg = "SCHEDULE FA B: Please enter the nature of interest in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(intRow, 6).Text = "" Then
                strErrorMsg = "SCHEDULE FA B: Please enter Holding Date in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(intRow, 9).Text = "" Then
                strErrorMsg = "SCHEDULE FA B: Please enter Nature of Income in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAB_Sheet1.Cells(intRow, 11).Text = "" Then
                strErrorMsg = "SCHEDULE FA B: Please enter the Schedule where offered in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(intRow, 12).Text = "" Then
                strErrorMsg = "SCHEDULE FA B: Please enter Item number of schedule in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Table C rows need columns 1, 3, 4, 7, 9 and 10 filled.
        For intRow = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1    '4.2.4.2.e
            If sprITR2SchFAC_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "SCHEDULE FA C: Enter the Country Code in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAC_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "SCHEDULE FA C: Please select Ownership from drop-down in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAC_Sheet1.Cells(intRow, 4).Text = "" Then
                strErrorMsg = "SCHEDULE FA C: Please enter Date of acquisition in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If


            If sprITR2SchFAC_Sheet1.Cells(intRow, 7).Text = "" Then
                strErrorMsg = "SCHEDULE FA C: Please enter the Nature of Income in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAC_Sheet1.Cells(intRow, 9).Text = "" Then
                strErrorMsg = "SCHEDULE FA C: Please enter the Schedule where offered in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(intRow, 10).Text = "" Then
                strErrorMsg = "SCHEDULE FA C: Please enter Item number of schedule in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Table D rows need columns 1 to 4, 7, 9 and 10 filled.
        For intRow = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1    ' 4.2.4.2.d
            If sprITR2SchFAD_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "SCHEDULE FA D: Enter the Country Code in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAD_Sheet1.Cells(intRow, 2).Text = "" Then
                strErrorMsg = "SCHEDULE FA D: Please enter the Nature of Asset in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAD_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "SCHEDULE FA D: Please select Ownership from drop-down in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAD_Sheet1.Cells(intRow, 4).Text = "" Then
                strErrorMsg = "SCHEDULE FA D: Please enter Date of acquisition in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAD_Sheet1.Cells(intRow, 7).Text = "" Then
                strErrorMsg = "SCHEDULE FA D: Please enter the Nature of Income in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(intRow, 9).Text = "" Then
                strErrorMsg = "SCHEDULE FA D: Please enter the Schedule where offered in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(intRow, 10).Text = "" Then
                strErrorMsg = "SCHEDULE FA D: Please enter Item number of schedule in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Table E rows need columns 1 to 3, 5, 8 and 9 filled.
        For intRow = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1    '4.2.4.2.e
            If sprITR2SchFAE_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "SCHEDULE FA E: Please enter the Address of the Institution in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAE_Sheet1.Cells(intRow, 2).Text = "" Then
                strErrorMsg = "SCHEDULE FA E: Please enter the Name of the account holder in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAE_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "SCHEDULE FA E: Please enter the Account Number in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAE_Sheet1.Cells(intRow, 5).Text = "" Then
                strErrorMsg = "SCHEDULE FA E: Please select an option from drop-down in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAE_Sheet1.Cells(intRow, 8).Text = "" Then
                strErrorMsg = "SCHEDULE FA E: Please enter the Schedule where offered in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(intRow, 9).Text = "" Then
                strErrorMsg = "SCHEDULE FA E: Please enter Item number of schedule in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Table F rows need columns 1 to 11, 14 and 15 filled.
        For intRow = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1  '4.2.4.2.d
            If sprITR2SchFAF_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Enter the Country Code in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(intRow, 2).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Please enter the Name of the trust in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Please enter the address of the trust in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(intRow, 4).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Please enter the Name of other trustees in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If


            If sprITR2SchFAF_Sheet1.Cells(intRow, 5).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Please enter the address of other trustees in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(intRow, 6).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Please enter the Name of Settlor in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If


            If sprITR2SchFAF_Sheet1.Cells(intRow, 7).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Please enter the address of Settlor in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(intRow, 8).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Please enter the Name of Beneficiaries in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If


            If sprITR2SchFAF_Sheet1.Cells(intRow, 9).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Please enter the address of Beneficiaries in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If


            If sprITR2SchFAF_Sheet1.Cells(intRow, 10).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Please enter the Date since position held in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAF_Sheet1.Cells(intRow, 11).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Please select an option from drop-down in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If


            If sprITR2SchFAF_Sheet1.Cells(intRow, 14).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Please enter the Schedule where offered in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRow, 15).Text = "" Then
                strErrorMsg = "SCHEDULE FA F: Please enter Item number of schedule in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Table G rows need columns 1 to 3, 5, 6, 8 and 9 filled.
        For intRow = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1  '4.2.4.2.f
            If sprITR2SchFAG_Sheet1.Cells(intRow, 1).Text = "" Then
                strErrorMsg = "SCHEDULE FA G: Please enter the Country Code in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAG_Sheet1.Cells(intRow, 2).Text = "" Then
                strErrorMsg = "SCHEDULE FA G: Please enter the name of person in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAG_Sheet1.Cells(intRow, 3).Text = "" Then
                strErrorMsg = "SCHEDULE FA G: Please enter the address of person in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If


            If sprITR2SchFAG_Sheet1.Cells(intRow, 5).Text = "" Then
                strErrorMsg = "SCHEDULE FA G: Please enter the Nature of income in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If sprITR2SchFAG_Sheet1.Cells(intRow, 6).Text = "" Then
                strErrorMsg = "SCHEDULE FA G: PPlease select an option from drop-down in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If


            If sprITR2SchFAG_Sheet1.Cells(intRow, 8).Text = "" Then
                strErrorMsg = "SCHEDULE FA G: Please enter the Schedule where offered in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(intRow, 9).Text = "" Then
                strErrorMsg = "SCHEDULE FA G: Please enter Item number of schedule in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Each exempt-income row of Schedule BP needs a description of 1 to 50 characters in
        ' column 0.
        For intRow = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            If sprBP1_Sheet1.Cells(intRow, 0).Text = "" Or Len(sprBP1_Sheet1.Cells(intRow, 0).Text) > 50 Then
                strErrorMsg = "SCHEDULE BP: Please enter Any Other exempt Income/Description upto 50 Character in row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 10
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprBP1"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Each P&L detail sheet is summed over column 1 and must match its line on the P&L
        ' account, column 6. Other operating revenues use row 5, other income row 24, other
        ' expenses row 110 and bad debts row 112.
        dblAmount = 0
        For intRow = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            dblAmount = dblAmount + Val(sprPLDetails1_Sheet1.Cells(intRow, 1).Value)
        Next
        If (Val(sprPLAccount_Sheet1.Cells(5, 6).Value) <> dblAmount) Then
            strErrorMsg = "Profit && Loss a/c : Please enter details in Other operating revenues"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 3
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        dblAmount = 0
        For intRow = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            dblAmount = dblAmount + Val(sprPLDetails2_Sheet1.Cells(intRow, 1).Value)
        Next
        If (Val(sprPLAccount_Sheet1.Cells(24, 6).Value) <> dblAmount) Then
            strErrorMsg = "Profit && Loss a/c : Please enter details in Any other income (specify nature and amount)"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 3
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        dblAmount = 0
        For intRow = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            dblAmount = dblAmount + Val(sprPLDetails3_Sheet1.Cells(intRow, 1).Value)
        Next
        If (Val(sprPLAccount_Sheet1.Cells(110, 6).Value) <> dblAmount) Then
            strErrorMsg = "Profit && Loss a/c : Please enter details in Other expenses (specify nature and amount )"
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 3
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        dblAmount = 0
        For intRow = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            dblAmount = dblAmount + Val(sprPLDetails4_Sheet1.Cells(intRow, 1).Value)
        Next
        If (Val(sprPLAccount_Sheet1.Cells(112, 6).Value) <> dblAmount) Then
            strErrorMsg = "Profit && Loss a/c : Please enter details in Bad debts."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 3
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' The column 1 amounts of the exempt-income rows must equal Schedule BP cell (12,5); the
        ' message tag points at sprSchBA.
        dblAmount = 0
        For intRow = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            dblAmount = dblAmount + Val(sprBP1_Sheet1.Cells(intRow, 1).Value)
        Next
        If (Val(sprSchBP_Sheet1.Cells(12, 5).Value) <> dblAmount) Then
            strErrorMsg = "Schedule BP : Please enter details in Any Other exempt Income ."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 10
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchBA"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' With no rows the sum is 0, so a positive cell (12,5) already fails the check above. This
        ' check then adds a second row with the same message.
        If (Val(sprSchBP_Sheet1.Cells(12, 5).Value) > 0 And sprBP1_Sheet1.NonEmptyRowCount = 0) Then
            strErrorMsg = "Schedule BP : Please enter details in Any Other exempt Income ."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 10
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchBA"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        If (Val(sprSchBP_Sheet1.Cells(1, 5).Value) <> (Val(sprPLAccount_Sheet1.Cells(124, 6).Value) + Val(sprPLAccount_Sheet1.Cells(136, 6).Value))) Then
            strErrorMsg = "Schedule BP:Sr. No 1 Profit before Tax as per P&L a/c=" & Val(sprSchBP_Sheet1.Cells(1, 5).Value).ToString & "  should be equal to  Part A-P&L:(item 45 or item 53d)=" & (Val(sprPLAccount_Sheet1.Cells(136, 6).Value) + Val(sprPLAccount_Sheet1.Cells(124, 6).Value)).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 10
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        ' BP row 22 must match P&L row 123, and BP row 24 must match DEP cell (17,2).
        If (Val(sprSchBP_Sheet1.Cells(22, 5).Value) <> Val(sprPLAccount_Sheet1.Cells(123, 6).Value)) Then
            strErrorMsg = "Schedule BP:Sr. No 11  Depreciation dedited to P&l a/c=" & Val(sprSchBP_Sheet1.Cells(22, 5).Value).ToString & "  should be equal to, Part-A P&L Account: Sr. No 44=" & Val(sprPLAccount_Sheet1.Cells(123, 6).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 10
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(sprSchBP_Sheet1.Cells(24, 5).Value) <> Val(sprDEP_Sheet1.Cells(17, 2).Value)) Then
            strErrorMsg = "Schedule BP:Sr. No.12(i)-Depreciation allowable u/s 32(1)(ii)=" & Val(sprSchBP_Sheet1.Cells(24, 5).Value).ToString & "  should be equal to, Schedule DEP: Sr. No 6=" & Val(sprDEP_Sheet1.Cells(17, 2).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 10
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSchBP"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' The disallowance rows of Schedule BP (28 to 32, 43, 44) are each matched against a fixed
        ' row of the OI sheet, column 4, with section code 4.
        If (Val(sprSchBP_Sheet1.Cells(28, 5).Value) <> Val(sprOI_Sheet1.Cells(33, 4).Value)) Then
            strErrorMsg = "Schedule BP:Sr. No 14-Amount Debited to P&L,to extended disallowable u/s(36)=" & Val(sprSchBP_Sheet1.Cells(28, 5).Value).ToString & "  should be equal to, Sr. No 6r of Part-OI=" & Val(sprOI_Sheet1.Cells(33, 4).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprOI"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(sprSchBP_Sheet1.Cells(29, 5).Value) <> Val(sprOI_Sheet1.Cells(44, 4).Value)) Then
            strErrorMsg = "Schedule BP:Sr. No15-Amount Debited to P&L,to extended disallowable u/s(37)=" & Val(sprSchBP_Sheet1.Cells(29, 5).Value).ToString & " , should be equal to, Sr. No 7j of Part-OI=" & Val(sprOI_Sheet1.Cells(44, 4).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprOI"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(sprSchBP_Sheet1.Cells(30, 5).Value) <> Val(sprOI_Sheet1.Cells(54, 4).Value)) Then
            strErrorMsg = "Schedule BP:Sr. No16-Amount Debited to P&L,to extended disallowable u/s(40)=" & Val(sprSchBP_Sheet1.Cells(30, 5).Value).ToString & ", should be equal to, Sr. No 8Ai of Part-OI)=" & Val(sprOI_Sheet1.Cells(54, 4).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprOI"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(sprSchBP_Sheet1.Cells(31, 5).Value) <> Val(sprOI_Sheet1.Cells(62, 4).Value)) Then
            strErrorMsg = "Schedule BP:Sr. No17-Amount Debited to P&L,to extended disallowable u/s(40A)=" & Val(sprSchBP_Sheet1.Cells(31, 5).Value).ToString & ", should be equal to, Sr. No 9f of Part-OI)=" & Val(sprOI_Sheet1.Cells(62, 4).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprOI"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(sprSchBP_Sheet1.Cells(32, 5).Value) <> Val(sprOI_Sheet1.Cells(78, 4).Value)) Then
            strErrorMsg = "Schedule BP:Sr. No18-Amount Debited to P&L,to extended disallowable u/s(43B)=" & Val(sprSchBP_Sheet1.Cells(32, 5).Value).ToString & " should be equal to, Sr. No11g of Part-OI=" & Val(sprOI_Sheet1.Cells(78, 4).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprOI"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If

        If (Val(sprSchBP_Sheet1.Cells(43, 5).Value) <> Val(sprOI_Sheet1.Cells(55, 4).Value)) Then
            strErrorMsg = "Schedule BP:Point No 29-Any amount disallowed u/s 40 in any preceding previous year=" & Val(sprSchBP_Sheet1.Cells(43, 5).Value).ToString & " should be equal to, Point 8B of Part-OI=" & Val(sprOI_Sheet1.Cells(55, 4).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprOI"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        If (Val(sprSchBP_Sheet1.Cells(44, 5).Value) <> Val(sprOI_Sheet1.Cells(70, 4).Value)) Then
            strErrorMsg = "Schedule BP:Point No 30-Any amount disallowed u/s 43B in any preceding previous year but allowable during the previous year=" & Val(sprSchBP_Sheet1.Cells(44, 5).Value).ToString & " should be equal to, 10g of Part-OI=" & Val(sprOI_Sheet1.Cells(70, 4).Value).ToString
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprOI"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If
        ' Detail descriptions must be 1 to 50 characters for operating revenues and other income.
        For intRow = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails1_Sheet1.Cells(intRow, 0).Text = "" Or Len(sprPLDetails1_Sheet1.Cells(intRow, 0).Text) > 50 Then
                strErrorMsg = "Profit and Loss a/c :-Please enter other Operating Revenues details upto 50 Character."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 3
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPLDetails1"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        For intRow = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails2_Sheet1.Cells(intRow, 0).Text = "" Or Len(sprPLDetails2_Sheet1.Cells(intRow, 0).Text) > 50 Then
                strErrorMsg = "Profit and Loss a/c :-Please enter Any other Income details upto 50 Character."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 3
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPLDetails2"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        For intRow = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails3_Sheet1.Cells(intRow, 0).Text = "" Or Len(sprPLDetails3_Sheet1.Cells(intRow, 0).Text) > 50 Then
                strErrorMsg = "Profit and Loss a/c :-Please enter Other Expenses Details upto 50 Character."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 3
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPLDetails3"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            ' An empty description with a zero amount fails both this test and the one above, so
            ' such a row gives two identical messages.
            If sprPLDetails3_Sheet1.Cells(intRow, 0).Text = "" And Val(sprPLDetails3_Sheet1.Cells(intRow, 1).Value) = 0 Then
                strErrorMsg = "Profit and Loss a/c :-Please enter Other Expenses Details upto 50 Character."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 3
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPLDetails3"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
            ' Other-expense amounts must not be negative; zero passes.
            If Val(sprPLDetails3_Sheet1.Cells(intRow, 1).Value) < 0 Then
                strErrorMsg = "Profit and Loss a/c :-Please enter only Positive Amount in Other Expenses ."
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 3
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPLDetails3"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If
        Next
        ' Schedule CG cell (50,4) must equal DCG cell (17,2).
        If (Val(sprSTCG_Sheet1.Cells(50, 4).Value) <> Val(sprDCG_Sheet1.Cells(17, 2).Value)) Then   '4.2.4.5.a
            strErrorMsg = "STCG on depreciable assets at Schedule CG is different with the amount at Schedule DCG ."
            sprValidation_Sheet1.Cells(intCount, 0).Tag = 13
            sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprSTCG"
            WriteErrorFile(intCount, strErrorMsg)
            intCount = intCount + 1
        End If


        ' Each PTI row needs a business name, and its PAN in column 1 must be exactly 10
        ' characters; no format test is made.
        For intRow = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            If sprPTI_Sheet1.Cells(intRow, 0).Text = "" Then
                strErrorMsg = "Schedule PTI: Enter Business name in Row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPTI"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

            If Len(sprPTI_Sheet1.Cells(intRow, 1).Text) <> 10 Then
                strErrorMsg = "Schedule PTI: Enter Business PAN in Row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(intCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(intCount, 1).Tag = "sprPTI"
                WriteErrorFile(intCount, strErrorMsg)
                intCount = intCount + 1
            End If

        Next
        ' The outcome is judged from the validation sheet itself, so any row left non-empty by the
        ' checks above marks the run as failed.
        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then
            intFlage = False
        End If
        ' Validate-only with no errors: a confirmation, then ComputationDetails.
        If intFlage = True And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ComputationDetails()
        ElseIf intFlage = False And intButton = 1 Then
            MsgBox("XML file Generated in " & filePath & " but Error Found During Validation.", MsgBoxStyle.Critical)
            TabControl1.SelectTab(27)
        ElseIf intFlage = True And intButton = 1 Then
            SchemaValidation("4", filePath)
            If Val(txtTaxPayable.Text) > 0 Then
                MsgBox("XML File is a Valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & vbNewLine & "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical)
            Else
                MsgBox("XML File Genarated is a Valid XML File." & vbNewLine & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information)
            End If
            ' ComputationDetails runs after the message in both the tax-payable and no-tax cases,
            ' and bw is started only when blnNonAck is False.
            ComputationDetails()
            If blnNonAck = False Then
                bw.RunWorkerAsync()
            End If
        Else
            TabControl1.SelectTab(27)
        End If
    End Sub
#End Region
End Class
