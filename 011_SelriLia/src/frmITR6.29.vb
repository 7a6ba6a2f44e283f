' Runs a long series of completeness and cross-schedule consistency checks over a company tax
' return held in this form's text boxes, combo boxes, masked boxes and FarPoint Spread sheets,
' then decides what happens next. Every failed check follows one pattern: tag two cells of the
' current row in sprValidation_Sheet1, pass that row index and a message to WriteErrorFile, and
' advance the shared counter iRowCnt. No check stops the run, so the user sees every problem at
' once. After the last check, the number of non-empty rows in the validation sheet alone decides
' pass or fail, and intButton picks the follow-up.
Imports System.IO
Imports FarPoint.Win.Spread.CellType
Imports System.Security.Cryptography

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intButton selects what follows the checks. With 0, a clean run shows a success box and runs
    ''' ComputationDetails. With 1, a failed run shows a message saying the XML file was generated
    ''' at filePath, and a clean run goes on to SchemaValidation, ComputationDetails and the
    ''' acknowledgement handler. Any other combination, including a failed run with 0, only switches
    ''' to tab 26.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal intButton As Int16)
        Dim ErrorMessage As String
        Dim iRowCnt As Integer
        Dim i As Integer
        ' Starts True and is cleared only by the final non-empty-row test near the end, so no
        ' single check writes to it directly.
        Dim AcceptVal As Boolean
        ' Used below only as a running total for the four P&L detail sheets. It is reset to 0
        ' before each sum, so the order of those blocks does not matter.
        Dim DblRelief90 As Double
        Dim dblGTI As Double
        Dim dblNetProfitBFS As Double

        ' Failures are counted by the rows they leave in the validation sheet, not through this
        ' flag.
        AcceptVal = True
        With sprValidation_Sheet1
            ' Wipes the previous run's data from the validation sheet so that old messages do not
            ' count toward this run's non-empty-row test at the end.
            .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
            ' Fixed at 50 rows and two columns. Rows are filled in order from row 0 by iRowCnt,
            ' and both columns carry a Tag for every message row.
            .RowCount = 50
            .ColumnCount = 2
        End With
        ' iRowCnt is the single write cursor shared by every check. Each failure writes at iRowCnt
        ' and then increments it, so messages appear in the order the checks run, from general
        ' information down to Schedule FA and capital-gain set-off.
        iRowCnt = 0
        '--------------   P A G E - 1  ----------------------------------------------------------------
        '------------------------`PART A GENERAL--------------------------------------------------
        If txtAssesseeName.Text = "" Then
            ' Every failure block has this shape. ErrorMessage is set. Column 0's Tag gets a small
            ' group number: 0 here for general information, filing status and audit, rising to 25
            ' for Schedule FA. Column 1's Tag gets the name of the control or sheet as a string.
            ' WriteErrorFile then receives the row index and the text.
            ErrorMessage = "PART A GEN 1 : Assessee Name should not be blank."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtAssesseeName"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtPAN.Text = "" Then
            ' Only emptiness is tested here. The format test follows as a separate check, so the
            ' two report independently and one bad PAN box can produce more than one row.
            ErrorMessage = "PERSONAL INFORMATION : PAN of Assessee is mandatory."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtPAN"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        ' VB's And evaluates both operands. A row is written only when ValidatePAN rejects the
        ' text and its fourth character, taken 1-based by Mid, is not "C". For example, with
        ' "ABCCX1234Y" the fourth character is "C", so nothing is reported whatever ValidatePAN
        ' returns. For text shorter than four characters Mid returns an empty string, which counts
        ' as not "C".
        If Not ValidatePAN(txtPAN.Text) And Mid(txtPAN.Text, 4, 1) <> "C" Then
            ErrorMessage = "PERSONAL INFORMATION : Check the PAN of Assessee."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtPAN"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        ' IsDate is applied to the masked text, so an unfilled mask, or one only partly typed that
        ' does not parse, fails here.
        If Not IsDate(mskDOB.Text) Then
            ErrorMessage = "PART A GEN 1 : Date of formation is mandatory."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "mskDOB"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If cboStatus.Text = "" Then
            ' Combo boxes are judged by their displayed Text, so any non-empty typed text counts
            ' as a selection. The same holds for every combo check below.
            ErrorMessage = "PART A GEN 1 : Select Status of PAN."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboStatus"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtAddress1.Text = "" Then
            ErrorMessage = "PART A GEN 1 : Flat / Door / Block number are mandatory."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtAddress1"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtAddress4.Text = "" Then
            ErrorMessage = "PART A GEN 1 : Area / Locality are mandatory."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtAddress4"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtCity.Text = "" Then
            ' City, country and state are presence checks only. Their values are not compared
            ' against any list.
            ErrorMessage = "PART A GEN 1 : Enter City / Town. Should not be left blank"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtCity"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If cboCountry.Text = "" Then
            ErrorMessage = "PART A GEN 1 : Enter Country. Should not be left blank"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboCountry"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If cboState.Text = "" Then
            ErrorMessage = "PART A GEN 1 : Select the State from the list provided. NRI can select Other from the list."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboState"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Len(txtPIN.Text) < 6 Then
            ' Only a minimum length is enforced. "56001" (5 characters) fails, while "999999" or
            ' any longer text passes, and the characters are not checked for digits.
            ErrorMessage = "PART A GEN 1 : Enter 6 digit pincode. (NRI can enter 999999)."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtPIN"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If cboCompanyType.Text = "" Then
            ' Company type, e-mail and ward are presence checks. The e-mail text is not parsed.
            ErrorMessage = "PART A GEN 1 : Please select the Type of company."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboCompanyType"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtEmail1.Text = "" Then
            ErrorMessage = "PART A GEN 1 : Provide correct e-Mail ID. This is mandatory because Acknowledgement will be mailed to Assessee on this e-Mail ID after e-Filing"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtEmail1"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Len(txtMobileNo1.Text) <> 10 Then
            ' The length must be exactly 10 characters. "9876543210" passes, while an empty box
            ' (length 0) or "+919876543210" (length 13) fails. The characters themselves are not
            ' checked.
            ErrorMessage = "PART A GEN 1 : Please enter 10 digit Mobile No."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtMobileNo1"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtAssDesignation.Text = "" Then
            ErrorMessage = "PART A GEN 1 : Please enter Income Tax Ward / Circle."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtAssDesignation"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        '----------FILING STATUS-------------------
        If cboReturnCode.Text = "" Then
            ' Return code and return type are first checked for presence and then, below, for
            ' consistency with each other.
            ErrorMessage = "FILING STATUS : Select the Return code for return file u/s. Usually would be 11 for return filed u/s 139(1). "
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboReturnCode"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If cboReturnType.Text = "" Then
            ErrorMessage = "FILING STATUS : Please select the Return Type"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboReturnType"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If cboReturnType.Text = "Original" And cboReturnCode.Text = "17-Revised Return-139(5)" Then
            ' Both sides are exact string matches against the combo texts "Original" and
            ' "17-Revised Return-139(5)". Renaming either combo item stops this rule from ever
            ' firing.
            ErrorMessage = "FILING STATUS : Return type in Income Details cannot be original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboReturnType"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If cboReturnType.Text = "Revised" And Not IsDate(mskRetDate.Text) Then
            ' A revised return needs a date in mskRetDate that IsDate accepts. An original return
            ' never reaches that test.
            ErrorMessage = "FILING STATUS : Enter the date of filing of original Return in case of Revised return."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboReturnType"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If cboResStatus.Text = "" Then
            ' Residential status is required whatever the other filing answers are.
            ErrorMessage = "FILING STATUS : Select the Residential Status."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboResStatus"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If rdoYes.Checked = True Then
            ' The representative checks run only while rdoYes is checked. With it cleared, none of
            ' the three checks below run.
            If txtReprName.Text = "" Then
                ErrorMessage = "FILING STATUS : Name of representative should not be blank."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtReprName"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If txtReprAddress.Text = "" Then
                ErrorMessage = "FILING STATUS : Address of representative should not be blank"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtReprAddress"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            ' A blank representative PAN passes through the second operand, so the PAN is optional
            ' but must satisfy ValidatePAN when it is typed.
            If Not ValidatePAN(mskReprPAN.Text) And mskReprPAN.Text <> "" Then
                ErrorMessage = "FILING STATUS : Check the PAN of Representative."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "mskReprPAN"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        End If
        '---------- AUDIT INFORMATION------------------------
        If cboSec44AAYesNo.Text = "" Then
            ' Both section 44AA and 44AB answers are required, whether or not the accounts were
            ' audited.
            ErrorMessage = "AUDIT INFORMATION : Please select whether you are liable to maintain accounts as per section 44AA."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboSec44AAYesNo"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If cboSec44ABabYesNo.Text = "" Then
            ErrorMessage = "AUDIT INFORMATION : Please select whether you are liable for audit under section 44AB."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboSec44ABabYesNo"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        ' cboAccountant has three outcomes. "Yes" demands the six auditor fields, "No" rejects a
        ' filled auditor name, and any other text, including blank, skips both branches.
        If cboAccountant.Text = "Yes" Then
            If txtAuditorName.Text = "" Then
                ErrorMessage = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor Name."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboSec44ABabYesNo"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            ' The membership number must be exactly 6 characters long. "123456" passes, while
            ' "12345" or "1234567" fails.
            If Len(txtAuditorMembershipNo.Text) <> 6 Then
                ErrorMessage = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor Membership No."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtAuditorMembershipNo"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If txtAuditorNameProprietorshipFirm.Text = "" Then
                ErrorMessage = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor ProprietorshipFirm Name."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtAuditorNameProprietorshipFirm"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            ' Presence only. The auditor PAN is not passed through ValidatePAN, unlike the
            ' assessee and representative PANs.
            If mskAuditorPAN.Text = "" Then
                ErrorMessage = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor PAN No."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "mskAuditorPAN"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            ' Compares with the literal "  /  /", the text of an unfilled date mask, so only a
            ' completely empty mask fails. A partly typed date such as "12/  /" passes this test.
            If mskDateofAuditReport1.Text = "  /  /" Then
                ErrorMessage = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Audited Date."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "mskDateofAuditReport1"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            ' The furnishing date follows the same literal-mask rule as the audit report date.
            If mskFurnishingDate.Text = "  /  /" Then
                ErrorMessage = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Date of furnishing of the audit Report."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "mskFurnishingDate"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        ElseIf cboAccountant.Text = "No" And txtAuditorName.Text <> "" Then
            ' This is the reverse of the Yes branch: an auditor name typed while the accountant
            ' answer is "No" is treated as a contradiction.
            ErrorMessage = "AUDIT INFORMATION : You have entered Auditor Name and Account have been audited by an Accountant selected No."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboAccountant"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        '--------------------------------------------------- HOLDING STATUS----------------------------------
        If cboHoldingStatus.Text = "" Then
            ' The group number changes to 1 here and stays 1 through holding status, business
            ' organisation, key persons, share holders, Schedule UD and business activity.
            ErrorMessage = "HOLDING STATUS : Please select an option from the drop down Nature of Company."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboHoldingStatus"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        '-----------------BUSINESS ORGANIZATION---------------------------------------------------
        If sprBusiness_Sheet1.NonEmptyRowCount > 0 Then
            ' Rows 0 to NonEmptyRowCount-1 are visited, and column 4 (city) and column 6 (pin)
            ' must be filled. Because + binds tighter than &, i + 1 is computed before joining:
            ' for i = 0 the text reads "row no 1of Business organisation."
            For i = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
                If sprBusiness_Sheet1.Cells(i, 4).Text = "" Then
                    ErrorMessage = "Business Organistaion : Please enter the City in row no " & i + 1 & "of Business organisation."
                    sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
                    sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprBusiness"
                    WriteErrorFile(iRowCnt, ErrorMessage)
                    iRowCnt = iRowCnt + 1
                End If
                If sprBusiness_Sheet1.Cells(i, 6).Text = "" Then
                    ErrorMessage = "Business Organistaion : Please enter the Pin in row no " & i + 1 & "of Business organisation."
                    sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
                    sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprBusiness"
                    WriteErrorFile(iRowCnt, ErrorMessage)
                    iRowCnt = iRowCnt + 1
                End If
            Next
        End If
        '-----------KEY PERSONS----------------------
        If sprKeyPersons_Sheet1.NonEmptyRowCount = 0 Then
            ' Key persons are mandatory. An empty sheet writes exactly one row, and no per-row
            ' checks run in that case.
            ErrorMessage = "KEY PERSONS : Details of Key Persons is mandatory."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprKeyPersons"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        Else
            If sprKeyPersons_Sheet1.NonEmptyRowCount > 0 Then
                For i = 0 To sprKeyPersons_Sheet1.NonEmptyRowCount - 1
                    ' Each visited key-person row needs name (column 0), designation (1), city (4)
                    ' and pin (6), so a single empty row inside the range can yield four messages.
                    If sprKeyPersons_Sheet1.Cells(i, 0).Text = "" Then
                        ErrorMessage = "KEY PERSONS : Please enter the Person name in row no " & i + 1 & "of Key Persons."
                        sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
                        sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprKeyPersons"
                        WriteErrorFile(iRowCnt, ErrorMessage)
                        iRowCnt = iRowCnt + 1
                    End If
                    If sprKeyPersons_Sheet1.Cells(i, 1).Text = "" Then
                        ErrorMessage = "KEY PERSONS : Please enter the Designation in row no " & i + 1 & "of Key Persons."
                        sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
                        sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprKeyPersons"
                        WriteErrorFile(iRowCnt, ErrorMessage)
                        iRowCnt = iRowCnt + 1
                    End If
                    If sprKeyPersons_Sheet1.Cells(i, 4).Text = "" Then
                        ErrorMessage = "KEY PERSONS : Please enter the City in row no " & i + 1 & "of Key Persons."
                        sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
                        sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprKeyPersons"
                        WriteErrorFile(iRowCnt, ErrorMessage)
                        iRowCnt = iRowCnt + 1
                    End If
                    If sprKeyPersons_Sheet1.Cells(i, 6).Text = "" Then
                        ErrorMessage = "KEY PERSONS : Please enter the Pin in row no " & i + 1 & "of Key Persons."
                        sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
                        sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprKeyPersons"
                        WriteErrorFile(iRowCnt, ErrorMessage)
                        iRowCnt = iRowCnt + 1
                    End If
                Next
            End If
        End If
        '-----------------SHARE HOLDERS------------------------------------------
        For i = 0 To sprShareHolder_Sheet1.NonEmptyRowCount - 1
            ' Share holders are optional, and with no rows the loop body never runs. Each present
            ' row needs name (0), city (3), pin (5) and percentage (6); the percentage is checked
            ' only for presence, not for range.
            If sprShareHolder_Sheet1.Cells(i, 0).Text = "" Then
                ErrorMessage = "Share Holder Info : Please enter the Share Holder InfoName in row no " & i + 1 & "of Share Holder."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprShareHolder"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprShareHolder_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "Share Holder Info : Please enter the City in row no " & i + 1 & "of Share Holder."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprShareHolder"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprShareHolder_Sheet1.Cells(i, 5).Text = "" Then
                ErrorMessage = "Share Holder Info : Please enter the Pin in row no " & i + 1 & "of Share Holder."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprShareHolder"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprShareHolder_Sheet1.Cells(i, 6).Text = "" Then
                ErrorMessage = "Share Holder Info : Please enter the Percentage of share in row no " & i + 1 & "of Share Holder."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprShareHolder"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '------------Schedule UD-----------------
        If Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value) <> Val(txtUD2.Text) Then
            ' Schedule UD totals must equal row 11 of sprSetoffBfLosses: column 3 against txtUD2
            ' and column 4 against txtUD5. Val turns blank text into 0, so two blanks agree.
            ErrorMessage = "Schedule UD: Total Amount of Depreciation set off against current year Income should be equal to Total Depreciation loss setoff in Schedule BFLA"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSetoffBfLosses"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprSetoffBfLosses_Sheet1.Cells(11, 4).Value) <> Val(txtUD5.Text) Then
            ErrorMessage = "Schedule UD: Total Allowance section 35(4) set off against current year Income should be equal to Total Allowance section 35(4) loss setoff in Schedule BFLA"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSetoffBfLosses"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If

        '-------------  B U S I N E S S   A C T I V I T Y
        If sprBusinessActivity_Sheet1.NonEmptyRowCount = 0 Then
            ' At least one nature-of-business row is required. When the sheet has rows, the
            ' per-row checks in the Else branch run instead.
            ErrorMessage = "Part A General Info : Fill the Nature of Business Details (Code, Description and Trade Name)."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprBusinessActivity"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        Else
            For i = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
                ' A code must be exactly 4 characters long. "0101" passes and "101" fails; only
                ' the length is tested, not membership in any list.
                If Len(sprBusinessActivity_Sheet1.Cells(i, 0).Text) <> 4 Then
                    ErrorMessage = "Part A General Info : Select proper code from list in Sr. No " & i + 1 & " of Nature of business"
                    sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
                    sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprBusinessActivity"
                    WriteErrorFile(iRowCnt, ErrorMessage)
                    iRowCnt = iRowCnt + 1
                End If
                If sprBusinessActivity_Sheet1.Cells(i, 1).Text = "" Then
                    ' The trade name is column 1 of the same row.
                    ErrorMessage = "Part A General Info : Provide the Trade Name in Sr. No " & i + 1 & " of Nature of business"
                    sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 1
                    sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprBusinessActivity"
                    WriteErrorFile(iRowCnt, ErrorMessage)
                    iRowCnt = iRowCnt + 1
                End If
            Next
        End If

        '---------------------------------------B A L A N C E   S H E E T   -----------------------------------------------------------
        If Val(sprBalanceSheet_Sheet1.Cells(91, 5).Value) <> Val(sprBalanceSheet_Sheet1.Cells(184, 5).Value) Then
            ' Row 91, column 5 (sources of funds) must equal row 184, column 5 (application of
            ' funds). Both are passed through Val and printed, so 500000 against 499000 gives
            ' "Source of Fund= 500000 should be equal to Total Application Of Funds= 499000". The
            ' group number becomes 2 for the balance-sheet checks.
            ErrorMessage = "Balance Sheet: Source of Fund= " & Val(sprBalanceSheet_Sheet1.Cells(91, 5).Value).ToString & " should be equal to Total Application Of Funds= " & Val(sprBalanceSheet_Sheet1.Cells(184, 5).Value).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprBalanceSheet"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If sprBalanceSheet_Sheet1.Cells(14, 5).Value > 0 And sprBSDetails_Sheet1.NonEmptyRowCount = 0 Then
            ' A positive amount in row 14, column 5 requires at least one row in sprBSDetails.
            ' With a zero or blank amount the details sheet may be empty.
            ErrorMessage = "Balance Sheet: Please enter details in other reserve details"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprBalanceSheet"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        For i = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
            ' Each balance-sheet detail row needs a description in column 0 and a non-negative
            ' amount in column 1. Val of a blank amount is 0, which passes.
            If sprBSDetails_Sheet1.Cells(i, 0).Text = "" Then
                ErrorMessage = "Balance Sheet: Please enter details in other reserve details"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 2
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprBalanceSheet"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If Val(sprBSDetails_Sheet1.Cells(i, 1).Value) < 0 Then
                ErrorMessage = "Balance Sheet: Only Positive Amount enter in other reserve details"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 2
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprBalanceSheet"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '------------------------- P R O F I T   A N D   L O S S   A C C O U N T -------------------------------
        'Total Operating Revenues should be equal to the Total operating revenues of Sch P&L
        DblRelief90 = 0
        For i = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            ' Sums column 1 of every visited row of sprPLDetails1 through Val, so blank or
            ' non-numeric cells add 0. For example, rows of 1200 and 800 give 2000, which must
            ' exactly equal P&L row 4, column 5. The group number here is 3.
            DblRelief90 = DblRelief90 + Val(sprPLDetails1_Sheet1.Cells(i, 1).Value)
        Next
        If Val(sprPLAccount_Sheet1.Cells(4, 5).Value) <> DblRelief90 Then
            ErrorMessage = "Profit && Loss a/c : Please enter details in Other operating revenues"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 3
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprPLAccount"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        'Total non opertaing gr receipts should be equal to the sum of other income of P&L details
        DblRelief90 = 0
        For i = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            ' The same summing pattern is used for sprPLDetails2 against P&L row 25.
            DblRelief90 = DblRelief90 + Val(sprPLDetails2_Sheet1.Cells(i, 1).Value)
        Next
        If Val(sprPLAccount_Sheet1.Cells(25, 5).Value) <> DblRelief90 Then
            ErrorMessage = "Profit && Loss a/c : Please enter details in Any other income (specify nature and amount)"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 3
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprPLAccount"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        'Other expenses Should be equal to the sum of Oher expenses of P&L details
        DblRelief90 = 0
        For i = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            ' sprPLDetails3 is summed against P&L row 111.
            DblRelief90 = DblRelief90 + Val(sprPLDetails3_Sheet1.Cells(i, 1).Value)
        Next
        If Val(sprPLAccount_Sheet1.Cells(111, 5).Value) <> DblRelief90 Then
            ErrorMessage = "Profit && Loss a/c : Please enter details in Other expenses (specify nature and amount )"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 3
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprPLAccount"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        'Bad debts shoul be equal to the sum of Oher expenses of P&L details
        DblRelief90 = 0
        For i = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            ' sprPLDetails4 is summed against P&L row 112.
            DblRelief90 = DblRelief90 + Val(sprPLDetails4_Sheet1.Cells(i, 1).Value)
        Next
        If Val(sprPLAccount_Sheet1.Cells(112, 5).Value) <> DblRelief90 Then
            ErrorMessage = "Profit && Loss a/c : Please enter details in Bad debts."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 3
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprPLAccount"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        For i = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            ' A description must be 1 to 50 characters long. An empty description and a
            ' 51-character one each fail, and Or evaluates both operands.
            If sprPLDetails1_Sheet1.Cells(i, 0).Text = "" Or Len(sprPLDetails1_Sheet1.Cells(i, 0).Text) > 50 Then
                ErrorMessage = "Profit and Loss a/c :-Please enter other Operating Revenues details upto 50 Character."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 3
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprPLDetails1"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        For i = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            ' The same 1-to-50 rule applies to the any-other-income descriptions.
            If sprPLDetails2_Sheet1.Cells(i, 0).Text = "" Or Len(sprPLDetails2_Sheet1.Cells(i, 0).Text) > 50 Then
                ErrorMessage = "Profit and Loss a/c :-Please enter Any other Income details upto 50 Character."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 3
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprPLDetails2"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        For i = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            ' The same rule applies to the other-expenses descriptions.
            If sprPLDetails3_Sheet1.Cells(i, 0).Text = "" Or Len(sprPLDetails3_Sheet1.Cells(i, 0).Text) > 50 Then
                ErrorMessage = "Profit and Loss a/c :-Please enter Other Expenses Details upto 50 Character."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 3
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprPLDetails3"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '---------------------------------------------S C H E D U L E   T T I ----------------------------------------------
        If Val(txtHPIncome.Text) <> Val(txtHousePropIncome.Text) And Val(txtHousePropIncome.Text) > 0 Then
            ' Schedule TI checks use group 6. HP income is compared only when txtHousePropIncome
            ' is positive. A zero or negative house-property figure skips this test and is handled
            ' by the loss test in the Schedule HP block further down.
            ErrorMessage = "SCHEDULE TI : HP Income should be equal to Total of HousePropert Income of ScheduleHP "
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtHPIncome"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtPGFromBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(62, 5).Value) And Val(sprSchBP_Sheet1.Cells(62, 5).Value) > 0 Then
            ' Business income must match Schedule BP row 62, column 5, but only when that total is
            ' positive. A zero or a loss skips the comparison.
            ErrorMessage = "SCHEDULE TI : Bussiness Income should be equal to Total of Business Income of ScheduleBP "
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtPGFromBusiness"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        ' This is an If/ElseIf pair. Whenever the first test is false for any reason, including
        ' the field already matching BP row 67, the field is instead compared with sprBPSetOff row
        ' 4, column 4. For example, BP row 62 equal to 0 makes the first test false and routes
        ' straight to the set-off comparison.
        If Val(txtPFFromSpeculativeBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(67, 5).Value) And Val(sprSchBP_Sheet1.Cells(67, 5).Value > 0) And Val(sprSchBP_Sheet1.Cells(62, 5).Value) > 0 Then
            ErrorMessage = "SCHEDULE TI : Speculative Bussiness Income should be equal to Total of Speculative Business Income of ScheduleBP "
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        ElseIf Val(txtPFFromSpeculativeBusiness.Text) <> Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) Then
            ErrorMessage = "SCHEDULE TI : Speculative Bussiness Income should be equal to Total of Speculative Business Income of ScheduleBP After set off "
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        ' Specified business income follows the same pattern, with BP row 74 and set-off row 5,
        ' column 4. Here the first test depends only on BP row 62 being positive.
        If Val(txtPFFromSpecifiedBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(74, 5).Value) And Val(sprSchBP_Sheet1.Cells(62, 5).Value) > 0 Then
            ErrorMessage = "SCHEDULE TI : Specified Bussiness Income should be equal to Total of Specified Business Income of ScheduleBP "
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        ElseIf Val(txtPFFromSpecifiedBusiness.Text) <> Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) Then
            ErrorMessage = "SCHEDULE TI : Specified Bussiness Income should be equal to Total of Specified Business Income of ScheduleBP After Set Off "
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtSTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ' The five capital-gain text boxes map in order to sprCGSetOffLOsses rows 1 to 5 in
            ' column 8, each compared without any positivity condition. Blank on both sides is 0 =
            ' 0 and passes.
            ErrorMessage = "SCHEDULE TI : STCG@15Per should be equal to Total of STCG@15Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtSTCG15Per"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtSTCG30Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            ErrorMessage = "SCHEDULE TI : STCG@30Per should be equal to Total of STCG@30Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtSTCG30Per"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtSTGCAppRate.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            ErrorMessage = "SCHEDULE TI : STCG@Applicable Rate should be equal to Total of STCG@Applicable Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtSTCGAppRate"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtLTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            ErrorMessage = "SCHEDULE TI : LTCG@10Per should be equal to Total of LTCG@10Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtLTCG10Per"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtLTCG20Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            ErrorMessage = "SCHEDULE TI : LTCG@20Per should be equal to Total of LTCG@20Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtLTCG20Per"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtOtherIncome.Text) <> Val(txtIncomeFrmOthSrc.Text) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            ' Other-sources income is compared only when the Schedule OS figure is positive,
            ' mirroring the house-property rule.
            ErrorMessage = "SCHEDULE TI : Other Income should be equal to OtherSource Income of ScheduleOS"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtOtherIncome"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtIncSplRate.Text) <> Val(txtIncChrgAtSpecialRate.Text) Then
            ' Special-rate income and race-horse income are compared unconditionally against their
            ' Schedule OS totals.
            ErrorMessage = "SCHEDULE TI : Special Rate InCome should be equal to Income Chargeable at SpecialRate of ScheduleOS"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtIncSplRate"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtRaceHorseIncome.Text) <> Val(txtBalanceRaceHorseIncome.Text) Then
            ErrorMessage = "SCHEDULE TI : Other RaceHorse Income should be equal to BalanceRaceHorse Income of ScheduleOS"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtRaceHorseIncome"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtLossesOfCurrentYear.Text) <> Val(sprCurrYearSetoff_Sheet1.Cells(12, 2).Value + sprCurrYearSetoff_Sheet1.Cells(12, 3).Value + sprCurrYearSetoff_Sheet1.Cells(12, 4).Value) Then
            ' The current-year loss set-off must equal the sum of CYLA row 12, columns 2, 3 and 4.
            ErrorMessage = "SCHEDULE TI : Lossess Of CurrentYear should be equal to Current Year Settoff of Schedule CYLA"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtLossesOfCurrentYear"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtBfLossesSetOff.Text) <> (Val(sprSetoffBfLosses_Sheet1.Cells(11, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 4).Value)) Then
            ' The brought-forward set-off must equal BFLA row 11, columns 2, 3 and 4, each taken
            ' through Val. For example, 10000 + 0 + 2500 requires 12500.
            ErrorMessage = "SCHEDULE TI : Lossess Of Brought Forward should be equal to Brought Forward Year Settoff of Schedule BFLA"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtBfLossesSetOff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtSchSITotalIncome.Text) <> Val(txtSchdSITotal.Text) Then
            ' The SI total is compared box to box with the Schedule SI total.
            ErrorMessage = "SCHEDULE TI : SchSI Toatl Income should be equal to Total Income of ScheduleSI"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtSchSITotalIncome"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtDeduction10A.Text) <> (Val(txtTotalSch10A.Text) + Val(txtTotalSch10AA.Text)) Then
            ' The 10A/10AA deduction must equal the sum of the two schedule totals. For example,
            ' 40000 and 15000 require 55000.
            ErrorMessage = "SCHEDULE TI : Deduction u/s 10A/10AA should be equal to Total Income of Schedule10A/10AA"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtDeduction10A"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtDeductionChapVIA.Text) <> Val(txtTotalDedcuctionAllowable.Text) Then
            ' Chapter VI-A and agricultural income are straight comparisons between one text box
            ' and another.
            ErrorMessage = "SCHEDULE TI : Deduction u/s Chapter VI-A should be equal to Total Income of Schedule VI-A"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtDeductionChapVIA"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtAgriIncome.Text) <> Val(txtGrossAgri.Text) Then
            ErrorMessage = "SCHEDULE TI : Agriculture Income should be equal to Gross Agriculture Income of ScheduleEI"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtAgriIncome"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtLossesOfCrYear.Text) <> Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value + sprBfCfLosses_Sheet1.Cells(10, 3).Value + sprBfCfLosses_Sheet1.Cells(10, 4).Value + sprBfCfLosses_Sheet1.Cells(10, 5).Value + sprBfCfLosses_Sheet1.Cells(10, 6).Value + sprBfCfLosses_Sheet1.Cells(10, 7).Value + sprBfCfLosses_Sheet1.Cells(10, 8).Value) Then
            ' Carried-forward losses are compared with the sum of CFL row 10, columns 2 through 8,
            ' which are seven cells.
            ErrorMessage = "SCHEDULE TI : Lossess Of Carried Forward should be equal to Brought Forward Carried Forward Lossess of Schedule CFL"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtLossesOfCrYear"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprPLAccount_Sheet1.Cells(127, 5).Value) <> Val(SheetView7.Cells(0, 4).Value) Then
            ' MAT point 4 (SheetView7 row 0, column 4) must equal P&L row 127, column 5. This row
            ' is filed under group 21 with the other MAT checks rather than group 6.
            ErrorMessage = "SCHEDULE MAT :Point No 4 should be same as Profit after tax as shown in the Profit and Loss Account (enter item 48 of Part A-P&L)."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 21
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprMAT"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtdeemedIncome.Text) <> Val(SheetView7.Cells(20, 4).Value) Then
            ' TTI checks use group 7. Deemed income is compared with SheetView7 row 20, column 4.
            ErrorMessage = "SCHEDULE TTI : Deemed Income Should be Equal to Tax Payable u/s 115JB of Schedule MAT."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtdeemedIncome"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtSplRateTax.Text) <> Val(txtSITAXTotal.Text) Then
            ' Special-rate tax must equal the tax total of Schedule SI.
            ErrorMessage = "SCHEDULE TTI : Special Rate Tax should be equal to Tax Total of Schedule SI"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtSplRateTax"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtGrossTaxLiability.Text) > Val(txtdeemedTax.Text) Then
            ' The 115JAA credit comparison applies only when the gross tax liability exceeds the
            ' deemed tax. When deemed tax is equal or higher, the credit fields are not compared
            ' at all.
            If Val(txtTaxPaid115JD.Text) <> Val(txtAmtTaxCredUs115JAA.Text) Then
                ErrorMessage = "SCHEDULE TTI : Tax Paid u/s 115JAA should be equal to Tax Credit u/s 115JAA Schedule AMTC"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtTaxPaid115JD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        End If
        If Val(txtRelief90.Text) <> Val(txtTotIncDTAAppl.Text) Then
            ' Both relief boxes must equal the matching Schedule TR totals.
            ErrorMessage = "SCHEDULE TTI : Relief90 should be equal to TotalIncome of DTAA Applicable of Schedule TR"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtRelief90"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(txtRelief91.Text) <> Val(txtTotIncDTANotAppl.Text) Then
            ErrorMessage = "SCHEDULE TTI : Relief91 should be equal to TotalIncome of DTAA Not Applicable of Schedule TR"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtRelief91"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        '----------------    R E F U N D    ----------------------------------
        If Val(txtNoofBankAcc.Text) <> Val(sprSchBA_Sheet1.NonEmptyRowCount + 1) Then
            ' The declared number of accounts must be one more than the number of rows in Schedule
            ' BA. Two rows require 3, and an empty sheet requires 1.
            ErrorMessage = "The details of Bank Accounts held during the year do not match the number of bank accounts reported."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBA"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtBankName.Text = "" Then
            ' The refund bank name and account number are required in every case, independent of
            ' any refund amount.
            ErrorMessage = "REFUND : Please enter Bank Name (Mandatory in all cases)"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtBankName"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtBankAcNumber.Text = "" Then
            ErrorMessage = "REFUND : Please enter Bank Account Number (Mandatory in all cases)"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtBankAcNumber"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtBankAcNumber.Text = "" Then
            ErrorMessage = "REFUND : Enter Bank Account Number (Mandatory From AY 2014-15)."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtBankAcNumber"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtIFSC.Text = "" Or Len(txtIFSC.Text) <> 11 Then
            ' The IFSC must be exactly 11 characters long, and an empty box already fails the
            ' length part.
            ErrorMessage = "REFUND : Enter 11 digit IFSC Code of Bank. (Mandatory From AY 2014-15)"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtIFSC"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Mid(txtIFSC.Text, 5, 1) <> "0" Then
            ' This is independent of the length test: the fifth character must be "0", so
            ' "ABCD0123456" passes. Mid returns an empty string when the text has fewer than five
            ' characters, so an empty or short IFSC produces this row as well as the one above.
            ErrorMessage = "REFUND : Enter 11 digit IFSC Code of Bank with 5th character should be Zero. (Mandatory From AY 2014-15)"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtIFSC"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If cboAccType.Text = "" Then
            ' The account type is checked only for presence.
            ErrorMessage = "REFUND : Tick the Type of Account Saving / Current (Mandatory in Refund cases)"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboAccType"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        For i = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            ' For each Schedule BA row, column 0 is an IFSC whose fifth character must be "0", and
            ' a blank fails the same way as above. Columns 1 to 3 (name, account number, type)
            ' must then be filled. Messages use (i + 1).ToString, so index 0 is reported as Row
            ' No. 1.
            If Mid(sprSchBA_Sheet1.Cells(i, 0).Text, 5, 1) <> "0" Then
                ErrorMessage = "Please Provide IFSC in Schedule BA Row No. " & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSchBA_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "Please Provide Bank Name in Schedule BA Row No. " & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSchBA_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "Please Provide A/c No in Schedule BA Row No. " & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSchBA_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "Please Provide Bank Account Type in Schedule BA Row No. " & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '----------------  V E R I F I C A T I O N------------------------------
        If txtFullName.Text = "" Then
            ' The verification block, still group 7, is made up only of presence checks on six
            ' fields.
            ErrorMessage = "VERIFICATION : Please enter the name."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtFullName"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtFatherName.Text = "" Then
            ErrorMessage = "VERIFICATION : Please enter the fathers name."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtFatherName"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtVerificationPAN.Text = "" Then
            ' The verification PAN is checked only for presence, not with ValidatePAN, and not
            ' against the assessee PAN.
            ErrorMessage = "VERIFICATION : Please enter the PAN."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtVerificationPAN"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtFormPlace.Text = "" Then
            ErrorMessage = "VERIFICATION : Please enter the place."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtFormPlace"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If mskFormDate.Text = "" Then
            ErrorMessage = "VERIFICATION : Please enter the date."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "mskFormDate"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If txtDesignation.Text = "" Then
            ' The capacity is read from txtDesignation.
            ErrorMessage = "VERIFICATION : Please enter the Capacity."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtDesignation"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        '------------Balance Quanitity Details---------------------------------
        For i = 0 To sprGoodsTraded_Sheet1.NonEmptyRowCount - 1
            ' Quantitative details use group 5. Each goods-traded row needs a unit in column 1,
            ' and the item name in column 0 may be at most 25 characters. An empty name passes the
            ' length test.
            If sprGoodsTraded_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "Quantitative Detail (a)  In the case of a trading concern :Please select the Unit of measurement in Sr. No " & i + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 5
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprGoodsTraded"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If Len(sprGoodsTraded_Sheet1.Cells(i, 0).Text) > 25 Then
                ErrorMessage = "Quantitative Detail (a)  In the case of a trading concern :Please enter Item Name upto 25 Character in Sr. No " & i + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 5
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprGoodsTraded"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        For i = 0 To sprRawmaterial_Sheet1.NonEmptyRowCount - 1
            ' The raw-material rows use the same unit and 25-character rules.
            If sprRawmaterial_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "Raw Material Detail (b)  In the case of a Raw Material Detail :Please select the Unit of measurement in Sr. No " & i + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 5
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprRawmaterial"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If Len(sprRawmaterial_Sheet1.Cells(i, 0).Text) > 25 Then
                ErrorMessage = "Quantitative Detail (b)  In the case of a Raw Material Detail :Please enter Item Name upto 25 Character in Sr. No " & i + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 5
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprRawmaterial"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        For i = 0 To sprFinishedProduct_Sheet1.NonEmptyRowCount - 1
            ' The finished-product rows use the same unit and 25-character rules.
            If sprFinishedProduct_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "Finished Product Detail (b)  In the case of a Finished Product :Please select the Unit of measurement in Sr. No " & i + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 5
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprFinishedProduct"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If Len(sprFinishedProduct_Sheet1.Cells(i, 0).Text) > 25 Then
                ErrorMessage = "Quantitative Detail (b)  In the case of a Finished Product Detail :Please enter Item Name upto 25 Character in Sr. No " & i + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 5
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprFinishedProdut"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        If sprGoodsTraded_Sheet1.NonEmptyRowCount > 20 Then
            ' Each of the three quantitative sheets adds one row when it has more than 20
            ' non-empty rows. Exactly 20 passes.
            ErrorMessage = "Quantitative Detail (a)  In the case of a trading concern :Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 5
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 20 Then
            ErrorMessage = "Quantitative Detail (b)  In the case of a manufacturing concern (Raw Material ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 5
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprRawmaterial"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If sprFinishedProduct_Sheet1.NonEmptyRowCount > 20 Then
            ErrorMessage = "Quantitative Detail (b)  In the case of a manufacturing concern (Finished products/By-products ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 5
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 And sprFinishedProduct_Sheet1.NonEmptyRowCount = 0 Then
            ' Raw material and finished products must be both filled or both empty. At most one of
            ' the two rules below can fire in a run.
            ErrorMessage = "Part A-QD : As par DIT Schema if Raw Material details enter then also give Finished Product details otherwise leave Blank both sheet."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 5
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If sprRawmaterial_Sheet1.NonEmptyRowCount = 0 And sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
            ErrorMessage = "Part A-QD : As par DIT Schema if Finished Product details enter then also give RawMaterial details otherwise leave Blank both sheet."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 5
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        '----------------------------------------------------S C H E D U L E    H P------------------------------------------------
        For i = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            ' House-property columns start at 1 and run to NonEmptyColumnCount-1. A column is
            ' checked only when row 18 is nonzero and its text is not empty, so a property whose
            ' row 18 is zero or blank is skipped entirely. Group 8 applies.
            If sprHouseProperty_Sheet1.Cells(18, i).Value <> 0 Then
                If sprHouseProperty_Sheet1.Cells(18, i).Text <> "" Then
                    If sprHouseProperty_Sheet1.Cells(0, i).Text = "" Then
                        ' Rows 0 to 3 hold the address, city, state and pincode. The pincode uses
                        ' the same at-least-6-characters rule as the assessee's PIN.
                        ErrorMessage = "SCHEDULE HP : Please give the Address of owner in Col No. " & i & " of Schedule HP."
                        sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 8
                        sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(iRowCnt, ErrorMessage)
                        iRowCnt = iRowCnt + 1
                    End If
                    If sprHouseProperty_Sheet1.Cells(1, i).Text = "" Then
                        ErrorMessage = "SCHEDULE HP : Please give the Town / City of owner in Col No. " & i & " of Schedule HP."
                        sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 8
                        sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(iRowCnt, ErrorMessage)
                        iRowCnt = iRowCnt + 1
                    End If
                    If sprHouseProperty_Sheet1.Cells(2, i).Text = "" Then
                        ErrorMessage = "SCHEDULE HP : Please select the State from the given list in Col No. " & i & " of Schedule HP."
                        sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 8
                        sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(iRowCnt, ErrorMessage)
                        iRowCnt = iRowCnt + 1
                    End If
                    If Len(sprHouseProperty_Sheet1.Cells(3, i).Text) < 6 Then
                        ErrorMessage = "SCHEDULE HP : Please give the Pincode in Col No. " & i & " of Schedule HP."
                        sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 8
                        sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(iRowCnt, ErrorMessage)
                        iRowCnt = iRowCnt + 1
                    End If
                    ' A value of "True" in row 4 marks a co-owned property. A co-owner row whose
                    ' column 0 equals the property's column number i must then exist. The
                    ' comparison mixes a Double with a String, which VB converts, so property
                    ' column 2 matches a co-owner row holding 2.
                    If sprHouseProperty_Sheet1.Cells(4, i).Value = "True" Then
                        Dim blnCheckOwner As Boolean = False
                        ' A linear scan that stops at the first match through Exit For. With no
                        ' co-owner rows the loop does not run, and blnCheckOwner stays False, so
                        ' the check fails.
                        For l As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            If Val(sprITR2CoOwnerProp_Sheet1.Cells(l, 0).Value) = i.ToString Then
                                blnCheckOwner = True
                                Exit For
                            End If
                        Next l

                        If blnCheckOwner = False Then
                            ErrorMessage = "Details of Income from House Property : if Property is Co-Owned then provide details of Coowner in Col No. " & i & " of Schedule HP."
                            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 8
                            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprHouseProperty"
                            WriteErrorFile(iRowCnt, ErrorMessage)
                            iRowCnt = iRowCnt + 1
                        End If

                    End If
                    If sprHouseProperty_Sheet1.Cells(6, i).Text = "" Then
                        ' The property type is required for every checked column, before the
                        ' let-out rule below reads it.
                        ErrorMessage = "Details of Income from House Property : Please select the the type of Property (Let Out/Self-Occupied/Deemed let out) in Col No. " & i & " of Schedule HP."
                        sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 8
                        sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(iRowCnt, ErrorMessage)
                        iRowCnt = iRowCnt + 1
                    End If
                    ' "Let Out" is matched exactly. Such a property needs a tenant row carrying
                    ' the same column number in column 0, found by the same scan as for co-owners.
                    ' Other types skip the tenant test.
                    If sprHouseProperty_Sheet1.Cells(6, i).Text = "Let Out" Then
                        Dim blnCheckTenant As Boolean = False
                        For l As Int16 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1

                            If Val(sprTenantDetails_Sheet1.Cells(l, 0).Value) = i.ToString Then
                                blnCheckTenant = True
                                Exit For
                            End If
                        Next l

                        If blnCheckTenant = False Then
                            ErrorMessage = "Details of Income from House Property : if Property is let out then provide details of Tenant in Col No. " & i & " of Schedule HP."
                            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 8
                            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprHouseProperty"
                            WriteErrorFile(iRowCnt, ErrorMessage)
                            iRowCnt = iRowCnt + 1
                        End If
                    End If
                End If
            End If
        Next
        ' This handles the loss case only. Positive HP income was already compared in the Schedule
        ' TI block.
        If Val(txtHousePropIncome.Text) < 0 Then
            ' The line parses as ((x * -1) = y) = False, which is true when the two differ. For
            ' example, HP income of -20000 with CYLA row 0, column 2 at 20000 passes, while CYLA
            ' at 15000 fails.
            If Val(txtHousePropIncome.Text) * -1 = Val(sprCurrYearSetoff_Sheet1.Cells(0, 2).Value) = False Then
                ErrorMessage = "SCHEDULE HP : HP Loss should be equal to HP loss of Schedule CYLA"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 8
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtHousePropIncome"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        End If
        '-----------------------------------SCHEDULE BP-------------------------------------------------------------
        If Val(sprSchBP_Sheet1.Cells(11, 5).Value) > 0 And sprBP1_Sheet1.NonEmptyRowCount = 0 Then
            ' Schedule BP uses group 9. A positive figure in row 11, column 5 requires at least
            ' one row in sprBP1.
            ErrorMessage = "Schedule BP : Please enter details in Any Other exempt Income ."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBP"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If

        ' BP row 1 must equal the sum of P&L rows 124 and 141 in column 5. For example, 300000 +
        ' 20000 requires 320000, and the message prints both sides.
        If Val(sprSchBP_Sheet1.Cells(1, 5).Value) <> (Val(sprPLAccount_Sheet1.Cells(124, 5).Value) + Val(sprPLAccount_Sheet1.Cells(141, 5).Value)) Then
            ErrorMessage = "Schedule BP:Sr. No 1 Profit before Tax as per P&L a/c=" & Val(sprSchBP_Sheet1.Cells(1, 5).Value).ToString & "  should be equal to  Part A-P&L:(item 45)=" & (Val(sprPLAccount_Sheet1.Cells(124, 5).Value) + Val(sprPLAccount_Sheet1.Cells(141, 5).Value)).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBP"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If

        ' Each BP check from here pairs one Schedule BP row in column 5 with a single cell
        ' elsewhere. Row 20 pairs with P&L row 123, row 22 with DEP row 17, column 2, and rows 26
        ' to 30 with Part OI rows 33, 49, 59, 67 and 83 in column 4. All comparisons go through
        ' Val, so blank equals zero.
        If Val(sprSchBP_Sheet1.Cells(20, 5).Value) <> Val(sprPLAccount_Sheet1.Cells(123, 5).Value) Then
            ErrorMessage = "Schedule BP:Sr. No 11  Depreciation dedited to P&l a/c=" & Val(sprSchBP_Sheet1.Cells(20, 5).Value).ToString & "  should be equal to, Part-A P&L Account: Sr. No 44=" & (Val(sprPLAccount_Sheet1.Cells(123, 5).Value)).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBP"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If

        If Val(sprSchBP_Sheet1.Cells(22, 5).Value) <> Val(sprDEP_Sheet1.Cells(17, 2).Value) Then
            ErrorMessage = "Schedule BP:Sr. No.12(i)-Depreciation allowable u/s 32(1)(ii)=" & Val(sprSchBP_Sheet1.Cells(22, 5).Value).ToString & "  should be equal to, Schedule DEP: Sr. No 6=" & Val(sprDEP_Sheet1.Cells(17, 2).Value).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBP"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(26, 5).Value) <> Val(sprOI_Sheet1.Cells(33, 4).Value) Then
            ErrorMessage = "Schedule BP:Sr. No 14-Amount Debited to P&L,to extended disallowable u/s(36)=" & Val(sprSchBP_Sheet1.Cells(26, 5).Value).ToString & "  should be equal to, Sr. No 6r of Part-OI=" & Val(sprOI_Sheet1.Cells(33, 4).Value).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBP"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(27, 5).Value) <> Val(sprOI_Sheet1.Cells(49, 4).Value) Then
            ErrorMessage = "Schedule BP:Sr. No15-Amount Debited to P&L,to extended disallowable u/s(37)=" & Val(sprSchBP_Sheet1.Cells(27, 5).Value).ToString & " , should be equal to, Sr. No 7k of Part-OI=" & Val(sprOI_Sheet1.Cells(49, 4).Value).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBP"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(28, 5).Value) <> Val(sprOI_Sheet1.Cells(59, 4).Value) Then
            ErrorMessage = "Schedule BP:Sr. No16-Amount Debited to P&L,to extended disallowable u/s(40)=" & Val(sprSchBP_Sheet1.Cells(28, 5).Value).ToString & ", should be equal to, Sr. No 8Ai of Part-OI)=" & Val(sprOI_Sheet1.Cells(59, 4).Value).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBP"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(29, 5).Value) <> Val(sprOI_Sheet1.Cells(67, 4).Value) Then
            ErrorMessage = "Schedule BP:Sr. No17-Amount Debited to P&L,to extended disallowable u/s(40A)=" & Val(sprSchBP_Sheet1.Cells(29, 5).Value).ToString & ", should be equal to, Sr. No 9f of Part-OI)=" & Val(sprOI_Sheet1.Cells(67, 4).Value).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBP"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If

        If Val(sprSchBP_Sheet1.Cells(30, 5).Value) <> Val(sprOI_Sheet1.Cells(83, 4).Value) Then
            ErrorMessage = "Schedule BP:Sr. No18-Amount Debited to P&L,to extended disallowable u/s(43B)=" & Val(sprSchBP_Sheet1.Cells(30, 5).Value).ToString & " should be equal to, Sr. No11g of Part-OI=" & Val(sprOI_Sheet1.Cells(83, 4).Value).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBP"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        ' BP rows 41 and 42 are compared with Part OI rows 60 and 75, column 4.
        If Val(sprSchBP_Sheet1.Cells(41, 5).Value) <> Val(sprOI_Sheet1.Cells(60, 4).Value) Then
            ErrorMessage = "Schedule BP:Point No 29-Any amount disallowed u/s 40 in any preceding previous year=" & Val(sprSchBP_Sheet1.Cells(41, 5).Value).ToString & " should be equal to, Point 8B of Part-OI)=" & Val(sprOI_Sheet1.Cells(60, 4).Value).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBP"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(42, 5).Value) <> Val(sprOI_Sheet1.Cells(75, 4).Value) Then
            ErrorMessage = "Schedule BP:Point No 30-Any amount disallowable u/s 43B in any preceding previous year but allowable during the previous year=" & Val(sprSchBP_Sheet1.Cells(42, 5).Value).ToString & " should be equal to, Point 10g of Part-OI)=" & Val(sprOI_Sheet1.Cells(75, 4).Value).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBP"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        ' BP row 40 is compared with sprDeduction35 row 9, column 3.
        If Val(sprSchBP_Sheet1.Cells(40, 5).Value) <> Val(sprDeduction35_Sheet1.Cells(9, 3).Value) Then
            ErrorMessage = "Schedule BP:Point No 28-Any amount disallowed u/s 40 in any preceding previous year=" & Val(sprSchBP_Sheet1.Cells(40, 5).Value).ToString & " should be equal to, Point X(4) of Sch ESR)=" & Val(sprDeduction35_Sheet1.Cells(9, 3).Value).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchBP"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        '---------------------------------- S C H  DPM----------------------------------
        For i = 1 To sprDPM_Sheet1.Columns.Count - 1
            ' The depreciation schedules use group 10 and loop over every column from 1 to
            ' Columns.Count-1, not only non-empty ones. An all-blank column is zero everywhere and
            ' passes. A positive row 7 needs a nonzero row 3, so row 7 = 1500 with row 3 blank
            ' fails and quotes 1500.
            If Val(sprDPM_Sheet1.Cells(7, i).Value) > 0 And Val(sprDPM_Sheet1.Cells(3, i).Value) = 0 Then
                ErrorMessage = "SCHEDULE DPM : Sr. No 10. Depreciation on 6 @ full Rate is Rs." & Val(sprDPM_Sheet1.Cells(7, i).Value).ToString & "  and Sr.No. 6 is Zero."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 10
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDPM"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            ' Likewise, a positive row 8 needs a nonzero row 6.
            If Val(sprDPM_Sheet1.Cells(8, i).Value) > 0 And Val(sprDPM_Sheet1.Cells(6, i).Value) = 0 Then
                ErrorMessage = "SCHEDULE DPM : Sr. No 11. Depreciation on 9 @ half Rate is Rs." & Val(sprDPM_Sheet1.Cells(8, i).Value).ToString & "  and Sr.No. 9 is Zero."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 10
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDPM"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next

        '---------------------------------- S C H  DOA----------------------------------
        For i = 1 To sprDOA_Sheet1.Columns.Count - 1
            ' The DOA schedule applies the same two row pairings column by column.
            If Val(sprDOA_Sheet1.Cells(7, i).Value) > 0 And Val(sprDOA_Sheet1.Cells(3, i).Value) = 0 Then
                ErrorMessage = "SCHEDULE DOA : Sr. No 10. Depreciation on 6 @ full Rate is Rs." & Val(sprDOA_Sheet1.Cells(7, i).Value).ToString & "  and Sr.No. 6 is Zero."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 10
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDOA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If Val(sprDOA_Sheet1.Cells(8, i).Value) > 0 And Val(sprDOA_Sheet1.Cells(6, i).Value) = 0 Then
                ErrorMessage = "SCHEDULE DOA : Sr. No 11. Depreciation on 9 @ half Rate is Rs." & Val(sprDOA_Sheet1.Cells(8, i).Value).ToString & "  and Sr.No. 9 is Zero."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 10
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDOA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next

        '-----------Current year Setoff----------------------------------------------
        If Val(sprCurrYearSetoff_Sheet1.Cells(1, 1).Value) <> Val(txtHousePropIncome.Text) And Val(txtHousePropIncome.Text) > 0 Then
            ' CYLA uses group 16, and column 1 holds each head's income before set-off. Row 1 is
            ' compared with HP income only when that income is positive, matching the TI rule.
            ErrorMessage = "SCHEDULE CYLA : House Property should be equal to Total of House Property of ScheduleHP"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(2, 1).Value) <> Val(sprSchBP_Sheet1.Cells(62, 5).Value) And Val(sprSchBP_Sheet1.Cells(62, 5).Value) > 0 Then
            ' Row 2 is compared with BP row 62 only when that total is positive.
            ErrorMessage = "SCHEDULE CYLA : Business Income should be equal to NetProfit  of ScheduleBP"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        ' For speculative income in row 3, the first test needs BP row 67 positive and BP row 62
        ' not negative. Otherwise it falls through to comparing with sprBPSetOff row 4, column 4,
        ' as in Schedule TI.
        If Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value) <> Val(sprSchBP_Sheet1.Cells(67, 5).Value) And Val(sprSchBP_Sheet1.Cells(67, 5).Value) > 0 And Val(sprSchBP_Sheet1.Cells(62, 5).Value) >= 0 Then
            ErrorMessage = "SCHEDULE CYLA : Speculative Income should be equal to Speculative Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        ElseIf Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value) <> Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) Then
            ErrorMessage = "SCHEDULE CYLA : Speculative Income should be equal to Speculative Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        ' Specified income in row 4 follows the same pattern, with BP row 74 and set-off row 5,
        ' column 4.
        If Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) <> Val(sprSchBP_Sheet1.Cells(74, 5).Value) And Val(sprSchBP_Sheet1.Cells(74, 5).Value) > 0 And Val(sprSchBP_Sheet1.Cells(62, 5).Value) >= 0 Then
            ErrorMessage = "SCHEDULE CYLA : Specified Income should be equal to Specified Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        ElseIf Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) <> Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) Then
            ErrorMessage = "SCHEDULE CYLA : Specified Income should be equal to Specified Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        ' Rows 5 to 9 map to CG set-off rows 1 to 5 in column 8, the same cells the TI block
        ' compared. One wrong CG figure can therefore be flagged in both blocks when both copies
        ' disagree with it.
        If Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ErrorMessage = "SCHEDULE CYLA : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(6, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            ErrorMessage = "SCHEDULE CYLA : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(7, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            ErrorMessage = "SCHEDULE CYLA : STCGApprate should be equal to Total of STCGApprate Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(8, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            ErrorMessage = "SCHEDULE CYLA : LTCG10Per should be equal to Total of LTCG10Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(9, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            ErrorMessage = "SCHEDULE CYLA : LTCG@20Per should be equal to Total of LTCG@20Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(10, 1).Value) <> Val(txtOtherIncomeOthSource.Text) Then
            ' Rows 10 and 11 are compared with the Schedule OS other-income and race-horse balance
            ' boxes.
            ErrorMessage = "SCHEDULE CYLA : Other Sources should be equal to OtherSource of ScheduleOS"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(11, 1).Value) <> Val(txtBalanceRaceHorseIncome.Text) Then
            ErrorMessage = "SCHEDULE CYLA : Profit of Race horses should be equal to RaceHorses Income of ScheduleOS"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If

        '---------------------SCHEDULE OS---------------------------------------------------------------------------------------
        '-------------------Others--------------------------------
        For i = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            ' Rows of other sources in Schedule OS use group 15 and need a description in column
            ' 0.
            If sprOSOther_Sheet1.Cells(i, 0).Text = "" Then
                ErrorMessage = "Schedule OS:- Enter Source Discription in row No. " & i + 1 & " .if not applicable then delete row."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprOSOther"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '--------------------------------------Specila Rate income -------------------------------------------
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Schedule SI rows use group 20. A row fails only when columns 0 to 3 are all blank,
            ' so a row with any one of those filled passes.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "" And sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = "" And sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = "" And sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "Income chargeable to Income tax at special rates SI : Please select the Section Code from the given list in Row No. " & i + 1 & " of Schedule SI."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 20
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprIncChargebleIT3"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '-------------------------------------------Schedule EI-----------------------------------------------------------
        For i = 0 To sprAOPShare_Sheet1.NonEmptyRowCount - 1
            ' The PAN in column 0 must be exactly 10 characters long. An empty cell fails, and the
            ' characters are not validated.
            If Len(sprAOPShare_Sheet1.Cells(i, 0).Text) <> 10 Then
                ErrorMessage = "Schedule EI : Please enter PAN in  Share in the total Income of Firm / AOP /BOP in Row No. " & i + 1 & " of Schedule EI."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 20
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprAOPShare"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next

        '----------------------------------SCHEDULE MAT------------------------------------------
        If cboPLAcntPrepSchedVICompAct.Text = "" Then
            ' The three MAT yes/no combos are presence checks, reported under group 21.
            ErrorMessage = "SCHEDULE MAT :Point 1 Select applicable option."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 21
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboPLAcntPrepSchedVICompAct"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If cboPLAcctFlg.Text = "" Then
            ErrorMessage = "SCHEDULE MAT :Point 2 Select applicable option."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 21
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboPLAcctFlg"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        If cboPLAcntPrepAsperAGM.Text = "" Then
            ErrorMessage = "SCHEDULE MAT :Point 3 Select applicable option."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 21
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "cboPLAcntPrepAsperAGM"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If

        '-------------------------TAX PAID-----------------------
        For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            ' Tax payments use group 23. Column 1 is trimmed and must reach 7 characters, so "
            ' 12345 " trims to 5 and fails. Longer codes pass, and an empty cell fails both
            ' operands.
            If sprAdvanceTax_Sheet1.Cells(i, 1).Text = "" Or Len(Trim(sprAdvanceTax_Sheet1.Cells(i, 1).Text)) < 7 Then
                ErrorMessage = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " & i + 1 & " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 23
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            ' The deposit date in column 2 must be accepted by IsDate.
            If Not IsDate(sprAdvanceTax_Sheet1.Cells(i, 2).Text) Then
                ErrorMessage = "TAX PAYMENT :Please give the correct date of deposit in Row No. " & i + 1 & " of Schedule IT. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 23
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            ' The challan serial number in column 3 is checked only for presence.
            If sprAdvanceTax_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "TAX PAYMENT : Please give the Serial No. of Challan in Row No. " & i + 1 & " of Schedule IT. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 23
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '------------- T D S ON INCOME---------------------------------------------------------------------------------------------------------
        For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            ' Each Form 16A row needs a TAN in column 0 and a deductor name in column 1; the TAN
            ' is checked only for presence.
            If sprTDS16A_Sheet1.Cells(i, 0).Text = "" Then
                ErrorMessage = "TDS On Income (Form 16A Details) : Please give the correct TAN in Row No. " & i + 1 & " of Schedule TDS2. If not applicable leave the Table blank "
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprTDS16A_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "TDS On Income (Form 16A Details) : Please give the Name of Deductor in Row No. " & i + 1 & " of Schedule TDS2. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 23
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprTDS16A"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            ' For the certificate number, lengths 1 to 7 are rejected, while a blank cell (length
            ' 0) and anything of 8 or more characters pass. For example, "123456" fails, and the
            ' message advises padding it to "00123456".
            If Len(sprTDS16A_Sheet1.Cells(i, 2).Text) >= 1 And Len(sprTDS16A_Sheet1.Cells(i, 2).Text) <= 7 Then
                ErrorMessage = "TDS On Income (Form 16A Details) : Please give the Certificate No 8 digite in Row No. " & i + 1 & " of Schedule TDS2. If not available Just put Double OO before the 6-digit number."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 23
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprTDS16A"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '-------------------------SCHEDULE 80 G  (80C 80CC 80D 80DDB 80E 80G 80GGB 80GGC)------------------------------------
        '--_---------  E l i g i b l e  D o n a t i o n  ---------------------------------
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Chapter VI-A rows are matched by exact section text in column 0. For "80G" the
            ' amount in column 2 must equal txtTotalElgDonation. Sections without a rule here
            ' pass, and a section listed twice is compared once per row. Group 19 applies.
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80G" Then
                If Val(sprDeduction_Sheet1.Cells(i, 2).Value) <> Val(txtTotalElgDonation.Text) Then
                    ErrorMessage = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 19
                    sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDeduction"
                    WriteErrorFile(iRowCnt, ErrorMessage)
                    iRowCnt = iRowCnt + 1
                End If
            End If
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80IA" Then
                ' For "80IA" and "80IB" the amount in column 1 is compared instead, against 80IA
                ' row 5 and 80IB row 13, both in column 2.
                If Val(sprDeduction_Sheet1.Cells(i, 1).Value) <> Val(sprSch80IA_Sheet1.Cells(5, 2).Value) Then
                    ErrorMessage = "Schedule 80IA : Deduction 80IA Amount in Chalp-VIA and Schedule 80IA is not matching. Please check whether you have given 80IA Details or not"
                    sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 19
                    sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDeduction"
                    WriteErrorFile(iRowCnt, ErrorMessage)
                    iRowCnt = iRowCnt + 1
                End If
            End If
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80IB" Then
                If Val(sprDeduction_Sheet1.Cells(i, 1).Value) <> Val(sprSch80IB_Sheet1.Cells(13, 2).Value) Then
                    ErrorMessage = "Schedule 80IB : Deduction 80IB Amount in Chalp-VIA and Schedule 80IB is not matching. Please check whether you have given 80IB Details or not"
                    sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 19
                    sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDeduction"
                    WriteErrorFile(iRowCnt, ErrorMessage)
                    iRowCnt = iRowCnt + 1
                End If
            End If
        Next
        '-------------------------------------------------------------SCHEDULE CFL ---------------------------------------------------------
        For i = 0 To 7
            ' CFL rows 0 to 7 are a fixed range rather than NonEmptyRowCount, and strFileNumber is
            ' reset on each pass. A positive amount in column 9 requires column 1 to be filled,
            ' and the message reports the row 1-based.
            Dim strFileNumber As String = ""
            strFileNumber = sprBfCfLosses_Sheet1.Cells(i, 1).Text
            If Val(sprBfCfLosses_Sheet1.Cells(i, 9).Value) > 0 And strFileNumber = "" Then
                ErrorMessage = "Schedule CFL:Give date of filing in row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprBfCfLosses"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '---------------------------------------------- Schedule 80G A -------------------------------------------------------
        For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' The 80G donee sheets A to D use group 18 and share one rule set. Columns 0 to 5
            ' (name, address, city, state, pincode, PAN) must all be filled, each reported
            ' separately, so a fully blank row inside the range gives six messages.
            If spr80GA_Sheet1.Cells(i, 0).Text = "" Then
                ErrorMessage = "Schedule 80G A: Enter Name of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GA_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "Schedule 80G A: Enter Address of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GA_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "Schedule 80G A: Enter City/town/District of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GA_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "Schedule 80G A: Enter State of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GA_Sheet1.Cells(i, 4).Text = "" Then
                ErrorMessage = "Schedule 80G A: Enter Pincode of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GA_Sheet1.Cells(i, 5).Text = "" Then
                ErrorMessage = "Schedule 80G A: Enter PAN in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '---------------------------- 80G(B)  -----------------------------------------
        For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            ' Part B applies the same six-column rule.
            If spr80GB_Sheet1.Cells(i, 0).Text = "" Then
                ErrorMessage = "Schedule 80G B: Enter Name of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GB_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "Schedule 80G B: Enter Address of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GB_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "Schedule 80G B: Enter City/town/District of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GB_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "Schedule 80G B: Enter State of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GB_Sheet1.Cells(i, 4).Text = "" Then
                ErrorMessage = "Schedule 80G B: Enter Pincode of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GB_Sheet1.Cells(i, 5).Text = "" Then
                ErrorMessage = "Schedule 80G B: Enter PAN in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '------------------------------------------------------- 80 G (C) ---------------------------------------------------------
        For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            ' Part C applies the same six-column rule.
            If spr80GC_Sheet1.Cells(i, 0).Text = "" Then
                ErrorMessage = "Schedule 80G C: Enter Name of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GC"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GC_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "Schedule 80G C: Enter Address of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GC"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GC_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "Schedule 80G C: Enter City/Town/District of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GC"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GC_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "Schedule 80G C: Enter State of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GC"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GC_Sheet1.Cells(i, 4).Text = "" Then
                ErrorMessage = "Schedule 80G C: Enter Pincode of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GC"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GC_Sheet1.Cells(i, 5).Text = "" Then
                ErrorMessage = "Schedule 80G C: Enter PAN in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GC"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '---------------------------------------------------- 80GD ------------------------------------------------------------------------------------------------
        For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            ' Part D applies the same six-column rule.
            If spr80GD_Sheet1.Cells(i, 0).Text = "" Then
                ErrorMessage = "Schedule 80G D: Enter Name of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GD_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "Schedule 80G D: Enter Address of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GD_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "Schedule 80G D: Enter City/Town/District of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GD_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "Schedule 80G D: Enter State of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GD_Sheet1.Cells(i, 4).Text = "" Then
                ErrorMessage = "Schedule 80G D: Enter Pincode of Donee in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If spr80GD_Sheet1.Cells(i, 5).Text = "" Then
                ErrorMessage = "Schedule 80G D: Enter PAN in Row No." & (i + 1).ToString
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "spr80GD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '------------------------------ Challan Schedule ---------------------------------------------
        If Val(txtTCSPaid.Text) <> Val(txtTotalTCS.Text) Then
            ' Tax-paid totals use group 7. The TCS figure in TTI must equal the TCS schedule
            ' total, and both values are printed in the message.
            ErrorMessage = "Schedule TCS: Please check TCS Amount in Part B-TTI " & Val(txtTCSPaid.Text).ToString & " and Schedule TCS " & Val(txtTotalTCS.Text).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtTCSPaid"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        ' TDS in TTI must equal the Form 16A total plus the seller TDS. For example, 8000 + 2000
        ' requires 10000.
        If Val(txtTDSPaid.Text) <> (Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)) Then
            ErrorMessage = "Schedule TDS: Please check TDS Amount in Part B-TTI " & Val(txtTDSPaid.Text).ToString & " and Schedule TDS " & (Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)).ToString
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtTDSPaid"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        ' Advance tax plus self-assessment tax must equal txtTotalAdvanceTax. For example, 50000 +
        ' 5000 requires 55000.
        If (Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text)) <> Val(txtTotalAdvanceTax.Text) Then
            ErrorMessage = "Schedule IT: Please check Advance Tax and SA-Tax Details."
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "txtAdvTaxPaid"
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If
        '------------------------------------------------------- Schedule CG2--------------------------------
        For i = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            ' CG2 deduction rows use group 14. Columns 0 to 4 (section, amount, cost, date,
            ' deposit) must each be filled.
            If sprCGDeduct_Sheet1.Cells(i, 0).Text = "" Then
                ErrorMessage = "Schedule CG2: Please Select Section in deduction Info row No." & i
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 14
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCGDeduct"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprCGDeduct_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "Schedule CG2: Please enter Amount of Deduction in deduction Info row No." & i
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 14
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCGDeduct"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprCGDeduct_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "Schedule CG2: Please enter Cast of new Assets in deduction Info row No." & i
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 14
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCGDeduct"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprCGDeduct_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "Schedule CG2: Please enter Date of new Assets in deduction Info row No." & i
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 14
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCGDeduct"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprCGDeduct_Sheet1.Cells(i, 4).Text = "" Then
                ErrorMessage = "Schedule CG2: Please enter Amount deposited in Capital gain Scheme before due date in deduction Info row No." & i
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 14
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprCGDeduct"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '------------------------FA - Foreign Assets -----------------------------------------------
        If cboYNOutsideIndia.Text = "Yes" And sprSchITR2FAA_Sheet1.NonEmptyRowCount = 0 And _
            sprITR2SchFAB_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAC_Sheet1.NonEmptyRowCount = 0 And _
            sprITR2SchFAD_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAE_Sheet1.NonEmptyRowCount = 0 And _
            sprITR2SchFAF_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAG_Sheet1.NonEmptyRowCount = 0 Then
            ' Foreign assets use group 25. A "Yes" answer requires at least one of the seven FA
            ' sheets to contain a row. The column-1 Tag is an empty string because no single sheet
            ' is named.
            ErrorMessage = "Please enter any one table in Schedule FA"
            sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
            sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = ""
            WriteErrorFile(iRowCnt, ErrorMessage)
            iRowCnt = iRowCnt + 1
        End If

        ' In FA A rows, columns 1 to 7, 11 and 12 must be filled. Columns 8 to 10 are not checked
        ' here, and these per-row checks run whatever the Yes/No answer is.
        For i = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1
            If sprSchITR2FAA_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "SCHEDULE FA A: Enter the Country Code in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "SCHEDULE FA A: Enter the Bank Name in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "SCHEDULE FA A: Enter the Address of Bank in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(i, 4).Text = "" Then
                ErrorMessage = "SCHEDULE FA A: Enter the Name mentioned in the account in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(i, 5).Text = "" Then
                ErrorMessage = "SCHEDULE FA A: Please select status from drop-down in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(i, 6).Text = "" Then
                ErrorMessage = "SCHEDULE FA A: Please enter the Account Number in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(i, 7).Text = "" Then
                ErrorMessage = "SCHEDULE FA A: Please enter Account Opening Date in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(i, 11).Text = "" Then
                ErrorMessage = "SCHEDULE FA A: Please enter the schedule where offered in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(i, 12).Text = "" Then
                ErrorMessage = "SCHEDULE FA A: Please enter the item number of schedule in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next

        ' In FA B rows, columns 1, 3 to 6, 9, 11 and 12 are required.
        For i = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAB_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "SCHEDULE FA B: Enter the Country Code in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "SCHEDULE FA B: Please enter the Name of the Entity in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(i, 4).Text = "" Then
                ErrorMessage = "SCHEDULE FA B: Please enter the Address of the Entity in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(i, 5).Text = "" Then
                ErrorMessage = "SCHEDULE FA B: Please enter the nature of interest in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(i, 6).Text = "" Then
                ErrorMessage = "SCHEDULE FA B: Please enter Holding Date in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(i, 9).Text = "" Then
                ErrorMessage = "SCHEDULE FA B: Please enter Nature of Income in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(i, 11).Text = "" Then
                ErrorMessage = "SCHEDULE FA B: Please enter the Schedule where offered in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(i, 12).Text = "" Then
                ErrorMessage = "SCHEDULE FA B: Please enter Item number of schedule in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next

        ' In FA C rows, columns 1, 3, 4, 7, 9 and 10 are required.
        For i = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAC_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "SCHEDULE FA C: Enter the Country Code in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "SCHEDULE FA C: Please select Ownership from drop-down in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(i, 4).Text = "" Then
                ErrorMessage = "SCHEDULE FA C: Please enter Date of acquisition in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(i, 7).Text = "" Then
                ErrorMessage = "SCHEDULE FA C: Please enter the Nature of Income in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(i, 9).Text = "" Then
                ErrorMessage = "SCHEDULE FA C: Please enter the Schedule where offered in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(i, 10).Text = "" Then
                ErrorMessage = "SCHEDULE FA C: Please enter Item number of schedule in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next

        ' In FA D rows, columns 1 to 4, 7, 9 and 10 are required.
        For i = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAD_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "SCHEDULE FA D: Enter the Country Code in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "SCHEDULE FA D: Please enter the Nature of Asset in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "SCHEDULE FA D: Please select Ownership from drop-down in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(i, 4).Text = "" Then
                ErrorMessage = "SCHEDULE FA D: Please enter Date of acquisition in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(i, 7).Text = "" Then
                ErrorMessage = "SCHEDULE FA D: Please enter the Nature of Income in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(i, 9).Text = "" Then
                ErrorMessage = "SCHEDULE FA D: Please enter the Schedule where offered in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(i, 10).Text = "" Then
                ErrorMessage = "SCHEDULE FA D: Please enter Item number of schedule in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next

        ' In FA E rows, columns 1, 2, 3, 5, 8 and 9 are required.
        For i = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAE_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "SCHEDULE FA E: Please enter the Address of the Institution in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "SCHEDULE FA E: Please enter the Name of the account holder in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "SCHEDULE FA E: Please enter the Account Number in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(i, 5).Text = "" Then
                ErrorMessage = "SCHEDULE FA E: Please select an option from drop-down in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(i, 8).Text = "" Then
                ErrorMessage = "SCHEDULE FA E: Please enter the Schedule where offered in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(i, 9).Text = "" Then
                ErrorMessage = "SCHEDULE FA E: Please enter Item number of schedule in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next

        ' In FA F rows, columns 1 to 11, 14 and 15 are required, so a blank row inside the range
        ' produces thirteen messages.
        For i = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAF_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Enter the Country Code in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Please enter the Name of the trust in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Please enter the address of the trust in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(i, 4).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Please enter the Name of other trustees in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(i, 5).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Please enter the address of other trustees in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(i, 6).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Please enter the Name of Settlor in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(i, 7).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Please enter the address of Settlor in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(i, 8).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Please enter the Name of Beneficiaries in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(i, 9).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Please enter the address of Beneficiaries in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(i, 10).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Please enter the Date since position held in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(i, 11).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Please select an option from drop-down in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(i, 14).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Please enter the Schedule where offered in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(i, 15).Text = "" Then
                ErrorMessage = "SCHEDULE FA F: Please enter Item number of schedule in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next

        ' In FA G rows, columns 1, 2, 3, 5, 6, 8 and 9 are required.
        For i = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchFAG_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "SCHEDULE FA G: Please enter the Country Code in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "SCHEDULE FA G: Please enter the name of person in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "SCHEDULE FA G: Please enter the address of person in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(i, 5).Text = "" Then
                ErrorMessage = "SCHEDULE FA G: Please enter the Nature of income in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(i, 6).Text = "" Then
                ErrorMessage = "SCHEDULE FA G: PPlease select an option from drop-down in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(i, 8).Text = "" Then
                ErrorMessage = "SCHEDULE FA G: Please enter the Schedule where offered in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(i, 9).Text = "" Then
                ErrorMessage = "SCHEDULE FA G: Please enter Item number of schedule in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 25
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        '---------------------------- Point No 42 P&L a/c- OI---------------------------
        For i = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            ' Descriptions in sprBP1 column 0 are limited to 50 characters and reported under
            ' group 9 with Schedule BP. A blank description passes.
            If Len(sprBP1_Sheet1.Cells(i, 0).Text) > 50 Then
                ErrorMessage = "SCHEDULE BP: Please enter Any Other exempt Income/Description upto 50 Character in row No." & i + 1
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 9
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprBP1"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        ' Each row of the two STCG deduction tables needs a section in column 0 (group 12). The
        ' outer NonEmptyRowCount test only keeps the loop from running on an empty sheet.
        If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                If sprSTCG1_Sheet1.Cells(i, 0).Text = "" Then
                    ErrorMessage = "Schedule STCG:Please select section in row " & (i + 1).ToString & " in 1d"
                    sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 12
                    sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSTCG1"
                    WriteErrorFile(iRowCnt, ErrorMessage)
                    iRowCnt = iRowCnt + 1
                End If
            Next
        End If
        If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                If sprSTCG2_Sheet1.Cells(i, 0).Text = "" Then
                    ErrorMessage = "Schedule STCG:Please select section in row " & (i + 1).ToString & " in 6e"
                    sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 12
                    sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSTCG2"
                    WriteErrorFile(iRowCnt, ErrorMessage)
                    iRowCnt = iRowCnt + 1
                End If
            Next
        End If
        ' The two LTCG deduction tables follow the same rule under group 13.
        If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                If sprDeduct1_Sheet1.Cells(i, 0).Text = "" Then
                    ErrorMessage = "Schedule LTCG:Please select section in row " & (i + 1).ToString & " in 1d"
                    sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 13
                    sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDeduct1"
                    WriteErrorFile(iRowCnt, ErrorMessage)
                    iRowCnt = iRowCnt + 1
                End If
            Next
        End If
        If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
            For i = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                If sprDeduct2_Sheet1.Cells(i, 0).Text = "" Then
                    ErrorMessage = "Schedule LTCG:Please select section in row " & (i + 1).ToString & " in 7d"
                    sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 13
                    sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDeduct2"
                    WriteErrorFile(iRowCnt, ErrorMessage)
                    iRowCnt = iRowCnt + 1
                End If
            Next
        End If
        ' Each DTAA row in sprSTCG4 needs columns 0 to 3 filled. Each message names Point No.9
        ' without a row number, so two bad rows give identical texts.
        For i = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
            If sprSTCG4_Sheet1.Cells(i, 0).Text = "" Then
                ErrorMessage = "Schedule STCG: Please select Country Name in Point No.9"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 12
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSTCG4"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSTCG4_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "Schedule STCG: Please select Country Code in Point No.9"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 12
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSTCG4"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSTCG4_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "Schedule STCG: Please enter DTAAarticle in Point No.9"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 12
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSTCG4"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprSTCG4_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "Schedule STCG: Please enter TaxRescertifiedFlag in Point No.9"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 12
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSTCG4"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next
        ' sprDeduct8 rows need the same four columns, reported under group 13.
        For i = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            If sprDeduct8_Sheet1.Cells(i, 0).Text = "" Then
                ErrorMessage = "Schedule STCG: Please select Country Name in Point No.9"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDeduct9"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprDeduct8_Sheet1.Cells(i, 1).Text = "" Then
                ErrorMessage = "Schedule STCG: Please select Country Code in Point No.9"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDeduct9"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprDeduct8_Sheet1.Cells(i, 2).Text = "" Then
                ErrorMessage = "Schedule STCG: Please enter DTAAarticle in Point No.9"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDeduct9"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If sprDeduct8_Sheet1.Cells(i, 3).Text = "" Then
                ErrorMessage = "Schedule STCG: Please enter TaxRescertifiedFlag in Point No.9"
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprDeduct9"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
            If Val(sprSTCG_Sheet1.Cells(56, 4).Value) <> Val(sprDCG_Sheet1.Cells(17, 2).Value) Then
                ErrorMessage = "STCG on depreciable assets at Schedule CG is different with the amount at Schedule DCG ."
                sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 3
                sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprPLDetails3"
                WriteErrorFile(iRowCnt, ErrorMessage)
                iRowCnt = iRowCnt + 1
            End If
        Next

        ' Every cell from column 1 onward in every visited row of sprSetOffCY must be
        ' non-negative. Each negative cell adds its own row, so three negatives give three
        ' identical messages.
        For i = 0 To sprSetOffCY_Sheet1.NonEmptyRowCount - 1
            For k As Int16 = 1 To sprSetOffCY_Sheet1.NonEmptyColumnCount - 1
                If Val(sprSetOffCY_Sheet1.Cells(i, k).Value) < 0 Then
                    ErrorMessage = "Schedule CG2 : Value should not be negative in Accrual/receipt of Capital Gain"
                    sprValidation_Sheet1.Cells(iRowCnt, 0).Tag = 14
                    sprValidation_Sheet1.Cells(iRowCnt, 1).Tag = "sprSetOffCY"
                    WriteErrorFile(iRowCnt, ErrorMessage)
                    iRowCnt = iRowCnt + 1
                End If
            Next
        Next
        ' The pass/fail decision reads the validation sheet itself rather than iRowCnt. It depends
        ' on what WriteErrorFile and the Tag writes leave in that sheet, and on the clearing done
        ' at the start.
        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then
            AcceptVal = False
        End If

        ' The outcome depends on AcceptVal and intButton. A pass with 0 shows a success box and
        ' runs ComputationDetails. A fail with 1 names filePath and opens tab 26. A pass with 1
        ' continues below. Everything else, such as a fail with 0 or a pass with 2, just opens tab
        ' 26.
        If AcceptVal = True And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ComputationDetails()
        ElseIf AcceptVal = False And intButton = 1 Then
            MsgBox("XML file Generated in " & filePath & " but Error found During Validation.", vbCritical)
            TabControl1.SelectTab(26) 'Validation
        ElseIf AcceptVal = True And intButton = 1 Then
            ' The order is SchemaValidation with the literal "6" and filePath, then
            ' ComputationDetails, then the tax-payable test, so txtTaxPayable is read after
            ' ComputationDetails has run.
            SchemaValidation("6", filePath)
            ComputationDetails()
            ' A positive tax-payable amount produces a critical-style reminder about payment
            ' details. Zero or a negative amount gives the information box instead.
            If Val(txtTaxPayable.Text) > 0 Then
                MsgBox("XML File is a valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & vbCrLf & _
                   "Please confirm the Acknowledgement Generated by this file before submitting the return", vbCritical)
            Else
                MsgBox("XML File Genarated is a Valid XML File." & vbCrLf & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information)
            End If
            ' The click handler is called directly with Nothing for both sender and event
            ' arguments, so that handler must not depend on either of them.
            PicNonEReturnAckno_Click(Nothing, Nothing)  'Calling AckName Routine Here
        Else
            TabControl1.SelectTab(26) 'Validation
        End If

    End Sub


End Class
