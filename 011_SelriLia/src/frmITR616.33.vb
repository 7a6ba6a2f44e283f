' Checks an income tax return held on this form before or after its XML file is generated. The
' data comes from text boxes, combo boxes, masked boxes and FarPoint spread sheets. A single
' method runs several hundred checks in a fixed order: required fields, field lengths and formats,
' and totals that must match between schedules. Each failing check writes one row to
' sprValidation_Sheet1 at the shared row counter i, with a group number and a control name stored
' as cell tags. After every check has run, the number of non-empty rows on that sheet decides the
' outcome, together with intButton. With no errors the return is computed, its schema is validated
' for an XML run, and the background worker may start. With errors the form switches to the error
' tab. Several rules depend on the assessment year string strAY and are skipped for other years.
Imports System.IO
Imports System.Xml
Imports System.Xml.Schema
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

#Region "Functions"
    ''' <summary>
    ''' intButton selects what happens after the checks. 0 is a validation-only run that computes
    ''' the return when nothing fails. 1 means the XML file at filePath has already been written, so
    ''' success leads on to schema validation and, on failure, the message says the file exists but
    ''' has errors. Any other value falls through to the final Else and selects the error tab even
    ''' when no check failed.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal intButton As Int16) 'Private sub
        ' Holds the current message; every check assigns it immediately before passing it on, so
        ' no text carries over from one check to the next.
        Dim strErrorMsg As String
        ' Next free row of the validation sheet. Each failing check writes at row i and then
        ' increments it, so messages appear in check order with no gaps; the first failure lands
        ' in row 0.
        Dim i As Integer
        ' Running total of detail rows (the P&L detail tables, the Schedule OL tables and exempt
        ' income), compared against the summary cell each table must equal; it is reset to 0
        ' before each sum.
        Dim S As Double
        ' Starts as "no errors" and is cleared only once, at the end, when the validation sheet
        ' contains any non-empty row; none of the individual checks touch it.
        Dim flgError As Boolean = True
        ' Setting the count to 0 first discards every row, message and tag left by an earlier run,
        ' so stale errors cannot survive into this one.
        sprValidation_Sheet1.RowCount = 0
        ' Fresh blank rows are then allocated; messages fill them from row 0 upward.
        sprValidation_Sheet1.RowCount = 50
        ' Column 0 carries a numeric group tag and column 1 the name of the related control,
        ' stored as a string tag; the message itself is handled by WriteErrorFile.
        sprValidation_Sheet1.ColumnCount = 2
        ' Explicit reset so numbering starts at the top of the sheet on every call.
        i = 0
        'Part B Tti and SchBp
        If Val(txt115BBF.Text) <> Val(sprSchBP_Sheet1.Cells(7, 5).Value) Then
            ' Val turns both the text box and the spread cell into numbers, so a blank box and a
            ' blank cell both read as 0 and pass. For example, 5000 against 4500 fails, and both
            ' amounts are formatted into the message so the user sees the mismatch.
            strErrorMsg = "Part-B TI : Income from patent u/s 115BBF Rs." & Val(txt115BBF.Text).ToString & "  Should be Equal to Schedule BP srNo 3d Rs. " & Val(sprSchBP_Sheet1.Cells(7, 5).Value).ToString
            ' The group number goes in column 0 and the control name in column 1 of the same row
            ' that the message will occupy. The same pattern repeats for every check below.
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txt115BBF"
            ' WriteErrorFile gets the row index along with the text, so the message ends up on the
            ' same row whose tags were just set.
            WriteErrorFile(i, strErrorMsg) '1
            ' Incrementing only after writing keeps i on the next free row for whichever check
            ' fails next.
            i = i + 1
        End If
        ''Part GEN1

        If txtAssesseeName.Text = "" Then
            ' The test is for an exactly empty string; a name made only of spaces is not treated
            ' as blank here.
            strErrorMsg = "PART A GEN 1 : Assessee Name should not be blank."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Part A1
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtAssesseeName"
            WriteErrorFile(i, strErrorMsg) '21
            i = i + 1
        End If

        ' A blank PAN is reported here; the format check just below runs regardless.
        If txtPAN.Text = "" Then
            strErrorMsg = "PERSONAL INFORMATION : PAN of Assessee is mandatory."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtPAN"
            WriteErrorFile(i, strErrorMsg) '2
            i = i + 1
        End If

        ' Mid is 1-based, so this reads the fourth character. A PAN whose fourth character is "C"
        ' is accepted even when ValidatePAN rejects it. A blank PAN gives Mid = "", which is not
        ' "C", so whether a blank PAN also gets this second message depends only on what
        ' ValidatePAN returns for "".
        If ValidatePAN(txtPAN.Text) = False And Mid(txtPAN.Text, 4, 1) <> "C" Then '2
            strErrorMsg = "PERSONAL INFORMATION : Check the PAN of Assessee."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtPAN"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        ' IsDate accepts any text that converts to a date. An untouched mask or a partly typed
        ' date fails, and so does anything outside the calendar.
        If Not IsDate(mskDOB.Text) Then   '4
            strErrorMsg = "PART A GEN 1 : Date of formation is mandatory."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN'PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "mskDOB"
            WriteErrorFile(i, strErrorMsg) '5
            i = i + 1
        End If

        ' Combo text is compared, not the selected index, so text typed into an editable combo
        ' also counts as a selection.
        If cboStatus.Text = "" Then '4
            strErrorMsg = "PART A GEN 1 : Select Status of PAN."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN'PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboStatus"
            WriteErrorFile(i, strErrorMsg) '5
            i = i + 1
        End If

        ' Each address part is checked on its own, so three blank parts produce three separate
        ' rows.
        If txtAddress1.Text = "" Then     '13
            strErrorMsg = "PART A GEN 1 : Flat / Door / Block number are mandatory."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN'PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtAddress1"
            WriteErrorFile(i, strErrorMsg) '14
            i = i + 1
        End If

        ' Same rule for the locality line; only the exact empty string fails.
        If txtAddress4.Text = "" Then    '16
            strErrorMsg = "PART A GEN 1 : Area / Locality are mandatory."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN'PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtAddress4"
            WriteErrorFile(i, strErrorMsg) '17
            i = i + 1
        End If

        ' City must be present; no list membership is checked.
        If txtCity.Text = "" Then    '17
            strErrorMsg = "PART A GEN 1 : Enter City / Town. Should not be left blank"
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN'PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtCity"
            WriteErrorFile(i, strErrorMsg) '18
            i = i + 1
        End If
        ' Country must be non-empty, with no check against a list.
        If cboCountry.Text = "" Then    '17
            strErrorMsg = "PART A GEN 1 : Enter Country. Should not be left blank"
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN'PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboCountry"
            WriteErrorFile(i, strErrorMsg) '18
            i = i + 1
        End If

        ' Only emptiness is tested; any text in the combo passes, including text that is not one
        ' of its items.
        If cboState.Text = "" Then  '19
            strErrorMsg = "PART A GEN 1 : Select the State from the list provided. NRI can select Other from the list."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN'PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboState"
            WriteErrorFile(i, strErrorMsg) '20
            i = i + 1
        End If

        ' Only the length is tested: "999999" passes, a 5-character entry fails, and 7 characters
        ' also pass. Whether the characters are digits is not checked here.
        If Len(txtPIN.Text) < 6 Then '20
            strErrorMsg = "PART A GEN 1 : Enter 6 digit pincode. (NRI can enter 999999)."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN'PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtPIN"
            WriteErrorFile(i, strErrorMsg) '21
            i = i + 1
        End If

        ' Company type is mandatory whatever the other selections are.
        If cboCompanyType.Text = "" Then    '28
            strErrorMsg = "PART A GEN 1 : Please select the Type of company."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN'PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboCompanyType" 'Schedule GEN'PI Company Type
            WriteErrorFile(i, strErrorMsg) '29
            i = i + 1
        End If
        ' Only presence is checked; the address format is not validated.
        If txtEmail1.Text = "" Then    '28
            strErrorMsg = "PART A GEN 1 : Provide correct e-Mail ID. This is mandatory because Acknowledgement will be mailed to Assessee on this e-Mail ID after e-Filing"
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN'PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtEmail1" 'Schedule GEN'PI Email
            WriteErrorFile(i, strErrorMsg) '29
            i = i + 1
        End If
        ' Exactly 10 characters are required, so 9 or 11 both fail. Digits are not checked.
        If Len(txtMobileNo1.Text) <> 10 Then    '28
            strErrorMsg = "PART A GEN 1 : Please enter 10 digit Mobile No."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN'PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtMobileNo1" 'Schedule GEN'PI Mobile
            WriteErrorFile(i, strErrorMsg) '29
            i = i + 1
        End If
        ' This rule applies only when strAY equals "2016-17" exactly; for every other year the
        ' ward field may be blank.
        If txtAssDesignation.Text = "" And strAY = "2016-17" Then
            strErrorMsg = "PART A GEN 1 : Please enter Income Tax Ward / Circle."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN'PI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtAssDesignation" 'Schedule GEN'PI  Jurisdictional Ward
            WriteErrorFile(i, strErrorMsg) '29
            i = i + 1
        End If

        ''Part GEN2
        If cboReturnCode.Text = "" Then   '1  3
            ' The return code must be chosen before the type-versus-code consistency check below
            ' can mean anything.
            strErrorMsg = "FILING STATUS : Select the Return code for return file u/s. Usually would be 11 for return filed u/s 139(1). "
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'FS
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboReturnCode"
            WriteErrorFile(i, strErrorMsg) '4
            i = i + 1
        End If
        ' A blank return type is reported here and skips both rules below, since neither matches
        ' "".
        If cboReturnType.Text = "" Then   '2
            strErrorMsg = "FILING STATUS : Please select the Return Type"
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'FS
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboReturnType"
            WriteErrorFile(i, strErrorMsg) '5
            i = i + 1
        End If
        ' The combo texts must match these literals character for character. Any other wording of
        ' the revised-return code will not trigger this rule.
        If cboReturnType.Text = "Original" And cboReturnCode.Text = "17-Revised Return-139(5)" Then   '2 ' input sch Refund'TP
            strErrorMsg = "FILING STATUS : Return type in Income Details cannot be original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'FS
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboReturnType"
            WriteErrorFile(i, strErrorMsg) '7
            i = i + 1
        End If
        ' For a revised return, the original filing date must parse as a date. The tag points at
        ' cboReturnType rather than at the date box.
        If cboReturnType.Text = "Revised" And Not IsDate(mskRetDate.Text) Then   '2 ' input sch Refund'TP
            strErrorMsg = "FILING STATUS : Enter the date of filing of original Return in case of Revised return."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'FS
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboReturnType"
            WriteErrorFile(i, strErrorMsg) '7
            i = i + 1
        End If
        ' Residential status is mandatory.
        If cboResStatus.Text = "" Then '4
            strErrorMsg = "FILING STATUS : Select the Residential Status."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'FS
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboResStatus"
            WriteErrorFile(i, strErrorMsg) '5
            i = i + 1
        End If
        ' Representative details are examined only when the yes option is checked; otherwise any
        ' text in these boxes is ignored.
        If rdoYes.Checked Then
            ' Name and address of the representative are each required separately.
            If txtReprName.Text = "" Then   '16 ' input sch Refund'TP
                strErrorMsg = "FILING STATUS : Name of representative should not be blank."
                sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'FS
                sprValidation_Sheet1.Cells(i, 1).Tag = "txtReprName"
                WriteErrorFile(i, strErrorMsg) '18
                i = i + 1
            End If
            ' Address is tested only for emptiness.
            If txtReprAddress.Text = "" Then   '18
                strErrorMsg = "FILING STATUS : Address of representative should not be blank"
                sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'FS
                sprValidation_Sheet1.Cells(i, 1).Tag = "txtReprAddress"
                WriteErrorFile(i, strErrorMsg) '19
                i = i + 1
            End If
            ' The representative PAN is optional. Blank passes, and only a non-blank value that
            ' ValidatePAN rejects is reported.
            If ValidatePAN(mskReprPAN.Text) = False And mskReprPAN.Text <> "" Then  '19
                strErrorMsg = "FILING STATUS : Check the PAN of Representative."
                sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'FS
                sprValidation_Sheet1.Cells(i, 1).Tag = "mskReprPAN"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        End If
        'GEN2 Auditinfo
        If cboSec44AAYesNo.Text = "" Then
            ' Both audit questions must be answered whatever the answers are; the follow-up checks
            ' depend on cboAccountant, not on these two combos.
            strErrorMsg = "AUDIT INFORMATION : Please select whether you are liable to maintain accounts as per section 44AA."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'AI
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboSec44AAYesNo"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        ' Same presence rule for the section 44AB question.
        If cboSec44ABabYesNo.Text = "" Then
            strErrorMsg = "AUDIT INFORMATION : Please select whether you are liable for audit under section 44AB."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'AI
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboSec44ABabYesNo"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        ' The "Yes" text of cboAccountant switches on the auditor block; "No" or blank goes to the
        ' ElseIf below.
        If cboAccountant.Text = "Yes" Then    '21
            'one Error Message
            If txtAuditorName.Text = "" Then   '
                ' The tag here names cboSec44ABabYesNo rather than the auditor name box, so that
                ' is the control recorded for this row.
                strErrorMsg = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor Name."
                sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'AI
                sprValidation_Sheet1.Cells(i, 1).Tag = "cboSec44ABabYesNo"
                WriteErrorFile(i, strErrorMsg) '22
                i = i + 1
            End If

            ' Membership number must be exactly 6 characters; for example, 5 or 7 characters both
            ' fail, and a blank box fails too.
            If Len(txtAuditorMembershipNo.Text) <> 6 Then    '22
                strErrorMsg = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor Membership No."
                sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'AI
                sprValidation_Sheet1.Cells(i, 1).Tag = "txtAuditorMembershipNo"
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If

            ' Firm name is required only through this Yes branch.
            If txtAuditorNameProprietorshipFirm.Text = "" Then    '24
                strErrorMsg = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor ProprietorshipFirm Name."
                sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'AI
                sprValidation_Sheet1.Cells(i, 1).Tag = "txtAuditorNameProprietorshipFirm"
                WriteErrorFile(i, strErrorMsg) '29
                i = i + 1
            End If

            ' Only presence is checked for the auditor PAN; ValidatePAN is not applied to it.
            If mskAuditorPAN.Text = "" Then   '25
                strErrorMsg = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor PAN No."
                sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'AI
                sprValidation_Sheet1.Cells(i, 1).Tag = "mskAuditorPAN"
                WriteErrorFile(i, strErrorMsg) '24
                i = i + 1
            End If

            ' "  /  /" is the text of the untouched date mask, so only a completely empty mask is
            ' reported. A partly typed date such as day and month without a year does not equal
            ' this literal and passes.
            If mskDateofAuditReport1.Text = "  /  /" Then   '31
                strErrorMsg = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Audited Date."
                sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'AI'REFUND
                sprValidation_Sheet1.Cells(i, 1).Tag = "mskDateofAuditReport1"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If

            ' Same blank-mask test for the furnishing date.
            If mskFurnishingDate.Text = "  /  /" Then   '32
                strErrorMsg = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Date of furnishing of the audit Report."
                sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'AI'REFUND
                sprValidation_Sheet1.Cells(i, 1).Tag = "mskFurnishingDate"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            ' Registration number is optional, but once entered it must be 8 characters, and only
            ' when strAY >= "2017-18". This is a string comparison done character by character:
            ' "2018-19" qualifies, while "2016-17" does not because '6' is less than '7' at the
            ' fourth position.
            If txtAuditFirmRegNo.Text <> "" And Len(txtAuditFirmRegNo.Text) <> 8 And strAY >= "2017-18" Then   '34
                strErrorMsg = "AUDIT INFORMATION : Enter Propritorship/Firm Registration No. 8 Character"
                sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'AI'IT
                sprValidation_Sheet1.Cells(i, 1).Tag = "txtAuditFirmRegNo"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If

        ElseIf (cboAccountant.Text = "No" Or cboAccountant.Text = "") And (txtAuditorName.Text <> "") Then '22
            ' Reached only when cboAccountant is not "Yes". It catches an auditor name entered
            ' while the answer is No or blank, which is the reverse of the Yes-branch checks.
            strErrorMsg = "AUDIT INFORMATION : You have entered Auditor Name and Account have been audited by an Accountant selected No."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'AI
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboAccountant"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        'GEN2 Audit Other Sec 
        If (cbo92E.Text = "No" Or cbo92E.Text = "") And (sprAuditSec_Sheet1.NonEmptyRowCount > 0) Then '
            ' Any non-empty row in the audit sections table requires cbo92E to be anything other
            ' than "No" or blank.
            strErrorMsg = "AUDIT INFORMATION : Select Yes in liable to furnish other audit report under the Income-tax Act,."
            sprValidation_Sheet1.Cells(i, 0).Tag = 0 'Schedule GEN2'AI'REFUND
            sprValidation_Sheet1.Cells(i, 1).Tag = "cbo92E"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        'Holding Status
        If cboHoldingStatus.Text = "" Then
            ' Holding status is mandatory; its group tag differs from the GEN checks above.
            strErrorMsg = "HOLDING STATUS : Please select an option from the drop down Nature of Company."
            sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Schedule GEN2'FS'REFUND
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboHoldingStatus"
            WriteErrorFile(i, strErrorMsg) '35
            i = i + 1
        End If

        '4. Business Organization  
        If sprBusiness_Sheet1.NonEmptyRowCount > 0 Then
            ' Runs only when the table has rows. Row numbers in messages are k + 1, so users see
            ' 1-based numbering.
            For k As Integer = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
                ' Column 4 is treated as the city and column 6 as the pin code; both must be
                ' non-empty.
                If sprBusiness_Sheet1.Cells(k, 4).Text = "" Then
                    strErrorMsg = "Business Organistaion : Please enter the City in row no " & k + 1 & "of Business organisation."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Schedule GEN2'BO
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprBusiness"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
                ' Pin presence only; its length is not checked for business organisations.
                If sprBusiness_Sheet1.Cells(k, 6).Text = "" Then
                    strErrorMsg = "Business Organistaion : Please enter the Pin in row no " & k + 1 & "of Business organisation."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Schedule GEN2'BO
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprBusiness"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If

            Next
        End If

        '5. Key Persons  All Company
        Dim KeyPersonPan As Boolean
        ' With no key persons at all, one message is written and the per-row checks and the
        ' PAN-match check are skipped.
        If sprKeyPersons_Sheet1.NonEmptyRowCount = 0 Then
            strErrorMsg = "KEY PERSONS : Details of Key Persons is mandatory."
            sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Key Persons'KP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprKeyPersons"
            WriteErrorFile(i, strErrorMsg) '35
            i = i + 1
        ElseIf sprKeyPersons_Sheet1.NonEmptyRowCount > 0 Then
            ' Each key-person row is checked field by field, so one row can add several messages.
            For k As Integer = 0 To sprKeyPersons_Sheet1.NonEmptyRowCount - 1
                ' Person name in column 0.
                If sprKeyPersons_Sheet1.Cells(k, 0).Text = "" Then
                    strErrorMsg = "KEY PERSONS : Please enter the Person Name in row no " & k + 1 & "of Key Persons."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Key Persons'KP
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprKeyPersons"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
                ' Designation in column 1.
                If sprKeyPersons_Sheet1.Cells(k, 1).Text = "" Then
                    strErrorMsg = "KEY PERSONS : Please enter the Designation in row no " & k + 1 & "of Key Persons."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Key Persons'KP
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprKeyPersons"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
                ' Any single row whose column 2 text equals the verification PAN is enough,
                ' because the flag is never reset inside the loop. The flag starts False by
                ' default. If the verification PAN is blank, a row with a blank column 2 also
                ' matches.
                If sprKeyPersons_Sheet1.Cells(k, 2).Text = Me.txtVerificationPAN.Text Then
                    KeyPersonPan = True
                End If
                ' City in column 4.
                If sprKeyPersons_Sheet1.Cells(k, 4).Text = "" Then
                    strErrorMsg = "KEY PERSONS : Please enter the City in row no " & k + 1 & "of Key Persons."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Key Persons'KP
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprKeyPersons"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
                ' Pin in column 6.
                If sprKeyPersons_Sheet1.Cells(k, 6).Text = "" Then
                    strErrorMsg = "KEY PERSONS : Please enter the Pin in row no " & k + 1 & "of Key Persons."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Key Persons'KP
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprKeyPersons"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
                ' Country in column 8 is required only when strAY >= "2017-18" by string order.
                If sprKeyPersons_Sheet1.Cells(k, 8).Text = "" And strAY >= "2017-18" Then
                    strErrorMsg = "KEY PERSONS : Please select Country Name row no " & k + 1 & "of Key Persons."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Key Persons'KP
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprKeyPersons"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
            Next
            ' Evaluated once after the loop, so a missing verifier PAN gives one message no matter
            ' how many rows exist.
            If Not KeyPersonPan Then
                strErrorMsg = "PartA-GEN2:PAN entered at 'Verification' is not matching with any PAN entered in table  'Key persons' of sheet PartA-GEN2. Please ensure that the person authorized to verify the ITR is as per Section 140 of the Income Tax Act."
                sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Key Persons'KP
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprKeyPersons"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        End If

        '6. Shareholder Loop All Company
        For k As Integer = 0 To sprShareHolder_Sheet1.NonEmptyRowCount - 1
            ' The shareholder table is optional; with zero rows the loop body never runs.
            If sprShareHolder_Sheet1.Cells(k, 0).Text = "" Then
                strErrorMsg = "Share Holder Info : Please enter the Share Holder InfoName in row no " & k + 1 & " of Share Holder."
                sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Share Holder Info'SH'NB
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprShareHolder"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            ' City in column 3.
            If sprShareHolder_Sheet1.Cells(k, 3).Text = "" Then
                strErrorMsg = "Share Holder Info : Please enter the City in row no " & k + 1 & " of Share Holder."
                sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Share Holder Info'SH'NB
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprShareHolder"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            ' Pin in column 5.
            If sprShareHolder_Sheet1.Cells(k, 5).Text = "" Then
                strErrorMsg = "Share Holder Info : Please enter the Pin in row no " & k + 1 & " of Share Holder."
                sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Share Holder Info'SH'NB
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprShareHolder"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If

            ' Values of 9 or below are flagged. Val("9.5") = 9.5 passes. A blank cell reads as 0
            ' and is flagged here, and the blank check below adds a second message for the same
            ' row.
            If Val(sprShareHolder_Sheet1.Cells(k, 6).Value) <= 9 Then
                strErrorMsg = "Share Holder Info : Shares holding not less than 10% of the voting power at any time of the previous year in row no " & k + 1 & " of Share Holder."
                sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Share Holder Info'SH'NB
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprShareHolder"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If

            ' Text emptiness is tested separately from the numeric rule above.
            If sprShareHolder_Sheet1.Cells(k, 6).Text = "" Then
                strErrorMsg = "Share Holder Info : Please enter the Percentage of share in row no " & k + 1 & "of Share Holder."
                sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Share Holder Info'SH'NB
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprShareHolder"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            ' Country in column 7.
            If sprShareHolder_Sheet1.Cells(k, 7).Text = "" Then
                strErrorMsg = "Share Holder Info : Please select Country name in row no " & k + 1 & " of Share Holder."
                sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Share Holder Info'SH'NB
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprShareHolder"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next
        ' Cell (11,3) of the BFLA set-off sheet must equal txtUD2. Both go through Val, so two
        ' blanks compare equal.
        If Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value) <> Val(txtUD2.Text) Then
            strErrorMsg = "Schedule UD: Total Amount of Depreciation set off against current year Income should be equal to Total Depreciation loss setoff in Schedule BFLA"
            sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Share Holder Info'SH'NB
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSetoffBfLosses"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        ' Same rule for column 4 of that row against txtUD5.
        If Val(sprSetoffBfLosses_Sheet1.Cells(11, 4).Value) <> Val(txtUD5.Text) Then
            strErrorMsg = "Schedule UD: Total Allowance section 35(4) set off against current year Income should be equal to Total Allowance section 35(4) loss setoff in Schedule BFLA"
            sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Share Holder Info'SH'NB
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSetoffBfLosses"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        '8 Business Activity Part GEN 1
        If sprBusinessActivity_Sheet1.NonEmptyRowCount = 0 Then
            ' With no business-activity rows, one message is written and the per-row checks are
            ' skipped.
            strErrorMsg = "Part A General Info : Fill the Nature of Business Details (Code, Description and Trade Name)."
            sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Nature of Business 'BA
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprBusinessActivity"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        Else
            For k As Integer = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
                ' The code must be exactly 4 characters. A blank cell (length 0) fails here too.
                If Len(sprBusinessActivity_Sheet1.Cells(k, 0).Text) <> 4 Then
                    strErrorMsg = "Part A General Info : Select proper code from list in Sr. No " & k + 1 & " of Nature of business"
                    sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Nature of Business 'BA
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprBusinessActivity"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
                ' Trade name in column 1.
                If sprBusinessActivity_Sheet1.Cells(k, 1).Text = "" Then
                    strErrorMsg = "Part A General Info : Provide the Trade Name in Sr. No " & k + 1 & " of Nature of business"
                    sprValidation_Sheet1.Cells(i, 0).Tag = 1 'Nature of Business 'BA
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprBusinessActivity"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
            Next
        End If

        ''Balance Sheet All Company
        If Val(sprBalanceSheet_Sheet1.Cells(91, 5).Value) <> Val(sprBalanceSheet_Sheet1.Cells(184, 5).Value) Then
            ' Cell (91,5) of the balance sheet must equal cell (184,5), and both amounts are
            ' printed. For example, 1,00,000 against 99,500 fails.
            strErrorMsg = "Balance Sheet: Source of Fund= " & Val(sprBalanceSheet_Sheet1.Cells(91, 5).Value).ToString & " should be equal to Total Application Of Funds= " & Val(sprBalanceSheet_Sheet1.Cells(184, 5).Value).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 2 'Balance Sheet'BA
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprBalanceSheet"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        ' A positive amount in cell (14,5) requires at least one row in the reserve details table.
        If sprBalanceSheet_Sheet1.Cells(14, 5).Value > 0 And sprBSDetails_Sheet1.NonEmptyRowCount = 0 Then  '
            strErrorMsg = "Balance Sheet: Please enter details in other reserve details"
            sprValidation_Sheet1.Cells(i, 0).Tag = 2 'Balance Sheet'BA
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprBalanceSheet"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        ' Every detail row needs a description and a non-negative amount.
        For k As Integer = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1      '
            ' A blank description gives the same text as the missing-table message above.
            If sprBSDetails_Sheet1.Cells(k, 0).Text = "" Then
                strErrorMsg = "Balance Sheet: Please enter details in other reserve details"
                sprValidation_Sheet1.Cells(i, 0).Tag = 2 'Balance Sheet'BA
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprBalanceSheet"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            ' Only negative amounts fail; zero passes.
            If Val(sprBSDetails_Sheet1.Cells(k, 1).Value) < 0 Then
                strErrorMsg = "Balance Sheet: Only Positive Amount enter in other reserve details"
                sprValidation_Sheet1.Cells(i, 0).Tag = 2 'Balance Sheet'BA
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprBalanceSheet"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next

        'P&L Account
        S = 0
        ' Adds column 1 of every detail row. For example, rows of 100 and 250 give S = 350, which
        ' cell (4,5) of the P&L must equal. With no rows S stays 0, so any nonzero total without
        ' details fails.
        For k As Integer = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            S = S + Val(sprPLDetails1_Sheet1.Cells(k, 1).Value)
        Next
        ' Exact equality of doubles; a total typed as 350.0 still equals 350.
        If Val(sprPLAccount_Sheet1.Cells(4, 5).Value) <> S Then
            strErrorMsg = "Profit && Loss a/c : Please enter details in Other operating revenues"
            sprValidation_Sheet1.Cells(i, 0).Tag = 3 'Profit and Loss Account'PL
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        ' S is reset so the previous table's sum does not leak into this comparison.
        S = 0
        For k As Integer = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            S = S + Val(sprPLDetails2_Sheet1.Cells(k, 1).Value)
        Next
        ' Cell (25,5) of the P&L is compared with the second detail table.
        If Val(sprPLAccount_Sheet1.Cells(25, 5).Value) <> S Then
            strErrorMsg = "Profit && Loss a/c : Please enter details in Any other income (specify nature and amount)"
            sprValidation_Sheet1.Cells(i, 0).Tag = 3 'Profit and Loss Account'PL
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        ' Reset again before the third detail table.
        S = 0
        For k As Integer = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            S = S + Val(sprPLDetails3_Sheet1.Cells(k, 1).Value)
        Next
        ' Cell (111,5) is compared with the third table's sum.
        If Val(sprPLAccount_Sheet1.Cells(111, 5).Value) <> S Then
            strErrorMsg = "Profit && Loss a/c : Please enter details in Other expenses (specify nature and amount )"
            sprValidation_Sheet1.Cells(i, 0).Tag = 3 'Profit and Loss Account'PL
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        ' Reset before the fourth table.
        S = 0
        For k As Integer = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            S = S + Val(sprPLDetails4_Sheet1.Cells(k, 1).Value)
        Next
        ' Cell (112,5) is compared with the fourth table's sum.
        If Val(sprPLAccount_Sheet1.Cells(112, 5).Value) <> S Then
            strErrorMsg = "Profit && Loss a/c : Please enter details in Bad debts."
            sprValidation_Sheet1.Cells(i, 0).Tag = 3 'Profit and Loss Account'PL
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        ' A description is required and must be at most 50 characters; 51 characters fails. One
        ' message is written per offending row.
        For k As Integer = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails1_Sheet1.Cells(k, 0).Text = "" Or Len(sprPLDetails1_Sheet1.Cells(k, 0).Text) > 50 Then
                strErrorMsg = "Profit and Loss a/c :-Please enter other Operating Revenues details upto 50 Character."
                sprValidation_Sheet1.Cells(i, 0).Tag = 3 'Profit and Loss Account'PL
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprPLDetails1"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next
        ' Same length and presence rule for the second detail table.
        For k As Integer = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails2_Sheet1.Cells(k, 0).Text = "" Or Len(sprPLDetails2_Sheet1.Cells(k, 0).Text) > 50 Then
                strErrorMsg = "Profit and Loss a/c :-Please enter Any other Income details upto 50 Character."
                sprValidation_Sheet1.Cells(i, 0).Tag = 3 'Profit and Loss Account'PL
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprPLDetails2"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next
        ' Same rule for the third detail table.
        For k As Integer = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails3_Sheet1.Cells(k, 0).Text = "" Or Len(sprPLDetails3_Sheet1.Cells(k, 0).Text) > 50 Then
                strErrorMsg = "Profit and Loss a/c :-Please enter Other Expenses Details upto 50 Character."
                sprValidation_Sheet1.Cells(i, 0).Tag = 3 'Profit and Loss Account'PL
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprPLDetails3"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next
        'SchTti
        'Schedule TI
        If Val(txtHPIncome.Text) <> Val(txtHousePropIncome.Text) And Val(txtHousePropIncome.Text) > 0 Then
            ' Runs only when the Schedule HP total is positive. A zero total or a loss skips this
            ' comparison; a loss is compared with CYLA further down.
            strErrorMsg = "SCHEDULE TI : HP Income should be equal to Total of HousePropert Income of ScheduleHP "
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtHPIncome"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtPGFromBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(65, 5).Value) And Val(sprSchBP_Sheet1.Cells(65, 5).Value) > 0 Then
            ' Compared only when the Schedule BP business total in cell (65,5) is positive.
            strErrorMsg = "SCHEDULE TI : Bussiness Income should be equal to Total of Business Income of ScheduleBP "
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtPGFromBusiness"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If (Val(txtPFFromSpeculativeBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(70, 5).Value) And Val(sprSchBP_Sheet1.Cells(70, 5).Value > 0)) And Val(sprSchBP_Sheet1.Cells(65, 5).Value) > 0 Then
            ' Reached when TI differs from BP cell (70,5) and both BP cells are positive. For
            ' example, with TI 10000, BP 12000 and a business total of 50000, this branch reports
            ' the mismatch.
            strErrorMsg = "SCHEDULE TI : Speculative Bussiness Income should be equal to Total of Speculative Business Income of ScheduleBP "
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        ElseIf Val(txtPFFromSpeculativeBusiness.Text) <> Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) Then
            ' Reached whenever the first condition is false, including when TI already equals the
            ' BP figure. In that case TI must also equal the set-off sheet's cell (4,4). For
            ' example, TI = BP = 10000 with a set-off of 8000 still produces this message.
            strErrorMsg = "SCHEDULE TI : SpeculativeBussiness Income should be equal to Total of Speculative Business Income of ScheduleBP After set off "
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtPFFromSpecifiedBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(77, 5).Value) And Val(sprSchBP_Sheet1.Cells(77, 5).Value) > 0 Then
            ' Same two-stage rule for specified business: the BP cell (77,5) when it is positive
            ' and differs.
            strErrorMsg = "SCHEDULE TI : SpecifiedBussiness Income should be equal to Total of Specified Business Income of ScheduleBP "
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        ElseIf Val(txtPFFromSpecifiedBusiness.Text) <> Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) Then
            ' Otherwise the TI figure must match set-off cell (5,4), even if it already agrees
            ' with BP.
            strErrorMsg = "SCHEDULE TI : SpecifiedBussiness Income should be equal to Total of Specified Business Income of ScheduleBP After Set Off "
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If

        If Val(txtSTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ' Each TI capital-gains line is compared with column 8 of the CG set-off sheet, rows 1
            ' to 5 in order. The comparison runs for zero as well, since there is no positive-only
            ' guard.
            strErrorMsg = "SCHEDULE TI : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtSTCG15Per"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtSTCG30Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            ' Row 2 of the set-off sheet.
            strErrorMsg = "SCHEDULE TI : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtSTCG30Per"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtSTGCAppRate.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            ' Row 3 of the set-off sheet.
            strErrorMsg = "SCHEDULE TI : STCG@Applicable Rate should be equal to Total of STCG@Applicable Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtSTCGAppRate"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If

        If Val(txtLTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            ' txtLTCG15Per is compared with row 4 of the set-off sheet.
            strErrorMsg = "SCHEDULE TI : LTCG@10Per should be equal to Total of LTCG@10Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtLTCG10Per"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtLTCG20Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            ' Row 5 of the set-off sheet.
            strErrorMsg = "SCHEDULE TI : LTCG@20Per should be equal to Total of LTCG@20Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtLTCG20Per"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If


        If Val(txtOtherIncome.Text) <> Val(txtIncomeFrmOthSrc.Text) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            ' Compared only when the Schedule OS total is positive; a zero or negative total skips
            ' the check.
            strErrorMsg = "SCHEDULE TI : Other Income should be equal to OtherSource Income of ScheduleOS"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtOtherIncome"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtIncSplRate.Text) <> Val(txtIncChrgAtSpecialRate.Text) Then
            ' Special-rate income must match exactly, including when both are 0.
            strErrorMsg = "SCHEDULE TI : SpecialRate InCome should be equal to Income Chargeable at Special Rate of ScheduleOS"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtIncSplRate"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtRaceHorseIncome.Text) <> Val(txtBalanceRaceHorseIncome.Text) Then
            ' Race-horse income is compared with the balance figure from Schedule OS.
            strErrorMsg = "SCHEDULE TI : Other RaceHorse InCome should be equal to Balance RaceHorse Income of ScheduleOS"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtRaceHorseIncome"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtLossesOfCurrentYear.Text) <> Val(sprCurrYearSetoff_Sheet1.Cells(12, 2).Value + sprCurrYearSetoff_Sheet1.Cells(12, 3).Value + sprCurrYearSetoff_Sheet1.Cells(12, 4).Value) Then
            ' The three cells of CYLA row 12 (columns 2 to 4) are added before Val is applied, and
            ' the sum must equal the current-year losses in TI.
            strErrorMsg = "SCHEDULE TI : Lossess Of Current Year should be equal to Current Year Settoff of Schedule CYLA"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtLossesOfCurrentYear"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtBfLossesSetOff.Text) <> Val(sprSetoffBfLosses_Sheet1.Cells(11, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 4).Value) Then
            ' Each BFLA cell in row 11, columns 2 to 4, is converted separately and the three are
            ' summed. For example, 100 + 0 + 50 requires TI to show 150.
            strErrorMsg = "SCHEDULE TI : Lossess Of BroughtForward should be equal to Brought Forward Year Settoff of ScheduleBFLA"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtBfLossesSetOff"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtSchSITotalIncome.Text) <> Val(txtSchdSITotal.Text) Then
            ' The total income of Schedule SI must agree with TI.
            strErrorMsg = "SCHEDULE TI : SchSI ToatlIncome should be equal to Total Income of ScheduleSI"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtSchSITotalIncome"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtDeduction10A.Text) <> Val(txtTotalSch10A.Text) + Val(txtTotalSch10AA.Text) Then
            ' TI must equal 10A plus 10AA. For example, 20000 and 5000 require 25000.
            strErrorMsg = "SCHEDULE TI : Deduction u/s 10A/10AA should be equal to Total Income of Schedule10A/10AA"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtDeduction10A"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtDeductionChapVIA.Text) <> Val(txtTotalDedcuctionAllowable.Text) Then
            ' The Chapter VI-A total allowable is copied into TI and must match.
            strErrorMsg = "SCHEDULE TI : Deduction u/s Chapter VI-A should be equal to Total Income of Schedule VI-A"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtDeductionChapVIA"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtAgriIncome.Text) <> Val(txtNetAgriIncome.Text) Then
            ' Agricultural income in TI must equal the net figure from Schedule EI.
            strErrorMsg = "SCHEDULE TI : Agriculture Income should be equal to Gross Agriculture Income of ScheduleEI"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtAgriIncome"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If
        If Val(txtLossesOfCrYear.Text) <> Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value + sprBfCfLosses_Sheet1.Cells(10, 3).Value + sprBfCfLosses_Sheet1.Cells(10, 4).Value + sprBfCfLosses_Sheet1.Cells(10, 5).Value + sprBfCfLosses_Sheet1.Cells(10, 6).Value + sprBfCfLosses_Sheet1.Cells(10, 7).Value + sprBfCfLosses_Sheet1.Cells(10, 8).Value) Then
            ' Seven cells of CFL row 10 (columns 2 to 8) are added, and the sum must equal the
            ' carried-forward losses in TI.
            strErrorMsg = "SCHEDULE TI : Lossess Of CarriedForward should be equal to BroughtForward CarriedForward Lossess of ScheduleCFL"
            sprValidation_Sheet1.Cells(i, 0).Tag = 6 'Schedule TI'EI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtLossesOfCrYear"
            WriteErrorFile(i, strErrorMsg) 'Schedule IT 4' 5
            i = i + 1
        End If

        'Schedule Mat

        If Val(sprPLAccount_Sheet1.Cells(127, 5).Value) <> Val(sprMAT_Sheet1.Cells(0, 4).Value) Then
            ' MAT cell (0,4) must equal P&L cell (127,5).
            strErrorMsg = "SCHEDULE MAT :Point No 4 should be same as Profit after tax as shown in the Profit and Loss Account (enter item 48 of Part A-P&L)."
            sprValidation_Sheet1.Cells(i, 0).Tag = 21 'MAT
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprMAT"
            WriteErrorFile(i, strErrorMsg) 'Schedule MAT Point No 4'
            i = i + 1
        End If
        'Schedule Tti
        If Val(txtdeemedIncome.Text) <> Val(sprMAT_Sheet1.Cells(30, 4).Value) Then
            ' Deemed income must equal MAT cell (30,4).
            strErrorMsg = "SCHEDULE TTI : Deemed Income Should be Equal to Tax Payable u/s 115JB of ScheduleMAT."
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 'Schedule TTI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtdeemedIncome"
            WriteErrorFile(i, strErrorMsg) '7
            i = i + 1
        End If
        If Val(txtdeemedTax.Text) <> Val(txtTaxUs115JBCurrAssYr.Text) Then
            ' Deemed tax must equal the MATC current-year figure, and both amounts are shown in
            ' the message.
            strErrorMsg = "Part-B TTI : Deemed Total Tax Payable Rs." & Val(txtdeemedTax.Text).ToString & "  Should be Equal to Point 1 of  Schedule MATC.Rs " & Val(txtTaxUs115JBCurrAssYr.Text).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 'Schedule TTI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtdeemedTax"
            WriteErrorFile(i, strErrorMsg) '7
            i = i + 1
        End If
        If Val(txtSplRateTax.Text) <> Val(txtSITAXTotal.Text) Then
            ' Special-rate tax in TTI must equal the SI tax total.
            strErrorMsg = "SCHEDULE TTI : Special Rate Tax should be equal to Tax Total of ScheduleSI"
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 'Schedule TTI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtSplRateTax"
            WriteErrorFile(i, strErrorMsg) '7
            i = i + 1
        End If

        ' The 115JAA credit is checked only when gross tax liability exceeds deemed tax. For
        ' example, 120000 against 90000 is checked, while equal or lower liability skips it.
        If Val(txtGrossTaxLiability.Text) > Val(txtdeemedTax.Text) Then
            If Val(txtTaxPaid115JD.Text) <> Val(txtAmtTaxCredUs115JAA.Text) Then
                strErrorMsg = "SCHEDULE TTI : Tax Paid u/s 115JAA should be equal to Tax Credit u/s 115JAA ScheduleAMTC"
                sprValidation_Sheet1.Cells(i, 0).Tag = 7 'Schedule TTI
                sprValidation_Sheet1.Cells(i, 1).Tag = "txtTaxPaid115JD"
                WriteErrorFile(i, strErrorMsg) '7
                i = i + 1
            End If
        End If

        ' Relief u/s 90 must match the DTAA-applicable figure from Schedule TR.
        If Val(txtRelief90.Text) <> Val(txtTotIncDTAAppl.Text) Then
            strErrorMsg = "SCHEDULE TTI : Relief90 should be equal to TotalIncome of DTAA Applicable of ScheduleTR"
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 'Schedule TTI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtRelief90"
            WriteErrorFile(i, strErrorMsg) '7
            i = i + 1
        End If
        ' Relief u/s 91 must match the non-DTAA figure.
        If Val(txtRelief91.Text) <> Val(txtTotIncDTANotAppl.Text) Then
            strErrorMsg = "SCHEDULE TTI : Relief91 should be equal to TotalIncome of DTAA Not Applicable of ScheduleTR"
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 'Schedule TTI
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtRelief91"
            WriteErrorFile(i, strErrorMsg) '7
            i = i + 1
        End If

        ' For "2016-17" only, the declared number of accounts must be the BA row count plus one.
        ' For example, two BA rows require txtNoofBankAcc to read 3.
        If Val(txtNoofBankAcc.Text) <> Val(sprSchBA_Sheet1.NonEmptyRowCount + 1) And strAY = "2016-17" Then
            strErrorMsg = "The details of Bank Accounts held during the year do not match the number of bank accounts reported."
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' Refund'TP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBA"
            WriteErrorFile(i, strErrorMsg) '5
            i = i + 1
        End If
        '2. Bank Account
        If txtBankName.Text = "" Then
            ' Bank name is required whatever the refund amount is.
            strErrorMsg = "REFUND : Please enter Bank Name (Mandatory in all cases)"
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' Refund'TP
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtBankName"
            WriteErrorFile(i, strErrorMsg) '5
            i = i + 1
        End If
        ' Account number is required in every case.
        If txtBankAcNumber.Text = "" Then
            strErrorMsg = "REFUND : Please enter Bank Account Number (Mandatory in all cases)"
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' Refund'TP
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtBankAcNumber"
            WriteErrorFile(i, strErrorMsg) '5
            i = i + 1
        End If
        If txtBankAcNumber.Text = "" Then
            strErrorMsg = "REFUND : Enter Bank Account Number (Mandatory From AY 2014-15)."
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' Refund'TP
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtBankAcNumber"
            WriteErrorFile(i, strErrorMsg) '5
            i = i + 1
        End If
        ' The length test alone already catches a blank code, since its length is 0. Exactly 11
        ' characters are required.
        If txtIFSC.Text = "" Or Len(txtIFSC.Text) <> 11 Then
            strErrorMsg = "REFUND : Enter 11 digit IFSC Code of Bank. (Mandatory From AY 2014-15)"
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' Refund'TP
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtIFSC"
            WriteErrorFile(i, strErrorMsg) '5
            i = i + 1
        End If
        ' The fifth character must be "0". For a blank code Mid returns "", so a blank IFSC
        ' produces this message as well as the one above.
        If Mid(txtIFSC.Text, 5, 1) <> "0" Then
            strErrorMsg = "REFUND : Enter 11 digit IFSC Code of Bank with 5 character should be Zero. (Mandatory From AY 2014-15)"
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' Refund'TP
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtIFSC"
            WriteErrorFile(i, strErrorMsg) '5
            i = i + 1
        End If

        ' Account type is required only when strAY is exactly "2016-17".
        If cboAccType.Text = "" And strAY = "2016-17" Then ' input sch Refund'TP
            strErrorMsg = "REFUND : Tick the Type of Account Saving / Current (Mandatory in Refund cases)"
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' Refund'TP
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboAccType"
            WriteErrorFile(i, strErrorMsg) '5
            i = i + 1
        End If

        For k As Integer = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            ' Same fifth-character rule for every BA row. A blank IFSC cell is caught because Mid
            ' returns "".
            If Mid(sprSchBA_Sheet1.Cells(k, 0).Text, 5, 1) <> "0" Then
                strErrorMsg = "Please Provide IFSC in Schedule BA Row No. " & (k + 1).ToString
                sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' Refund'TP
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBA"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            ' Bank name in column 1.
            If sprSchBA_Sheet1.Cells(k, 1).Text = "" Then
                strErrorMsg = "Please Provide Bank Name in Schedule BA Row No. " & (k + 1).ToString
                sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' Refund'TP
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBA"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            ' Account number in column 2.
            If sprSchBA_Sheet1.Cells(k, 2).Text = "" Then
                strErrorMsg = "Please Provide A/c No in Schedule BA Row No. " & (k + 1).ToString
                sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' Refund'TP
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBA"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            ' Account type in column 3, required only for "2016-17".
            If sprSchBA_Sheet1.Cells(k, 3).Text = "" And strAY = "2016-17" Then
                strErrorMsg = "Please Provide Bank Account Type in Schedule BA Row No. " & (k + 1).ToString
                sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' Refund'TP
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBA"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If

        Next

        ' The cross-assessee lookup runs only for account numbers longer than 5 characters;
        ' shorter ones are never searched.
        If Len(txtBankAcNumber.Text) > 5 Then
            ' Stays "" unless the lookup returns a name.
            Dim SQName As String = ""
            ' Finds any other assessee (AssesseeNo not equal to intAssesseeNo) with a bank row
            ' holding the same account number. The number is trimmed, then backslashes and single
            ' quotes are doubled before it is placed inside the quoted literal.
            strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Replace(Replace(Trim(txtBankAcNumber.Text), "\", "\\"), "'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
            ' IIf evaluates both arguments, so Getsqlvalue runs twice. A DBNull result becomes ""
            ' and a name comes back as text.
            SQName = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))
            ' A non-empty name means another assessee's bank record carries the same number. The
            ' name is upper-cased in the message.
            If SQName <> "" Then
                strErrorMsg = "Taxes Paid  --  Refund Bank A/c No (" & txtBankAcNumber.Text.ToString & ") also Assign to Assessee Name " & UCase(SQName).ToString
                sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' Refund'TP
                ' The tag stores "txtbankAccountNumber" for this row.
                sprValidation_Sheet1.Cells(i, 1).Tag = "txtbankAccountNumber"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
        End If

        'VERIFICTION  
        If txtFullName.Text = "" Then
            ' Verification requires name, father's name, PAN, place, date and capacity, each
            ' reported separately.
            strErrorMsg = "VERIFICATION : Please enter the name."
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' strIdentTypeeof Verification
            ' Verification'VR'FullName'strDesication
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtFullName"
            WriteErrorFile(i, strErrorMsg) '23
            i = i + 1
        End If
        If txtFatherName.Text = "" Then
            ' Father's name, presence only.
            strErrorMsg = "VERIFICATION : Please enter the fathers name."
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' strIdentTypeeof Verification
            ' Verification'VR'FullName'strDesication
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtFatherName"
            WriteErrorFile(i, strErrorMsg) '23
            i = i + 1
        End If
        If txtVerificationPAN.Text = "" Then
            ' Blank verification PAN. The key-person match above compares against this same box.
            strErrorMsg = "VERIFICATION : Please enter the PAN."
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' strIdentTypeeof Verification
            ' Verification'VR'FullName'strDesication
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtVerificationPAN"
            WriteErrorFile(i, strErrorMsg) '23
            i = i + 1
        End If
        If txtFormPlace.Text = "" Then
            ' Place, presence only.
            strErrorMsg = "VERIFICATION : Please enter the place."
            sprValidation_Sheet1.Cells(i, 0).Tag = 7  ' strIdentTypeeof Verification
            ' Verification'VR'FullName'strDesication
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtFormPlace"
            WriteErrorFile(i, strErrorMsg) '23
            i = i + 1
        End If
        If mskFormDate.Text = "" Then
            ' The date box is compared with "", not with a mask literal as the audit dates are, so
            ' this message appears only when the text is exactly empty.
            strErrorMsg = "VERIFICATION : Please enter the date."
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' strIdentTypeeof Verification
            ' Verification'VR'FullName'strDesication
            sprValidation_Sheet1.Cells(i, 1).Tag = "mskFormDate"
            WriteErrorFile(i, strErrorMsg) '23
            i = i + 1
        End If

        If txtDesignation.Text = "" Then
            ' Capacity in which the return is verified.
            strErrorMsg = "VERIFICATION : Please enter the Capacity."
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 ' strIdentTypeeof Verification
            ' Verification'VR'FullName'strDesication
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtDesignation"
            WriteErrorFile(i, strErrorMsg) '23
            i = i + 1
        End If

        If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
            ' Trading-goods rows are checked only when the table has rows.
            For k As Integer = 0 To sprGoodsTraded_Sheet1.NonEmptyRowCount - 1
                ' Unit of measurement in column 1 is required for each row.
                If sprGoodsTraded_Sheet1.Cells(k, 1).Text = "" Then
                    strErrorMsg = "Quantitative Detail (a)  In the case of a trading concern :Please select the Unit of measurement in Sr. No " & k + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 5 ' 
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprGoodsTraded" '
                    WriteErrorFile(i, strErrorMsg) '23
                    i = i + 1
                End If
                ' Item names longer than 25 characters fail; 25 passes.
                If Len(sprGoodsTraded_Sheet1.Cells(k, 0).Text) > 25 Then
                    strErrorMsg = "Quantitative Detail (a)  In the case of a trading concern :Please enter Item Name upto 25 Character in Sr. No " & k + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 5 ' '
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprGoodsTraded" ' 
                    WriteErrorFile(i, strErrorMsg) '23
                    i = i + 1
                End If
            Next
        End If
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
            ' Same two rules for raw material rows.
            For k As Integer = 0 To sprRawmaterial_Sheet1.NonEmptyRowCount - 1
                ' Unit of measurement in column 1.
                If sprRawmaterial_Sheet1.Cells(k, 1).Text = "" Then
                    strErrorMsg = "Raw Material Detail (b)  In the case of a Raw Material Detail :Please select the Unit of measurement in Sr. No " & k + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 5 ' 
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprRawmaterial" '
                    WriteErrorFile(i, strErrorMsg) '23
                    i = i + 1
                End If
                ' Item name in column 0, at most 25 characters.
                If Len(sprRawmaterial_Sheet1.Cells(k, 0).Text) > 25 Then
                    strErrorMsg = "Quantitative Detail (b)  In the case of a Raw Material Detail :Please enter Item Name upto 25 Character in Sr. No " & k + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 5 ' '
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprRawmaterial" ' 
                    WriteErrorFile(i, strErrorMsg) '23
                    i = i + 1
                End If
            Next
        End If
        If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
            ' Same two rules for finished-product rows.
            For k As Integer = 0 To sprFinishedProduct_Sheet1.NonEmptyRowCount - 1
                ' Unit of measurement in column 1.
                If sprFinishedProduct_Sheet1.Cells(k, 1).Text = "" Then
                    strErrorMsg = "Finished Product Detail (b)  In the case of a Finished Product :Please select the Unit of measurement in Sr. No " & k + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 5 ' 
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprFinishedProduct" '
                    WriteErrorFile(i, strErrorMsg) '23
                    i = i + 1
                End If
                ' The tag string here is "sprFinishedProdut".
                If Len(sprFinishedProduct_Sheet1.Cells(k, 0).Text) > 25 Then
                    strErrorMsg = "Quantitative Detail (b)  In the case of a Finished Product Detail :Please enter Item Name upto 25 Character in Sr. No " & k + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 5 ' '
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprFinishedProdut" ' 
                    WriteErrorFile(i, strErrorMsg) '23
                    i = i + 1
                End If
            Next
        End If

        ' More than 20 rows fails; exactly 20 passes.
        If sprGoodsTraded_Sheet1.NonEmptyRowCount > 20 Then 'doubtful value
            strErrorMsg = "Quantitative Detail (a)  In the case of a trading concern :Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(i, 0).Tag = 5 ' '
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprGoodsTraded" ' Quantity/datadetails/sprGoodsTraded
            WriteErrorFile(i, strErrorMsg) '23
            i = i + 1
        End If
        ' Same limit of 20 rows for raw material.
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 20 Then 'doubtful value
            strErrorMsg = "Quantitative Detail (b)  In the case of a manufacturing concern (Raw Material ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(i, 0).Tag = 5 '
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprRawmaterial" ' 
            WriteErrorFile(i, strErrorMsg) '23
            i = i + 1
        End If
        ' Same limit of 20 rows for finished products.
        If sprFinishedProduct_Sheet1.NonEmptyRowCount > 20 Then 'doubtful value
            strErrorMsg = "Quantitative Detail (b)  In the case of a manufacturing concern (Finished products/By-products ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(i, 0).Tag = 5 ' '
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprFinishedProduct" ' 
            WriteErrorFile(i, strErrorMsg) '23
            i = i + 1
        End If
        ' Raw material and finished products must be filled together or both left empty. This line
        ' catches raw material without finished products.
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 And sprFinishedProduct_Sheet1.NonEmptyRowCount = 0 Then
            strErrorMsg = "Part A-QD : As par DIT Schema if RawMaterial details enter then also give Finished Product details otherwise leave Blank both sheet."
            sprValidation_Sheet1.Cells(i, 0).Tag = 5 ' '
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprFinishedProduct" '
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        ' The reverse case: finished products without raw material.
        If sprRawmaterial_Sheet1.NonEmptyRowCount = 0 And sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
            strErrorMsg = "Part A-QD : As par DIT Schema if Finished Product details enter then also give RawMaterial details otherwise leave Blank both sheet."
            sprValidation_Sheet1.Cells(i, 0).Tag = 5 ' '
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprFinishedProduct" '
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        ' Properties are laid out by column, starting at column 1; column 0 is never examined.
        For j As Integer = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            ' A property column is examined only when row 18 holds a nonzero value and also shows
            ' non-empty text, so a blank row 18 skips the whole column.
            If sprHouseProperty_Sheet1.Cells(18, j).Value <> 0 Then   '
                If sprHouseProperty_Sheet1.Cells(18, j).Text <> "" Then
                    ' Address in row 0; the message cites the column number j.
                    If sprHouseProperty_Sheet1.Cells(0, j).Text = "" Then
                        strErrorMsg = "SCHEDULE HP : Please give the Address of owner in Col No. " & j & " of Schedule HP."
                        sprValidation_Sheet1.Cells(i, 0).Tag = 8 'House Property-HP
                        sprValidation_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(i, strErrorMsg)
                        i = i + 1
                    End If
                    ' Town or city in row 1.
                    If sprHouseProperty_Sheet1.Cells(1, j).Text = "" Then
                        strErrorMsg = "SCHEDULE HP : Please give the Town / City of owner in Col No. " & j & " of Schedule HP."
                        sprValidation_Sheet1.Cells(i, 0).Tag = 8 'House Property-HP
                        sprValidation_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(i, strErrorMsg)
                        i = i + 1
                    End If
                    ' State in row 2.
                    If sprHouseProperty_Sheet1.Cells(2, j).Text = "" Then
                        strErrorMsg = "SCHEDULE HP : Please select the State from the given list in Col No. " & j & " of Schedule HP."
                        sprValidation_Sheet1.Cells(i, 0).Tag = 8 'House Property-HP
                        sprValidation_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(i, strErrorMsg)
                        i = i + 1
                    End If
                    ' Pincode in row 3 needs at least 6 characters; longer values pass.
                    If Len(sprHouseProperty_Sheet1.Cells(3, j).Text) < 6 Then
                        strErrorMsg = "SCHEDULE HP : Please give the Pincode in Col No. " & j & " of Schedule HP."
                        sprValidation_Sheet1.Cells(i, 0).Tag = 8 'House Property-HP
                        sprValidation_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(i, strErrorMsg)
                        i = i + 1
                    End If
                    ' A value of "True" in row 4 marks the property as co-owned. A co-owner row
                    ' whose column 0 equals the property's column number must then exist. For
                    ' example, a co-owned property in column 2 needs a co-owner row whose first
                    ' cell reads 2.
                    If sprHouseProperty_Sheet1.Cells(4, j).Value = "True" Then
                        ' Local to this block. Exit For stops at the first matching row, since one
                        ' is enough.
                        Dim flag As Boolean = False
                        For k As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            If Val(sprITR2CoOwnerProp_Sheet1.Cells(k, 0).Value) = j.ToString Then flag = True : Exit For
                        Next
                        If flag = False Then
                            strErrorMsg = "Details of Income from House Property : if Property is Co-Owned then provide details of Coowner in Col No. " & j & " of Schedule HP."
                            sprValidation_Sheet1.Cells(i, 0).Tag = 8 'House Property-HP
                            sprValidation_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                            WriteErrorFile(i, strErrorMsg)
                            i = i + 1
                        End If
                    End If
                    ' Property type in row 6 is required.
                    If sprHouseProperty_Sheet1.Cells(6, j).Text = "" Then
                        strErrorMsg = "Details of Income from House Property : Please select the the type of Property (Let Out/Self-Occupied/Deemed let out) in Col No. " & j & " of Schedule HP."
                        sprValidation_Sheet1.Cells(i, 0).Tag = 8 'House Property-HP
                        sprValidation_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(i, strErrorMsg)
                        i = i + 1
                    End If
                    ' "Let Out" requires a tenant row that references column j, found the same way
                    ' as the co-owner rows.
                    If sprHouseProperty_Sheet1.Cells(6, j).Text = "Let Out" Then
                        Dim flag As Boolean = False
                        For k As Int16 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                            If Val(sprTenantDetails_Sheet1.Cells(k, 0).Value) = j.ToString Then flag = True : Exit For
                        Next
                        If flag = False Then
                            strErrorMsg = "Details of Income from House Property : if Property is let out then provide details of Tenant in Col No. " & j & " of Schedule HP."
                            sprValidation_Sheet1.Cells(i, 0).Tag = 8 'House Property-HP
                            sprValidation_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                            WriteErrorFile(i, strErrorMsg)
                            i = i + 1
                        End If
                    End If
                End If
            End If
        Next

        ' Applies only to a net loss.
        If Val(txtHousePropIncome.Text) < 0 Then
            ' The loss is negated before comparing, so -50000 in Schedule HP requires 50000 in
            ' CYLA cell (0,2).
            If -Val(txtHousePropIncome.Text) <> Val(sprCurrYearSetoff_Sheet1.Cells(0, 2).Value) Then
                strErrorMsg = "SCHEDULE HP : HP Loss should be equal to HP loss of Schedule CYLA"
                sprValidation_Sheet1.Cells(i, 0).Tag = 8 'House Property-HP
                sprValidation_Sheet1.Cells(i, 1).Tag = "txtHousePropIncome"
                WriteErrorFile(i, strErrorMsg) 'Schedule HP 2
                i = i + 1
            End If
        End If

        'if any other exempt income > 0 then BP Exempt should have details
        If Val(sprSchBP_Sheet1.Cells(12, 5).Value) > 0 And sprBP1_Sheet1.NonEmptyRowCount = 0 Then
            ' Positive exempt income in BP cell (12,5) requires at least one row in sprBP1.
            strErrorMsg = "Schedule BP : Please enter details in Any Other exempt Income ."
            sprValidation_Sheet1.Cells(i, 0).Tag = 9 'Business Profession-BP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(1, 5).Value) <> Val(sprPLAccount_Sheet1.Cells(124, 5).Value) + Val(sprPLAccount_Sheet1.Cells(141, 5).Value) Then
            ' BP row 1 must equal the sum of P&L cells (124,5) and (141,5), and both sides are
            ' printed.
            strErrorMsg = "Schedule BP:Sr. No 1 Profit before Tax as per P&L a/c=" & Val(sprSchBP_Sheet1.Cells(1, 5).Value).ToString & "  should be equal to  Part A-P&L:(item 45)=" & (Val(sprPLAccount_Sheet1.Cells(124, 5).Value) + Val(sprPLAccount_Sheet1.Cells(141, 5).Value)).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 9 'Business Profession-BP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        If Val(sprSchBP_Sheet1.Cells(22, 5).Value) <> Val(sprPLAccount_Sheet1.Cells(123, 5).Value) Then
            ' BP cell (22,5) must equal P&L cell (123,5).
            strErrorMsg = "Schedule BP:Sr. No 11  Depreciation dedited to P&l a/c=" & Val(sprSchBP_Sheet1.Cells(22, 5).Value).ToString & "  should be equal to, Part-A P&L Account: Sr. No 44=" & Val(sprPLAccount_Sheet1.Cells(123, 5).Value).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 9 'Business Profession-BP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(24, 5).Value) <> Val(sprDEP_Sheet1.Cells(17, 2).Value) Then
            ' BP cell (24,5) must equal DEP cell (17,2).
            strErrorMsg = "Schedule BP:Sr. No.12(i)-Depreciation allowable u/s 32(1)(ii)=" & Val(sprSchBP_Sheet1.Cells(24, 5).Value).ToString & "  should be equal to, Schedule DEP: Sr. No 6=" & Val(sprDEP_Sheet1.Cells(17, 2).Value).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 9 'Business Profession-BP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(28, 5).Value) <> Val(sprOI_Sheet1.Cells(33, 4).Value) Then
            ' Each disallowance line in BP is tied to a specific OI cell; this one to OI (33,4).
            strErrorMsg = "Schedule BP:Sr. No 14-Amount Debited to P&L,to extended disallowable u/s(36)=" & Val(sprSchBP_Sheet1.Cells(28, 5).Value).ToString & "  should be equal to, Sr. No 6r of Part-OI=" & Val(sprOI_Sheet1.Cells(33, 4).Value).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 9 'Business Profession-BP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(29, 5).Value) <> Val(sprOI_Sheet1.Cells(49, 4).Value) Then
            ' BP (29,5) against OI (49,4).
            strErrorMsg = "Schedule BP:Sr. No15-Amount Debited to P&L,to extended disallowable u/s(37)=" & Val(sprSchBP_Sheet1.Cells(29, 5).Value).ToString & " , should be equal to, Sr. No 7k of Part-OI=" & Val(sprOI_Sheet1.Cells(49, 4).Value).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 9 'Business Profession-BP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(30, 5).Value) <> Val(sprOI_Sheet1.Cells(60, 4).Value) Then
            ' BP (30,5) against OI (60,4).
            strErrorMsg = "Schedule BP:Sr. No16-Amount Debited to P&L,to extended disallowable u/s(40)=" & Val(sprSchBP_Sheet1.Cells(30, 5).Value).ToString & ", should be equal to, Sr. No 8Ai of Part-OI)=" & Val(sprOI_Sheet1.Cells(60, 4).Value).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 9 'Business Profession-BP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(31, 5).Value) <> Val(sprOI_Sheet1.Cells(68, 4).Value) Then
            ' BP (31,5) against OI (68,4).
            strErrorMsg = "Schedule BP:Sr. No17-Amount Debited to P&L,to extended disallowable u/s(40A)=" & Val(sprSchBP_Sheet1.Cells(31, 5).Value).ToString & ", should be equal to, Sr. No 9f of Part-OI)=" & Val(sprOI_Sheet1.Cells(68, 4).Value).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 9 'Business Profession-BP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(32, 5).Value) <> Val(sprOI_Sheet1.Cells(85, 4).Value) Then
            ' BP (32,5) against OI (85,4).
            strErrorMsg = "Schedule BP:Sr. No18-Amount Debited to P&L,to extended disallowable u/s(43B)=" & Val(sprSchBP_Sheet1.Cells(32, 5).Value).ToString & " should be equal to, Sr. No11g of Part-OI=" & Val(sprOI_Sheet1.Cells(85, 4).Value).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 9 'Business Profession-BP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(44, 5).Value) <> Val(sprOI_Sheet1.Cells(61, 4).Value) Then
            ' BP (44,5) against OI (61,4).
            strErrorMsg = "Schedule BP:Point No 30-Any amount disallowed u/s 40 in any preceding previous year=" & Val(sprSchBP_Sheet1.Cells(44, 5).Value).ToString & " should be equal to, Point 8B of Part-OI)=" & Val(sprOI_Sheet1.Cells(61, 4).Value).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 9 'Business Profession-BP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(45, 5).Value) <> Val(sprOI_Sheet1.Cells(76, 4).Value) Then
            ' BP (45,5) against OI (76,4).
            strErrorMsg = "Schedule BP:Point No 31-Any amount disallowable u/s 43B in any preceding previous year but allowable during the previous year=" & Val(sprSchBP_Sheet1.Cells(45, 5).Value).ToString & " should be equal to, Point 10g of Part-OI)=" & Val(sprOI_Sheet1.Cells(76, 4).Value).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 9 'Business Profession-BP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        If Val(sprSchBP_Sheet1.Cells(43, 5).Value) <> Val(sprDeduction35_Sheet1.Cells(9, 3).Value) Then
            ' BP (43,5) against Deduction35 (9,3).
            strErrorMsg = "Schedule BP:Point No 29-Any amount disallowed u/s 40 in any preceding previous year=" & Val(sprSchBP_Sheet1.Cells(43, 5).Value).ToString & " should be equal to, Point X(4) of Sch ESR)=" & Val(sprDeduction35_Sheet1.Cells(9, 3).Value).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 9 'Business Profession-BP
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        ''Schedule DPMand DOA
        For k As Integer = 1 To sprDPM_Sheet1.Columns.Count - 1
            ' Every column from 1 is visited, because the bound is Columns.Count rather than the
            ' non-empty count. Blank columns read as 0 and pass. Full-rate depreciation in row 7
            ' without a base amount in row 3 is flagged.
            If Val(sprDPM_Sheet1.Cells(7, k).Value) > 0 And Val(sprDPM_Sheet1.Cells(3, k).Value) = 0 Then
                strErrorMsg = "SCHEDULE DPM : Sr. No 10. Depreciation on 6 @ full Rate is Rs." & Val(sprDPM_Sheet1.Cells(7, k).Value).ToString & "  and Sr.No. 6 is Zero."
                sprValidation_Sheet1.Cells(i, 0).Tag = 10 ' Depreciation Allowance-DPM
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprDPM"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            ' Half-rate depreciation in row 8 without a base in row 6 is flagged.
            If Val(sprDPM_Sheet1.Cells(8, k).Value) > 0 And Val(sprDPM_Sheet1.Cells(6, k).Value) = 0 Then
                strErrorMsg = "SCHEDULE DPM : Sr. No 11. Depreciation on 9 @ half Rate is Rs." & Val(sprDPM_Sheet1.Cells(8, k).Value).ToString & "  and Sr.No. 9 is Zero."
                sprValidation_Sheet1.Cells(i, 0).Tag = 10 ' Depreciation Allowance-DPM
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprDPM"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next
        For k As Integer = 1 To sprDOA_Sheet1.Columns.Count - 1
            ' The same two rules on sprDOA, across all of its columns from 1.
            If Val(sprDOA_Sheet1.Cells(7, k).Value) > 0 And Val(sprDOA_Sheet1.Cells(3, k).Value) = 0 Then
                strErrorMsg = "SCHEDULE DOA : Sr. No 10. Depreciation on 6 @ full Rate is Rs." & Val(sprDOA_Sheet1.Cells(7, k).Value).ToString & "  and Sr.No. 6 is Zero."
                sprValidation_Sheet1.Cells(i, 0).Tag = 10 ' Depreciation Allowance-DPM
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprDOA"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            ' Half-rate rule for DOA.
            If Val(sprDOA_Sheet1.Cells(8, k).Value) > 0 And Val(sprDOA_Sheet1.Cells(6, k).Value) = 0 Then
                strErrorMsg = "SCHEDULE DOA : Sr. No 11. Depreciation on 9 @ half Rate is Rs." & Val(sprDOA_Sheet1.Cells(8, k).Value).ToString & "  and Sr.No. 9 is Zero."
                sprValidation_Sheet1.Cells(i, 0).Tag = 10 ' Depreciation Allowance-DPM
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprDOA"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next

        'Schedule CYLA
        If Val(sprCurrYearSetoff_Sheet1.Cells(1, 1).Value) <> Val(txtHousePropIncome.Text) And Val(txtHousePropIncome.Text) > 0 Then
            ' Compared only when the HP total is positive.
            strErrorMsg = "SCHEDULE CYLA : House Property should be equal to Total of House Property of ScheduleHP"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(2, 1).Value) <> Val(sprSchBP_Sheet1.Cells(65, 5).Value) And Val(sprSchBP_Sheet1.Cells(65, 5).Value) > 0 Then
            ' Compared only when the BP total in cell (65,5) is positive.
            strErrorMsg = "SCHEDULE CYLA : Business Income should be equal to NetProfit  of ScheduleBP"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value) <> Val(sprSchBP_Sheet1.Cells(70, 5).Value) And Val(sprSchBP_Sheet1.Cells(70, 5).Value) > 0 And Val(sprSchBP_Sheet1.Cells(65, 5).Value) >= 0 Then
            ' Same two-stage structure as the TI speculative check: BP cell (70,5) when it is
            ' positive and the business total is not negative.
            strErrorMsg = "SCHEDULE CYLA : Speculative Income should be equal to Speculative Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        ElseIf Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value) <> Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) Then
            ' Otherwise CYLA row 3 must match set-off cell (4,4), even when it already equals the
            ' BP figure.
            strErrorMsg = "SCHEDULE CYLA : Speculative Income should be equal to Speculative Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) <> Val(sprSchBP_Sheet1.Cells(77, 5).Value) And Val(sprSchBP_Sheet1.Cells(77, 5).Value) > 0 And Val(sprSchBP_Sheet1.Cells(77, 5).Value) >= 0 Then
            ' BP cell (77,5) when it is positive.
            strErrorMsg = "SCHEDULE CYLA : Specified Income should be equal to Specified Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        ElseIf Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) <> Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) Then

            ' Fallback to set-off cell (5,4).
            strErrorMsg = "SCHEDULE CYLA : Specified Income should be equal to Specified Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        If Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ' CYLA rows 5 to 9 mirror rows 1 to 5 of column 8 of the CG set-off sheet, the same
            ' cells that TI is compared with above.
            strErrorMsg = "SCHEDULE CYLA : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(6, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            ' Row 6 against set-off row 2.
            strErrorMsg = "SCHEDULE CYLA : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(7, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            ' Row 7 against set-off row 3.
            strErrorMsg = "SCHEDULE CYLA : STCGApprate should be equal to Total of STCGApprate Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(8, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            ' Row 8 against set-off row 4.
            strErrorMsg = "SCHEDULE CYLA : LTCG10Per should be equal to Total of LTCG10Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(9, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            ' Row 9 against set-off row 5.
            strErrorMsg = "SCHEDULE CYLA : LTCG@20Per should be equal to Total of LTCG@20Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(10, 1).Value) <> Val(txtIncomeFrmOthSrc.Text) Then
            ' No positive-only guard here, unlike the TI comparison of the same figure.
            strErrorMsg = "SCHEDULE CYLA : Other Sources should be equal to OtherSource of ScheduleOS"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(11, 1).Value) <> Val(txtBalanceRaceHorseIncome.Text) Then
            ' Row 11 against the race-horse balance.
            strErrorMsg = "SCHEDULE CYLA : Profit of Race horses should be equal to RaceHorses Income of ScheduleOS"
            sprValidation_Sheet1.Cells(i, 0).Tag = 16 ' Income of other Persons @ Tax Deducted
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        'Schedule Other Sources
        For k As Integer = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            ' Every listed other-source row needs a description.
            If sprOSOther_Sheet1.Cells(k, 0).Text = "" Then
                strErrorMsg = "Schedule OS:- Enter Source Discription in row No. " & (k + 1).ToString & " .if not applicable then delete row."
                sprValidation_Sheet1.Cells(i, 0).Tag = 15 ' OS'OI
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprOSOther"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next
        'schedule SI
        '18. Income chargeable AT special rate table SI
        For k As Integer = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' A row is flagged only when all four of its first cells are blank. A row with any one
            ' of them filled passes, even if the section code itself is empty.
            If sprIncChargebleIT3_Sheet1.Cells(k, 0).Text = "" And sprIncChargebleIT3_Sheet1.Cells(k, 1).Text = "" And sprIncChargebleIT3_Sheet1.Cells(k, 2).Text = "" And sprIncChargebleIT3_Sheet1.Cells(k, 3).Text = "" Then
                strErrorMsg = "Income chargeable to Income tax at special rates SI : Please select the Section Code from the given list in Row No. " & k + 1 & " of Schedule SI."
                sprValidation_Sheet1.Cells(i, 0).Tag = 20 ' SI'OI
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprIncChargebleIT3"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next
        ''Schedule MAT

        If cboPLAcntPrepSchedVICompAct.Text = "" Then
            ' The three MAT questions must each be answered.
            strErrorMsg = "SCHEDULE MAT :Point 1 Select applicable option."
            sprValidation_Sheet1.Cells(i, 0).Tag = 21 'MAT
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboPLAcntPrepSchedVICompAct"
            WriteErrorFile(i, strErrorMsg) 'Schedule MAT Point No 4'
            i = i + 1
        End If
        If cboPLAcctFlg.Text = "" Then
            ' Second MAT question.
            strErrorMsg = "SCHEDULE MAT :Point 2 Select applicable option."
            sprValidation_Sheet1.Cells(i, 0).Tag = 21 'MAT
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboPLAcctFlg"
            WriteErrorFile(i, strErrorMsg) 'Schedule MAT Point No 4'
            i = i + 1
        End If
        If cboPLAcntPrepAsperAGM.Text = "" Then
            ' Third MAT question.
            strErrorMsg = "SCHEDULE MAT :Point 3 Select applicable option."
            sprValidation_Sheet1.Cells(i, 0).Tag = 21 'MAT
            sprValidation_Sheet1.Cells(i, 1).Tag = "cboPLAcntPrepAsperAGM"
            WriteErrorFile(i, strErrorMsg) 'Schedule MAT Point No 4'
            i = i + 1
        End If


        For k As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            ' The BSR code must be at least 7 characters after trimming. The blank test is covered
            ' by the length test as well, and 8 characters pass.
            If sprAdvanceTax_Sheet1.Cells(k, 1).Text = "" Or Len(Trim(sprAdvanceTax_Sheet1.Cells(k, 1).Text)) < 7 Then
                strErrorMsg = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " & k + 1 & " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(i, 0).Tag = 23 ' Payment of Taxes - IT
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            ' The deposit date must convert to a date; an empty cell fails.
            If Not IsDate(sprAdvanceTax_Sheet1.Cells(k, 2).Text) Then
                strErrorMsg = "TAX PAYMENT :Please give the correct date of deposit in Row No. " & k + 1 & " of Schedule IT. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(i, 0).Tag = 23 ' Payment of Taxes - IT
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            ' Challan serial number, presence only.
            If sprAdvanceTax_Sheet1.Cells(k, 3).Text = "" Then
                strErrorMsg = "TAX PAYMENT : Please give the Serial No. of Challan in Row No. " & k + 1 & " of Schedule IT. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(i, 0).Tag = 23 ' Payment of Taxes - IT
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If

        Next
        For k As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            ' A blank TAN is reported, but no tags are set for this row.
            If sprTDS16A_Sheet1.Cells(k, 0).Text = "" Then
                strErrorMsg = "TDS On Income (Form 16A Details) : Please give the correct TAN in Row No. " & k + 1 & " of Schedule TDS2. If not applicable leave the Table blank "
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            If sprTDS16A_Sheet1.Cells(k, 1).Text = "" Then
                ' Deductor name in column 1.
                strErrorMsg = "TDS On Income (Form 16A Details) : Please give the Name of Deductor in Row No. " & k + 1 & " of Schedule TDS2. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(i, 0).Tag = 23 ' Not Applicable Yet
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprTDS16A"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            ' Lengths from 1 to 7 fail, while an empty cell and 8 or more characters pass. For
            ' example, a 6-digit number fails, and the same number with two leading zeros passes.
            If Len(sprTDS16A_Sheet1.Cells(k, 2).Text) >= 1 And Len(sprTDS16A_Sheet1.Cells(k, 2).Text) <= 7 Then                                ' cerificate 
                strErrorMsg = "TDS On Income (Form 16A Details) : Please give the Certificate No 8 digite in Row No. " & k + 1 & " of Schedule TDS2. If not available Just put Double OO before the 6-digit number."
                sprValidation_Sheet1.Cells(i, 0).Tag = 23 ' Not Applicable Yet
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprTDS16A"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next
        '23. Deductions sprDeduction
        For k As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' For the 80G row, the claim in column 2 fails only when it exceeds the eligible
            ' donation total; a smaller claim passes.
            If sprDeduction_Sheet1.Cells(k, 0).Text = "80G" Then
                If Val(sprDeduction_Sheet1.Cells(k, 2).Value) > Val(txtTotalElgDonation.Text) Then
                    strErrorMsg = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprValidation_Sheet1.Cells(i, 0).Tag = 19  ' 
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprDeduction"
                    WriteErrorFile(i, strErrorMsg) '5
                    i = i + 1
                End If
            End If
            If sprDeduction_Sheet1.Cells(k, 0).Text = "80IA" Then
                ' The 80IA claim in column 1 must equal Sch80IA cell (5,2) exactly.
                If Val(sprDeduction_Sheet1.Cells(k, 1).Value) <> Val(sprSch80IA_Sheet1.Cells(5, 2).Value) Then
                    strErrorMsg = "Schedule 80IA : Deduction 80IA Amount in Chalp-VIA and Schedule 80IA is not matching. Please check whether you have given 80IA Details or not"
                    sprValidation_Sheet1.Cells(i, 0).Tag = 19  ' 
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprDeduction"
                    WriteErrorFile(i, strErrorMsg) '5
                    i = i + 1
                End If
            End If
            If sprDeduction_Sheet1.Cells(k, 0).Text = "80IB" Then
                ' The 80IB claim in column 1 must equal Sch80IB cell (13,2).
                If Val(sprDeduction_Sheet1.Cells(k, 1).Value) <> Val(sprSch80IB_Sheet1.Cells(13, 2).Value) Then
                    strErrorMsg = "Schedule 80IB : Deduction 80IB Amount in Chalp-VIA and Schedule 80IB is not matching. Please check whether you have given 80IB Details or not"
                    sprValidation_Sheet1.Cells(i, 0).Tag = 19  ' 
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprDeduction"
                    WriteErrorFile(i, strErrorMsg) '5
                    i = i + 1
                End If
            End If
        Next

        'schedule CFL         SCHEDULE CFL
        For k As Integer = 0 To 7
            ' Fixed rows 0 to 7 are examined whatever the sheet holds.
            Dim tempString As String = ""
            tempString = sprBfCfLosses_Sheet1.Cells(k, 1).Text
            ' A positive amount in column 9 requires a filing date in column 1.
            If Val(sprBfCfLosses_Sheet1.Cells(k, 9).Value) > 0 And tempString = "" Then
                strErrorMsg = "Schedule CFL:Give date of filing in row No." & (k + 1).ToString
                sprValidation_Sheet1.Cells(i, 0).Tag = 17 'Schedule CFL
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprBfCfLosses"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next

        '80GA
        For k As Integer = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' Each 80G table requires the same six donee fields in columns 0 to 5, one message per
            ' blank cell, with 1-based row numbers.
            If spr80GA_Sheet1.Cells(k, 0).Text = "" Then
                strErrorMsg = "Schedule 80G A: Enter Name of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GA_Sheet1.Cells(k, 1).Text = "" Then
                ' Address in column 1.
                strErrorMsg = "Schedule 80G A: Enter Address of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GA_Sheet1.Cells(k, 2).Text = "" Then
                ' City in column 2.
                strErrorMsg = "Schedule 80G A: Enter City/town/District of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GA_Sheet1.Cells(k, 3).Text = "" Then
                ' State in column 3.
                strErrorMsg = "Schedule 80G A: Enter State of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GA_Sheet1.Cells(k, 4).Text = "" Then
                ' Pincode in column 4, presence only.
                strErrorMsg = "Schedule 80G A: Enter Pincode of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GA_Sheet1.Cells(k, 5).Text = "" Then
                ' PAN in column 5, presence only; no format check.
                strErrorMsg = "Schedule 80G A: Enter PAN in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
        Next
        '80GB
        For k As Integer = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            ' Table B follows the same six-field rule.
            If spr80GB_Sheet1.Cells(k, 0).Text = "" Then
                strErrorMsg = "Schedule 80G B: Enter Name of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GB_Sheet1.Cells(k, 1).Text = "" Then
                ' Address.
                strErrorMsg = "Schedule 80G B: Enter Address of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GB_Sheet1.Cells(k, 2).Text = "" Then
                ' City.
                strErrorMsg = "Schedule 80G B: Enter City/town/District of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GB_Sheet1.Cells(k, 3).Text = "" Then
                ' State.
                strErrorMsg = "Schedule 80G B: Enter State of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GB_Sheet1.Cells(k, 4).Text = "" Then
                ' Pincode.
                strErrorMsg = "Schedule 80G B: Enter Pincode of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GB_Sheet1.Cells(k, 5).Text = "" Then
                ' PAN.
                strErrorMsg = "Schedule 80G B: Enter PAN in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If

        Next
        '80GC
        For k As Integer = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            ' Table C, same six fields.
            If spr80GC_Sheet1.Cells(k, 0).Text = "" Then
                strErrorMsg = "Schedule 80G C: Enter Name of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GC_Sheet1.Cells(k, 1).Text = "" Then
                ' Address.
                strErrorMsg = "Schedule 80G C: Enter Address of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GC_Sheet1.Cells(k, 2).Text = "" Then
                ' City.
                strErrorMsg = "Schedule 80G C: Enter City/Town/District of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GC_Sheet1.Cells(k, 3).Text = "" Then
                ' State.
                strErrorMsg = "Schedule 80G C: Enter State of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GC_Sheet1.Cells(k, 4).Text = "" Then
                ' Pincode.
                strErrorMsg = "Schedule 80G C: Enter Pincode of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GC_Sheet1.Cells(k, 5).Text = "" Then
                ' PAN.
                strErrorMsg = "Schedule 80G C: Enter PAN in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
        Next
        '80GD
        For k As Integer = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            ' Table D, same six fields.
            If spr80GD_Sheet1.Cells(k, 0).Text = "" Then
                strErrorMsg = "Schedule 80G D: Enter Name of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GD_Sheet1.Cells(k, 1).Text = "" Then
                ' Address.
                strErrorMsg = "Schedule 80G D: Enter Address of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GD_Sheet1.Cells(k, 2).Text = "" Then
                ' City.
                strErrorMsg = "Schedule 80G D: Enter City/Town/District of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GD_Sheet1.Cells(k, 3).Text = "" Then
                ' State.
                strErrorMsg = "Schedule 80G D: Enter State of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GD_Sheet1.Cells(k, 4).Text = "" Then
                ' Pincode.
                strErrorMsg = "Schedule 80G D: Enter Pincode of Donee in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If
            If spr80GD_Sheet1.Cells(k, 5).Text = "" Then
                ' PAN.
                strErrorMsg = "Schedule 80G D: Enter PAN in Row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 18 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strErrorMsg) '5
                i = i + 1
            End If

        Next

        If Val(txtTCSPaid.Text) <> Val(txtTotalTCS.Text) Then
            ' TCS in TTI must equal the TCS schedule total, and both amounts are shown.
            strErrorMsg = "Schedule TCS: Please check TCS Amount in Part B-TTI " & Val(txtTCSPaid.Text).ToString & " and Schedule TCS " & Val(txtTotalTCS.Text).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 'Schedule TCS
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtTCSPaid"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(txtTDSPaid.Text) <> (Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)) Then
            ' TDS in TTI must equal Form 16A TDS plus seller TDS. For example, 3000 + 500 requires
            ' 3500.
            strErrorMsg = "Schedule TDS: Please check TDS Amount in Part B-TTI " & Val(txtTDSPaid.Text).ToString & " and Schedule TDS " & (Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)).ToString
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 'Schedule
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtTDSPaid"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If
        If Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalAdvanceTax.Text) Then
            ' Advance tax plus self-assessment tax must equal the total of the advance tax table.
            strErrorMsg = "Schedule IT: Please check Advance Tax and SA-Tax Details."
            sprValidation_Sheet1.Cells(i, 0).Tag = 7 'Schedule
            sprValidation_Sheet1.Cells(i, 1).Tag = "txtAdvTaxPaid"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        'CG2
        For k As Integer = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            If sprCGDeduct_Sheet1.Cells(k, 0).Text = "" Then
                ' The CG2 messages insert k itself, not k + 1, so the first row is reported as row
                ' 0.
                strErrorMsg = "Schedule CG2: Please Select Section in deduction Info row No." & k
                sprValidation_Sheet1.Cells(i, 0).Tag = 14 'Deduction Info
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprCGDeduct"
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
            If sprCGDeduct_Sheet1.Cells(k, 1).Text = "" Then
                ' Deduction amount in column 1.
                strErrorMsg = "Schedule CG2: Please enter Amount of Deduction in deduction Info row No." & k
                sprValidation_Sheet1.Cells(i, 0).Tag = 14 'Deduction Info
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprCGDeduct"
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
            If sprCGDeduct_Sheet1.Cells(k, 2).Text = "" Then
                ' Cost of new asset in column 2.
                strErrorMsg = "Schedule CG2: Please enter Cast of new Assets in deduction Info row No." & k
                sprValidation_Sheet1.Cells(i, 0).Tag = 14 'Deduction Info
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprCGDeduct"
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
            If sprCGDeduct_Sheet1.Cells(k, 3).Text = "" Then
                ' Date of new asset in column 3; only presence is checked, not whether it is a
                ' date.
                strErrorMsg = "Schedule CG2: Please enter Date of new Assets in deduction Info row No." & k
                sprValidation_Sheet1.Cells(i, 0).Tag = 14 'Deduction Info
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprCGDeduct"
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
            If sprCGDeduct_Sheet1.Cells(k, 4).Text = "" Then
                ' Deposited amount in column 4.
                strErrorMsg = "Schedule CG2: Please enter Amount deposited in Capital gain Scheme before due date in deduction Info row No." & k
                sprValidation_Sheet1.Cells(i, 0).Tag = 14 'Deduction Info
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprCGDeduct"
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
        Next

        'Schedule FA
        If cboYNOutsideIndia.Text = "Yes" And sprSchITR2FAA_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAB_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAC_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAD_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAE_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAF_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAG_Sheet1.NonEmptyRowCount = 0 Then
            ' With "Yes" selected, at least one of the seven FA tables must have a row. The tag
            ' for the control is an empty string.
            strErrorMsg = "Please enter any one table in Schedule FA"
            sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
            sprValidation_Sheet1.Cells(i, 1).Tag = "" '
            WriteErrorFile(i, strErrorMsg) '23
            i = i + 1
        End If

        For k As Integer = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1
            If sprSchITR2FAA_Sheet1.Cells(k, 1).Text = "" Then
                ' Table A requires columns 1 to 7, 11 and 12. Columns 0 and 8 to 10 are not
                ' checked.
                strErrorMsg = "SCHEDULE FA A: Enter the Country Code in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA" '
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(k, 2).Text = "" Then
                ' Bank name.
                strErrorMsg = "SCHEDULE FA A: Enter the Bank Name in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(k, 3).Text = "" Then
                ' Bank address.
                strErrorMsg = "SCHEDULE FA A: Enter the Address of Bank in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(k, 4).Text = "" Then
                ' Name on the account.
                strErrorMsg = "SCHEDULE FA A: Enter the Name mentioned in the account in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(k, 5).Text = "" Then
                ' Status from the drop-down.
                strErrorMsg = "SCHEDULE FA A: Please select status from drop-down in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(k, 6).Text = "" Then
                ' Account number.
                strErrorMsg = "SCHEDULE FA A: Please enter the Account Number in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(k, 7).Text = "" Then
                ' Opening date, presence only.
                strErrorMsg = "SCHEDULE FA A: Please enter Account Opening Date in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 '
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA" '
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(k, 11).Text = "" Then
                ' Schedule where the income is offered.
                strErrorMsg = "SCHEDULE FA A: Please enter the schedule where offered in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(k, 12).Text = "" Then
                ' Item number within that schedule.
                strErrorMsg = "SCHEDULE FA A: Please enter the item number of schedule in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
        Next

        For k As Integer = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAB_Sheet1.Cells(k, 1).Text = "" Then
                ' Table B requires columns 1, 3 to 6, 9, 11 and 12.
                strErrorMsg = "SCHEDULE FA B: Enter the Country Code in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(k, 3).Text = "" Then
                ' Entity name.
                strErrorMsg = "SCHEDULE FA B: Please enter the Name of the Entity in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(k, 4).Text = "" Then
                ' Entity address.
                strErrorMsg = "SCHEDULE FA B: Please enter the Address of the Entity in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(k, 5).Text = "" Then
                ' Nature of interest.
                strErrorMsg = "SCHEDULE FA B: Please enter the nature of interest in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(k, 6).Text = "" Then
                ' Holding date.
                strErrorMsg = "SCHEDULE FA B: Please enter Holding Date in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(k, 9).Text = "" Then
                ' Nature of income.
                strErrorMsg = "SCHEDULE FA B: Please enter Nature of Income in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(k, 11).Text = "" Then
                ' Schedule where offered.
                strErrorMsg = "SCHEDULE FA B: Please enter the Schedule where offered in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(k, 12).Text = "" Then
                ' Item number.
                strErrorMsg = "SCHEDULE FA B: Please enter Item number of schedule in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
        Next

        For k As Integer = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAC_Sheet1.Cells(k, 1).Text = "" Then
                ' Table C requires columns 1, 3, 4, 7, 9 and 10.
                strErrorMsg = "SCHEDULE FA C: Enter the Country Code in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAC" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If

            If sprITR2SchFAC_Sheet1.Cells(k, 3).Text = "" Then
                ' Ownership.
                strErrorMsg = "SCHEDULE FA C: Please select Ownership from drop-down in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAC" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(k, 4).Text = "" Then
                ' Acquisition date.
                strErrorMsg = "SCHEDULE FA C: Please enter Date of acquisition in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAC" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(k, 7).Text = "" Then
                ' Nature of income.
                strErrorMsg = "SCHEDULE FA C: Please enter the Nature of Income in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAC" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(k, 9).Text = "" Then
                ' Schedule where offered.
                strErrorMsg = "SCHEDULE FA C: Please enter the Schedule where offered in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAC" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(k, 10).Text = "" Then
                ' Item number.
                strErrorMsg = "SCHEDULE FA C: Please enter Item number of schedule in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAC" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
        Next


        For k As Integer = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAD_Sheet1.Cells(k, 1).Text = "" Then
                ' Table D requires columns 1 to 4, 7, 9 and 10.
                strErrorMsg = "SCHEDULE FA D: Enter the Country Code in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD" '  
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(k, 2).Text = "" Then
                ' Nature of asset.
                strErrorMsg = "SCHEDULE FA D: Please enter the Nature of Asset in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(k, 3).Text = "" Then
                ' Ownership.
                strErrorMsg = "SCHEDULE FA D: Please select Ownership from drop-down in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(k, 4).Text = "" Then
                ' Acquisition date.
                strErrorMsg = "SCHEDULE FA D: Please enter Date of acquisition in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(k, 7).Text = "" Then
                ' Nature of income.
                strErrorMsg = "SCHEDULE FA D: Please enter the Nature of Income in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(k, 9).Text = "" Then
                ' Schedule where offered.
                strErrorMsg = "SCHEDULE FA D: Please enter the Schedule where offered in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(k, 10).Text = "" Then
                ' Item number.
                strErrorMsg = "SCHEDULE FA D: Please enter Item number of schedule in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
        Next

        For k As Integer = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAE_Sheet1.Cells(k, 1).Text = "" Then
                ' Table E requires columns 1 to 3, 5, 8 and 9.
                strErrorMsg = "SCHEDULE FA E: Please enter the Address of the Institution in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAE" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(k, 2).Text = "" Then
                ' Account holder.
                strErrorMsg = "SCHEDULE FA E: Please enter the Name of the account holder in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAE" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(k, 3).Text = "" Then
                ' Account number.
                strErrorMsg = "SCHEDULE FA E: Please enter the Account Number in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAE" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(k, 5).Text = "" Then
                ' Drop-down option in column 5.
                strErrorMsg = "SCHEDULE FA E: Please select an option from drop-down in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAE" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(k, 8).Text = "" Then
                ' Schedule where offered.
                strErrorMsg = "SCHEDULE FA E: Please enter the Schedule where offered in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAE" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(k, 9).Text = "" Then
                ' Item number.
                strErrorMsg = "SCHEDULE FA E: Please enter Item number of schedule in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAE" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
        Next

        For k As Integer = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAF_Sheet1.Cells(k, 1).Text = "" Then
                ' Table F requires columns 1 to 11, 14 and 15, so one row can add up to 13
                ' messages.
                strErrorMsg = "SCHEDULE FA F: Enter the Country Code in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" '   
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(k, 2).Text = "" Then
                ' Trust name.
                strErrorMsg = "SCHEDULE FA F: Please enter the Name of the trust in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" '   
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(k, 3).Text = "" Then
                ' Trust address.
                strErrorMsg = "SCHEDULE FA F: Please enter the address of the trust in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" '  
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(k, 4).Text = "" Then
                ' Other trustees.
                strErrorMsg = "SCHEDULE FA F: Please enter the Name of other trustees in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" '   
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(k, 5).Text = "" Then
                ' Their address.
                strErrorMsg = "SCHEDULE FA F: Please enter the address of other trustees in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" '   
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(k, 6).Text = "" Then
                ' Settlor.
                strErrorMsg = "SCHEDULE FA F: Please enter the Name of Settlor in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" '   
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(k, 7).Text = "" Then
                ' Settlor's address.
                strErrorMsg = "SCHEDULE FA F: Please enter the address of Settlor in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" '   
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(k, 8).Text = "" Then
                ' Beneficiaries.
                strErrorMsg = "SCHEDULE FA F: Please enter the Name of Beneficiaries in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" '   
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(k, 9).Text = "" Then
                ' Their address.
                strErrorMsg = "SCHEDULE FA F: Please enter the address of Beneficiaries in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" '   
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(k, 10).Text = "" Then
                ' Date since the position was held.
                strErrorMsg = "SCHEDULE FA F: Please enter the Date since position held in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" '   
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(k, 11).Text = "" Then
                ' Drop-down in column 11.
                strErrorMsg = "SCHEDULE FA F: Please select an option from drop-down in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" '    
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(k, 14).Text = "" Then
                ' Schedule where offered.
                strErrorMsg = "SCHEDULE FA F: Please enter the Schedule where offered in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" '   
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(k, 15).Text = "" Then
                ' Item number.
                strErrorMsg = "SCHEDULE FA F: Please enter Item number of schedule in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF" ' 
                WriteErrorFile(i, strErrorMsg) '
                i = i + 1
            End If
        Next

        For k As Integer = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAG_Sheet1.Cells(k, 1).Text = "" Then
                ' Table G requires columns 1 to 3, 5, 6, 8 and 9.
                strErrorMsg = "SCHEDULE FA G: Please enter the Country Code in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(k, 2).Text = "" Then
                ' Name of person.
                strErrorMsg = "SCHEDULE FA G: Please enter the name of person in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(k, 3).Text = "" Then
                ' Address of person.
                strErrorMsg = "SCHEDULE FA G: Please enter the address of person in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(k, 5).Text = "" Then
                ' Nature of income.
                strErrorMsg = "SCHEDULE FA G: Please enter the Nature of income in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 '
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG" '
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(k, 6).Text = "" Then
                ' Drop-down in column 6.
                strErrorMsg = "SCHEDULE FA G: PPlease select an option from drop-down in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(k, 8).Text = "" Then
                ' Schedule where offered.
                strErrorMsg = "SCHEDULE FA G: Please enter the Schedule where offered in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(k, 9).Text = "" Then
                ' Item number.
                strErrorMsg = "SCHEDULE FA G: Please enter Item number of schedule in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 25 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If


        Next

        For k As Integer = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            ' Exempt-income descriptions in BP are limited to 50 characters; blank ones pass here.
            If Len(sprBP1_Sheet1.Cells(k, 0).Text) > 50 Then
                strErrorMsg = "SCHEDULE BP: Please enter Any Other exempt Income/Description upto 50 Character in row No." & k + 1
                sprValidation_Sheet1.Cells(i, 0).Tag = 9 ' 
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprBP1" ' 
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
        Next

        If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
            For k As Integer = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                ' Every STCG deduction row in the 1d table needs a section in column 0.
                If sprSTCG1_Sheet1.Cells(k, 0).Text = "" Then    ' Section is Not Empty in Schedule CG Short Term Capital Gain.
                    strErrorMsg = "Schedule STCG:Please select section in row " & k + 1 & " in 1d"
                    sprValidation_Sheet1.Cells(i, 0).Tag = 12 ' SCHEDULE STCG
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprSTCG1"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
            Next
        End If
        If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
            For k As Integer = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                ' Same rule for the 6e table.
                If sprSTCG2_Sheet1.Cells(k, 0).Text = "" Then    ' Section is Not Empty in Schedule CG Short Term Capital Gain.
                    strErrorMsg = "Schedule STCG:Please select section in row " & k + 1 & " in 6e"
                    sprValidation_Sheet1.Cells(i, 0).Tag = 12 ' SCHEDULE STCG
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprSTCG2"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If

            Next
        End If

        If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
            For k As Integer = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                ' Same rule for the LTCG 1d table.
                If sprDeduct1_Sheet1.Cells(k, 0).Text = "" Then    ' Section is Not Empty in So Schedule CG Long Term Capital Gain.
                    strErrorMsg = "Schedule LTCG:Please select section in row " & k + 1 & " in 1d"
                    sprValidation_Sheet1.Cells(i, 0).Tag = 13 'SCHEDULE LTCG
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprDeduct1"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
            Next

        End If
        If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
            For k As Integer = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                ' Same rule for the LTCG 7d table.
                If sprDeduct2_Sheet1.Cells(k, 0).Text = "" Then    ' Section is Not Empty in Schedule CG Long Term Capital Gain.
                    strErrorMsg = "Schedule LTCG:Please select section in row " & k + 1 & " in 7d"
                    sprValidation_Sheet1.Cells(i, 0).Tag = 13 'SCHEDULE LTCG
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprDeduct2"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
            Next
        End If
        'Point 9
        For k As Integer = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
            ' Each DTAA row needs country name, country code, article and certification flag; the
            ' messages carry no row number.
            If sprSTCG4_Sheet1.Cells(k, 0).Text = "" Then
                strErrorMsg = "Schedule STCG: Please select Country Name in Point No.9"
                sprValidation_Sheet1.Cells(i, 0).Tag = 12 'SCHEDULE LTCG
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSTCG4"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            If sprSTCG4_Sheet1.Cells(k, 1).Text = "" Then
                ' Country code in column 1.
                strErrorMsg = "Schedule STCG: Please select Country Code in Point No.9"
                sprValidation_Sheet1.Cells(i, 0).Tag = 12 'SCHEDULE LTCG
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSTCG4"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            If sprSTCG4_Sheet1.Cells(k, 2).Text = "" Then
                ' Article in column 2.
                strErrorMsg = "Schedule STCG: Please enter DTAAarticle in Point No.9"
                sprValidation_Sheet1.Cells(i, 0).Tag = 12 'SCHEDULE LTCG
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSTCG4"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            If sprSTCG4_Sheet1.Cells(k, 3).Text = "" Then
                ' Certification flag in column 3.
                strErrorMsg = "Schedule STCG: Please enter TaxRescertifiedFlag in Point No.9"
                sprValidation_Sheet1.Cells(i, 0).Tag = 12 'SCHEDULE LTCG
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprSTCG4"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next
        For k As Integer = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            ' The LTCG DTAA rows use the same four-column rule, but the tag string is "sprDeduct9"
            ' and the message text says STCG.
            If sprDeduct8_Sheet1.Cells(k, 0).Text = "" Then
                strErrorMsg = "Schedule STCG: Please select Country Name in Point No.9"
                sprValidation_Sheet1.Cells(i, 0).Tag = 13 'SCHEDULE LTCG
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprDeduct9"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            If sprDeduct8_Sheet1.Cells(k, 1).Text = "" Then
                ' Country code.
                strErrorMsg = "Schedule STCG: Please select Country Code in Point No.9"
                sprValidation_Sheet1.Cells(i, 0).Tag = 13 'SCHEDULE LTCG
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprDeduct9"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            If sprDeduct8_Sheet1.Cells(k, 2).Text = "" Then
                ' Article.
                strErrorMsg = "Schedule STCG: Please enter DTAAarticle in Point No.9"
                sprValidation_Sheet1.Cells(i, 0).Tag = 13 'SCHEDULE LTCG
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprDeduct9"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
            If sprDeduct8_Sheet1.Cells(k, 3).Text = "" Then
                ' Flag.
                strErrorMsg = "Schedule STCG: Please enter TaxRescertifiedFlag in Point No.9"
                sprValidation_Sheet1.Cells(i, 0).Tag = 13 'SCHEDULE LTCG
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprDeduct9"
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        Next

        If Val(sprSTCG_Sheet1.Cells(50, 4).Value) <> Val(sprDCG_Sheet1.Cells(17, 2).Value) Then
            ' STCG cell (50,4) must equal DCG cell (17,2).
            strErrorMsg = "STCG on depreciable assets at Schedule CG is different with the amount at Schedule DCG ."
            sprValidation_Sheet1.Cells(i, 0).Tag = 12 ' SCHEDULE STCG
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprSTCG"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        ''SCHEDULE CG2 validation of  Set Off in current year loss
        For k As Integer = 0 To sprSetOffCY_Sheet1.NonEmptyRowCount - 1
            ' Every cell from column 1 of every non-empty row is scanned, and each negative value
            ' adds its own message. For example, two negative cells give two identical rows.
            For j As Int16 = 1 To sprSetOffCY_Sheet1.NonEmptyColumnCount - 1
                If Val(sprSetOffCY_Sheet1.Cells(k, j).Value) < 0 Then
                    strErrorMsg = "Schedule CG2 : Value should not be negative in Accrual/receipt of Capital Gain"
                    sprValidation_Sheet1.Cells(i, 0).Tag = 14 'Schedule CG3'SCHEDULE CG2
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprSetOffCY"
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
            Next
        Next

        ' And binds tighter than Or, so this reads as (no FSI and some TR) or (some FSI and no
        ' TR). It fires when exactly one of the two schedules has rows.
        If (sprITR2SchdFSI_Sheet1.NonEmptyRowCount = 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0) Or sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount = 0 Then
            strErrorMsg = "Schedule FSI: If Schedule FSI is present then provide the details in Schedule TR also or vice-versa."
            sprValidation_Sheet1.Cells(i, 0).Tag = 24
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprITR2SchdFSI"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        ' Equivalent to strAY >= "2017-18" under the same left-to-right string ordering, so
        ' earlier years skip the whole OL block.
        If Not (strAY < "2017-18") Then
            ' S is reset before summing the OL sales table.
            S = 0
            For K As Integer = 0 To sprOlSale_Sheet1.NonEmptyRowCount - 1
                ' Nature text is required and limited to 50 characters; the row is still added to
                ' the sum either way.
                If sprOlSale_Sheet1.Cells(K, 0).Text = "" Or Len(sprOlSale_Sheet1.Cells(K, 0).Text) > 50 Then
                    strErrorMsg = "Schedule OL : Nature in Point 2(iii) upto to 50 Character."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 5
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprOlSale" '
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
                ' The amount is summed in the same pass as the text check.
                S = S + Val(sprOlSale_Sheet1.Cells(K, 1).Value)
            Next
            ' OL cell (7,2) must equal the sum. For example, rows of 40 and 60 require 100.
            If Val(sprOL_Sheet1.Cells(7, 2).Value) <> S Then
                strErrorMsg = "Schedule OL : Point 2(iii) Sales of Asset should be equal to details."
                sprValidation_Sheet1.Cells(i, 0).Tag = 5
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprOlSale" '
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If

            ' Reset before the second OL table.
            S = 0
            For K As Integer = 0 To sprOLRecOth_Sheet1.NonEmptyRowCount - 1
                ' Same text rule for the receipts table.
                If sprOLRecOth_Sheet1.Cells(K, 0).Text = "" Or Len(sprOLRecOth_Sheet1.Cells(K, 0).Text) > 50 Then
                    strErrorMsg = "Schedule OL : Nature in Point 2(v) upto to 50 Character."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 5
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprOLRecOth" '
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
                ' Summing the receipts.
                S = S + Val(sprOLRecOth_Sheet1.Cells(K, 1).Value)
            Next
            ' OL cell (9,2) must equal the receipts sum.
            If Val(sprOL_Sheet1.Cells(9, 2).Value) <> S Then
                strErrorMsg = "Schedule OL : Point 2(v) Others of Asset should be equal to details."
                sprValidation_Sheet1.Cells(i, 0).Tag = 5
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprOLRecOth" '
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If

            ' Reset before the payments table.
            S = 0
            For K As Integer = 0 To sprOLPayment_Sheet1.NonEmptyRowCount - 1
                ' Same text rule; the message cites point 2(v).
                If sprOLPayment_Sheet1.Cells(K, 0).Text = "" Or Len(sprOLPayment_Sheet1.Cells(K, 0).Text) > 50 Then
                    strErrorMsg = "Schedule OL : Nature in Point 2(v) upto to 50 Character."
                    sprValidation_Sheet1.Cells(i, 0).Tag = 5
                    sprValidation_Sheet1.Cells(i, 1).Tag = "sprOLPayment" '
                    WriteErrorFile(i, strErrorMsg)
                    i = i + 1
                End If
                ' Summing the payments.
                S = S + Val(sprOLPayment_Sheet1.Cells(K, 1).Value)
            Next
            ' OL cell (17,2) must equal the payments sum.
            If Val(sprOL_Sheet1.Cells(17, 2).Value) <> S Then
                strErrorMsg = "Schedule OL : Point 2(v) Others of Asset should be equal to details."
                sprValidation_Sheet1.Cells(i, 0).Tag = 5
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprOLPayment" '
                WriteErrorFile(i, strErrorMsg)
                i = i + 1
            End If
        End If

        ' Reset for exempt income.
        S = 0
        For k As Integer = 0 To sprExempt_Sheet1.NonEmptyRowCount - 1
            ' Descriptions longer than 75 characters fail; 75 passes.
            If sprExempt_Sheet1.Cells(k, 0).Text.Length > 75 Then
                strErrorMsg = "Schedule EI: Please give Description upto 75 Character in Row No. " & (k + 1) & ""
                sprValidation_Sheet1.Cells(i, 0).Tag = 22 ' Exempt Income
                sprValidation_Sheet1.Cells(i, 1).Tag = "sprExempt"
                WriteErrorFile(i, strErrorMsg) '23
                i = i + 1
            End If
            ' The amount in column 1 is added whatever the description length.
            S = S + Val(sprExempt_Sheet1.Cells(k, 1).Value)
        Next
        'Doubtful 
        If Val(txtOtherExemptIncome.Text) <> S And strAY >= "2017-18" Then
            ' The total must equal the sum only when strAY >= "2017-18"; earlier years accept any
            ' total.
            strErrorMsg = "Schedule EI: Total of Description should be same as Total desplay."
            sprValidation_Sheet1.Cells(i, 0).Tag = 22
            sprValidation_Sheet1.Cells(i, 1).Tag = "sprExempt"
            WriteErrorFile(i, strErrorMsg)
            i = i + 1
        End If

        ' This runs after every check, since the outcome depends only on whether the validation
        ' sheet now holds any non-empty row.
        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then flgError = False
        ' Validation-only run with no errors.
        If flgError = True And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ' The return is computed only after a clean validation.
            ComputationDetails()
        ElseIf flgError = False And intButton = 1 Then
            ' The XML file was written before validation, so the message reports its location
            ' together with the errors, and the form switches to tab index 26.
            MsgBox("XML file Generated in " & filePath & " but Error found During Validation.", MsgBoxStyle.Critical)
            TabControl1.SelectTab(26)
        ElseIf flgError = True And intButton = 1 Then       ' it will work on what button
            ' On a clean XML run the computation runs first, then SchemaValidation with "6" and
            ' filePath.
            ComputationDetails()
            SchemaValidation("6", filePath)

            ' A positive tax payable produces a warning-style message instead of the plain success
            ' message.
            If Val(txtTaxPayable.Text) > 0 Then
                ' Warning text for a clean file that still shows tax payable.
                MsgBox("XML File is a valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & vbNewLine & "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical, Nothing)
            Else
                ' Success text when no tax is payable.
                MsgBox("XML File Genarated is a Valid XML File." & vbNewLine & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information, Nothing)
                ' In this branch SchemaValidation is called a second time with the same arguments.
                SchemaValidation("6", filePath)
            End If

            ' The worker starts only when blnNonAck is False. RunWorkerAsync throws
            ' InvalidOperationException if the worker is still busy from an earlier start.
            If blnNonAck = False Then bw.RunWorkerAsync()
        Else
            ' Every remaining case lands here: errors on a validation-only run, or any intButton
            ' other than 0 or 1, even with no errors.
            TabControl1.SelectTab(26)
        End If
    End Sub
#End Region
End Class
