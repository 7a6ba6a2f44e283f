' Runs the pre-filing checks for the return held in this form. One long method reads text boxes,
' combo boxes and spreadsheet grids across every schedule. For each rule that fails, it tags the
' next row of the validation grid with a numeric code and the name of the control or grid
' involved, then passes that row index and the message to WriteErrorFile. A single counter moves
' forward after every recorded failure, so messages appear in the order the checks run. The method
' decides whether anything failed only at the end, from the validation grid's non-empty row count;
' that result and the caller's button code then choose between confirming, computing,
' schema-validating the generated file or switching tabs. Option Strict Off lets the many
' comparisons between cell Values, Val results and strings bind late.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intButton picks what happens once all checks have run. With 0 and a clean result, the user
    ''' gets a success message and ComputationDetails runs. With 1 and a clean result,
    ''' SchemaValidation runs on filePath and the acknowledgement handler follows; with 1 and
    ''' failures, the user is warned that the XML was generated with errors. Any other combination
    ''' only selects tab 27. The method returns nothing: its effects are the rows it records through
    ''' WriteErrorFile and the dialogs and navigation at the end.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal intButton As Short)

        ' Shared loop index for every table scan, including the House Property scan, where it
        ' walks grid columns rather than rows. Most messages add 1 to it to show a one-based row
        ' number, but some print it unchanged.
        Dim intRowIndex As Integer

        ' Holds the message of the check that has just failed. It is overwritten before each
        ' WriteErrorFile call, so it only ever carries the latest text.
        Dim strError As String
        'Tracks number of validation rows written
        Dim iColumnCount As Integer

        ' Inverted flag: True means no failure was recorded. It starts True and is cleared only by
        ' the final look at the validation grid, never by the individual checks.
        Dim bError As Boolean


        ' Row index for the summation loops over the deduction grid and the Other Sources grid.
        Dim aa As Integer
        ' Running total reused for several independent sums: Chapter VI-A deductions, Other
        ' Sources rows and each P&L detail grid. It is reset to 0 before each sum; without a
        ' reset, the previous total would be carried into the next comparison.
        Dim dTotal As Double

        ' Set before any check, so a run that records nothing keeps the success value for the
        ' decision at the end.
        bError = True

        ' Clears every cell across whatever size the previous run left, so messages and tags from
        ' an earlier validation cannot mix with this run's. The final True argument is passed
        ' straight to the grid's ClearRange.
        sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount - 1, True)
        ' The grid gets a fixed 50 rows. The checks below write one row per failure, starting at
        ' row 0, using the counter as the row index.
        sprValidation_Sheet1.RowCount = 50
        ' Two columns: in each failed check, column 0 holds a numeric code in its Tag and column 1
        ' holds the name of the control or grid involved.
        sprValidation_Sheet1.ColumnCount = 2
        ' Despite its name, this counts rows, not columns. It is the index of the next free row in
        ' the validation grid: every failed check writes its tags at this index and then
        ' increments it. Example: if the last name and the PAN are both blank, their rows are 0
        ' and 1, and the counter reaches the date-of-birth check at 2.
        iColumnCount = 0

        ' Personal information checks use code 0 in column 0 and the exact control name in column
        ' 1. Only an empty string fails, so text made only of spaces passes.
        If txtLastName.Text = "" Then
            strError = "PERSONAL INFORMATION : Last Name or Surname is mandatory."
            ' Both tags are set before WriteErrorFile receives the same row index, and the counter
            ' moves on only afterwards. Every check below follows this order.
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtLastName"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' A blank PAN may also reach the format check that follows. Mid on an empty string returns
        ' an empty string, which is neither P nor H, so there only ValidatePAN decides.
        If txtPAN.Text = "" Then
            strError = "PERSONAL INFORMATION : PAN of Assessee is mandatory."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtPAN"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' A PAN is recorded only when ValidatePAN rejects it and its fourth character is neither P
        ' nor H. Any PAN with P or H in position 4 therefore passes, whatever ValidatePAN returns.
        ' The non-short-circuit And evaluates all three parts every time. Example: a rejected
        ' value with C in position 4 gives one row; the same value with P in position 4 gives
        ' none.
        If Not ValidatePAN(txtPAN.Text) And Mid(txtPAN.Text, 4, 1) <> "P" And Mid(txtPAN.Text, 4, 1) <> "H" Then
            strError = "PERSONAL INFORMATION : Check the PAN of Assessee."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtPAN"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' IsDate decides both the blank and the malformed case. The text of an unfilled date box
        ' does not parse as a date, so it produces the mandatory message from this branch.
        If Not IsDate(mskDOB.Text) Then
            strError = "PERSONAL INFORMATION : Date of Birth is mandatory."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "mskDOB"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        Else
            If Not IsDate(mskDOB.Text) Then
                strError = "PERSONAL INFORMATION : Invalid Date of Birth."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "mskDOB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        End If
        ' Status only has to be chosen here. Its text is used further down to decide whether
        ' gender is required.
        If cboStatus.Text = "" Then
            strError = "PERSONAL INFORMATION : select Status of PAN, Select 'I' for Individual or 'H' for HUF."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboStatus"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If txtAddress1.Text = "" Then
            strError = "PERSONAL INFORMATION : Flat / Door / Block number are mandatory."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtAddress1"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If txtAddress4.Text = "" Then
            strError = "PERSONAL INFORMATION : Area / Locality are mandatory."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtAddress4"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If txtCity.Text = "" Then
            strError = "PERSONAL INFORMATION : Town/City/District are mandatory."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtCity"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If cboCountry.Text = "" Then
            strError = "PERSONAL INFORMATION : Enter Country. Should not be left blank"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboCountry"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If cboState.Text = "" Then
            strError = "PERSONAL INFORMATION : Select the State from the list provided. NRI can select Other from the list."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboState"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Only the length is tested, so any text of 6 or more characters passes, including
        ' non-digits and longer values. 999999 passes like any other six-character entry.
        If Len(txtPIN.Text) < 6 Then
            strError = "PERSONAL INFORMATION : Enter 6 digit pincode. (NRI can enter 999999)."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtPIN"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Employer category only needs a choice; its value does not gate any other check in this
        ' method.
        If cboEmployerCategory.Text = "" Then
            strError = "PERSONAL INFORMATION : Select Employer Category from the list provided. For HUF select NA for Employer category."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboEmployerCategory"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Gender is required only when the status text begins with IND (StartsWith is
        ' case-sensitive). Any other status skips the check even when gender is blank.
        If cboSex.Text = "" And cboStatus.Text.StartsWith("IND") Then
            strError = "PERSONAL INFORMATION : Please enter Gender."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboSex"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If

        ' The mobile number must be exactly 10 characters long; 9 and 11 both fail. The characters
        ' themselves are not checked for digits.
        If Len(txtMobileNo1.Text) <> 10 Then
            strError = "PERSONAL INFORMATION : Please enter 10 digit Mobile No."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtMobileNo1"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Only emptiness is tested; the format of the mail address is not examined.
        If txtEmail1.Text = "" Then
            strError = "PERSONAL INFORMATION : Provide correct e-Mail ID. This is mandatory because Acknowledgement will be mailed to Assessee on this e-Mail ID after e-Filing"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtEmail1"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Flags each row, among those counted by NonEmptyRowCount, whose business code cell is
        ' blank. The same rows are examined again further down, so a blank code yields one row
        ' here and another from the four-character test.
        For intRowIndex = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            If sprBusinessActivity_Sheet1.Cells(intRowIndex, 0).Text = "" Then
                ' The row number shown is one-based. The + 1 happens before the concatenation
                ' because + binds tighter than &.
                strError = "NATURE OF BUSINESS: Please select Business Code in row no" & intRowIndex + 1
                ' Nature of business rows use code 1 in column 0.
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprBusinessActivity"
                WriteErrorFile(iColumnCount, strError)

                iColumnCount += 1
            End If
        Next intRowIndex
        ' Filing status checks share code 0 with personal information.
        If cboReturnCode.Text = "" Then
            strError = "FILING STATUS : Select the Return code for return file u/s. Usually would be 11 for return filed u/s 139(1). "
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboReturnCode"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If cboReturnType.Text = "" Then
            strError = "FILING STATUS : Please select the Return Type"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboReturnType"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Both combo texts are compared with exact literals. The pairing is caught only when the
        ' return code text is precisely the 139(5) entry shown and the type is precisely Original.
        If cboReturnType.Text = "Original" And cboReturnCode.Text = "17-Revised Return-139(5)" Then
            strError = "FILING STATUS : Return type in Income Details cannot be original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboReturnType"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' For a Revised return, the original filing date must parse as a date. Column 1 names
        ' cboReturnType rather than the date box, so the tag points at the type selector.
        If cboReturnType.Text = "Revised" And Not IsDate(mskRetDate.Text) Then
            strError = "FILING STATUS : Enter the date of filing of original Return in case of Revised return."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboReturnType"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Residential status only needs to be chosen; its value does not influence any later check
        ' in this method.
        If cboResStatus.Text = "" Then
            strError = "FILING STATUS : Select the Residential Status."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboResStatus"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Compares the totals in Balance Sheet cells (23,6) and (81,6) after Val, so any
        ' difference, even of one, is recorded. The message quotes both values. Example: 500000
        ' against 499999 gives one row that quotes both figures. Code 2 marks balance sheet rows.
        If Not (Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) = Val(sprBalanceSheet_Sheet1.Cells(81, 6).Value)) Then
            strError = "Balance Sheet :Source of Fund= Rs." & Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value).ToString() & " should be equal to Total Application Of Funds= Rs." & Val(sprBalanceSheet_Sheet1.Cells(81, 6).Value).ToString()
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 2
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprBalanceSheet"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Representative details are checked only when rdoYes is selected. Otherwise all three
        ' checks are skipped, even if the fields hold data.
        If rdoYes.Checked Then
            If txtReprName.Text = "" Then
                strError = "FILING STATUS : Name of representative should not be blank."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtReprName"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If txtReprAddress.Text = "" Then
                strError = "FILING STATUS : Address of representative should not be blank"
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtReprAddress"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            ' A blank representative PAN is allowed; only a non-empty value that ValidatePAN
            ' rejects is recorded.
            If Not ValidatePAN(mskReprPAN.Text) And mskReprPAN.Text <> "" Then
                strError = "FILING STATUS : Check the PAN of Representative."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "mskReprPAN"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        End If
        ' Audit information rows use code 1. These two checks only require that a Yes/No choice
        ' has been made; the chosen value does not affect them.
        If cboSec44AAYesNo.Text = "" Then
            strError = "AUDIT INFORMATION : Please select whether you are liable to maintain accounts as per section 44AA."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboSec44AAYesNo"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If cboSec44ABabYesNo.Text = "" Then
            strError = "AUDIT INFORMATION : Please select whether you are liable for audit under section 44AB."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboSec44ABabYesNo"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' All auditor details are required only when cboAccountant reads exactly Yes, although the
        ' messages refer to section 44AB. The 44AB combo itself does not gate this block.
        If cboAccountant.Text = "Yes" Then
            If txtAuditorName.Text = "" Then
                strError = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor Name."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtAuditorName"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            ' The membership number must be exactly 6 characters long; blank, 5 and 7 characters
            ' all fail.
            If Not Len(txtAuditorMembershipNo.Text) = 6 Then
                strError = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor Membership No."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtAuditorMembershipNo"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If txtAuditorNameProprietorshipFirm.Text = "" Then
                strError = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor ProprietorshipFirm Name."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtAuditorNameProprietorshipFirm"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If mskAuditorPAN.Text = "" Then
                strError = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Auditor PAN No."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "mskAuditorPAN"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            ' A masked date box that was never filled shows only its separators, so the text is
            ' compared with that literal space-and-slash pattern. Any other text passes this
            ' comparison, including a partly typed date.
            If mskDateofAuditReport1.Text = "  /  /" Then
                strError = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Audited Date."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "mskDateofAuditReport1"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If mskFurnishingDate.Text = "  /  /" Then
                strError = "AUDIT INFORMATION : If liable to audit under section 44AB then provide Date of furnishing of the audit Report."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "mskFurnishingDate"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Else
            ' Reached for any value other than Yes, but a row is recorded only for exactly No with
            ' an auditor name present. A blank cboAccountant records nothing from either branch.
            If cboAccountant.Text = "No" And txtAuditorName.Text <> "" Then
                strError = "AUDIT INFORMATION : You have entered Auditor Name and Account have been audited by an Accountant selected No."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboAccountant"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        End If
        ' When cell (7,2) of the Schedule 5A grid holds a positive amount, a No in cboCivilCode is
        ' recorded. Yes or a blank choice passes.
        If Val(sprITR2Sch5A_Sheet1.Cells(7, 2).Value) > 0 And cboCivilCode.Text = "No" Then
            strError = "Information regarding apportionment of income between spouses governed by Portuguese Civil Code Please Select Yes/No."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 0
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboCivilCode"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' A NonEmptyRowCount of 0 gives a single row for the whole table. Otherwise every counted
        ' row needs a code of exactly 4 characters and a trade name in column 1.
        If sprBusinessActivity_Sheet1.NonEmptyRowCount = 0 Then
            strError = "NATURE OF BUSINESS : Fill the Nature of Business Details (Code, Description and Trade Name)."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprBusinessActivity_Sheet1"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        Else
            For intRowIndex = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
                ' Length is the only test of the code, so any four-character text passes. A blank
                ' code fails here as well as in the earlier blank-code loop.
                If Not Len(sprBusinessActivity_Sheet1.Cells(intRowIndex, 0).Text) = 4 Then
                    strError = "NATURE OF BUSINESS : Select proper code from list in Sr. No " & intRowIndex + 1 & " of Nature of business"
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprBusinessActivity"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
                ' Trade name sits in column 1; only emptiness is checked.
                If sprBusinessActivity_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                    strError = "NATURE OF BUSINESS : Provide the Trade Name in Sr. No " & intRowIndex + 1 & " of Nature of business"
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprBusinessActivity"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
            Next intRowIndex
        End If

        ' Schedule TI cross-checks use code 6. Both sides go through Val, so blank boxes count as
        ' 0 and two blanks agree. Val stops at the first character it cannot read as a number, so
        ' formatted text such as 1,20,000 reads as 1.
        If Not Val(txtSalIncome.Text) = Val(txtSalaryIncome.Text) Then
            strError = "SCHEDULE TI : Salary Income should be equal to Total of SalaryIncome of Schedule Salary "
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtSalIncome"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Compared only when Schedule HP shows a positive income. A negative HP figure is handled
        ' by the loss check against Schedule CYLA further down, and zero skips both.
        If Not Val(txtHPIncome.Text) = Val(txtHousePropIncome.Text) And Val(txtHousePropIncome.Text) > 0 Then
            strError = "SCHEDULE TI : HP Income should be equal to Total of HousePropert Income of ScheduleHP "
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtHPIncome"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If

        ' Checked only when the TI business figure itself is positive; cell (63,5) of Schedule BP
        ' supplies the expected value.
        If Not Val(txtPGFromBusiness.Text) = Val(sprSchBP_Sheet1.Cells(63, 5).Value) And Val(txtPGFromBusiness.Text) > 0 Then
            strError = "SCHEDULE TI : Bussiness Income should be equal to Total of Business Income of ScheduleBP "
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtPGFromBusiness"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Two-step rule. While Schedule BP row 68 is positive and row 63 is not negative, the TI
        ' speculative figure must equal BP row 68. Whenever any of those three parts is false,
        ' including when the figures already agree, the Else branch compares with set-off cell
        ' (4,4) instead. Example: TI 1000, BP 1000, set-off 800 gives no row from the first test
        ' but one from the Else test.
        If Not Val(txtPFFromSpeculativeBusiness.Text) = Val(sprSchBP_Sheet1.Cells(68, 5).Value) And Val(sprSchBP_Sheet1.Cells(68, 5).Value) > 0 And Val(sprSchBP_Sheet1.Cells(63, 5).Value) >= 0 Then
            strError = "SCHEDULE TI : SpeculativeBussiness Income should be equal to Total of Speculative Business Income of ScheduleBP "
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        Else
            ' Also reached when BP row 68 is zero or negative, so in that case this box must agree
            ' with set-off cell (4,4).
            If Not Val(txtPFFromSpeculativeBusiness.Text) = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) Then
                strError = "SCHEDULE TI : SpeculativeBussiness Income should be equal to Total of Speculative Business Income of ScheduleBP after Set Off "
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtPFFromSpeculativeBusiness"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        End If
        ' Same two-step pattern for specified business, using Schedule BP row 75 and set-off cell
        ' (5,4). Here the first branch does not require row 75 to be positive: a mismatch and a
        ' non-negative row 63 are enough.
        If Not Val(txtPFFromSpecifiedBusiness.Text) = Val(sprSchBP_Sheet1.Cells(75, 5).Value) And Val(sprSchBP_Sheet1.Cells(63, 5).Value) >= 0 Then
            strError = "SCHEDULE TI : SpecifiedBussiness Income should be equal to Total of Specified Business Income of ScheduleBP "
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        Else
            If Not Val(txtPFFromSpecifiedBusiness.Text) = Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) Then
                strError = "SCHEDULE TI : SpecifiedBussiness Income should be equal to Total of Specified Business Income of ScheduleBP after Set Off "
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtPFFromSpecifiedBusiness"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        End If
        ' The five capital gains figures in Schedule TI must each equal column 8 of the CG set-off
        ' grid, rows 1 to 5: 15%, 30%, applicable rate, LTCG 10% and LTCG 20%. Schedule CYLA is
        ' checked against the same five cells further down.
        If Not Val(txtSTCG15Per.Text) = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            strError = "SCHEDULE TI : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtSTCG15Per"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(txtSTCG30Per.Text) = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            strError = "SCHEDULE TI : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtSTCG30Per"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(txtSTCGAppRate.Text) = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            strError = "SCHEDULE TI : STCG@Applicable Rate should be equal to Total of STCG@Applicable Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtSTCGAppRate"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(txtLTCG10Per.Text) = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            strError = "SCHEDULE TI : LTCG@10Per should be equal to Total of LTCG@10Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtLTCG10Per"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(txtLTCG20Per.Text) = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            strError = "SCHEDULE TI : LTCG@20Per should be equal to Total of LTCG@20Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtLTCG20Per"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' As with house property, Other Sources is compared only when Schedule OS shows a positive
        ' figure.
        If Not Val(txtOtherIncome.Text) = Val(txtIncomeFrmOthSrc.Text) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            strError = "SCHEDULE TI : Other Income should be equal to OtherSource Income of ScheduleOS"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtOtherIncome"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Special-rate income must match even when both sides are 0. Unlike Other Sources, there
        ' is no positive-only guard.
        If Not Val(txtIncSplRate.Text) = Val(txtIncChrgAtSpecialRate.Text) Then
            strError = "SCHEDULE TI : SpecialRate InCome should be equal to IncomeChargeable at SpecialRate of ScheduleOS"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtIncSplRate"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(txtRaceHorseIncome.Text) = Val(txtBalanceRaceHorseIncome.Text) Then
            strError = "SCHEDULE TI : Other RaceHorse InCome should be equal to BalanceRaceHorse Income of ScheduleOS"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtRaceHorseIncome"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If

        ' The three cells of row 13 are added as raw cell Values before Val is applied, so the
        ' addition binds late on whatever the cells hold. The BFLA sum that follows converts each
        ' cell with Val first.
        If Not Val(txtLossesOfCurrentYear.Text) = Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value + sprCurrYearSetoff_Sheet1.Cells(13, 3).Value + sprCurrYearSetoff_Sheet1.Cells(13, 4).Value) Then
            strError = "SCHEDULE TI : Lossess Of CurrentYear should be equal to Current Year Settoff of ScheduleCYLA"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtLossesOfCurrentYear"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Brought-forward set-off must equal the sum of Val of cells 2 to 5 in row 12 of the BFLA
        ' grid. Example: 100, 0, 50 and a blank cell sum to 150.
        If Not Val(txtBfLossesSetOff.Text) = Val(sprSetoffBfLosses_Sheet1.Cells(12, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 4).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 5).Value) Then
            strError = "SCHEDULE TI : Lossess Of BroughtForward should be equal to Brought Forward Year Settoff of ScheduleBFLA"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtBfLossesSetOff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Special-rate total income is compared with Schedule SI without any guard.
        If Not Val(txtSchSITotalIncome.Text) = Val(txtSchdSITotal.Text) Then
            strError = "SCHEDULE TI : SchSI ToatlIncome should be equal to Total Income of ScheduleSI"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtSchSITotalIncome"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If

        ' The 10A/10AA deduction is compared with the two schedule totals added together. Example:
        ' 40000 and 10000 require 50000.
        If Not Val(txtDeduction10A.Text) = (Val(txtTotalSch10A.Text) + Val(txtTotalSch10AA.Text)) Then
            strError = "SCHEDULE TI : Deduction u/s 10A/10AA should be equal to Total Income of Schedule10A/10AA"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtDeduction10A"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' The Chapter VI-A deduction in TI must equal the total allowable; the grid sum is tested
        ' against that same total just after.
        If Not Val(txtDeductionChapVIA.Text) = Val(txtTotalDeductionAllowable.Text) Then
            strError = "SCHEDULE TI : Deduction u/s Chapter VI-A should be equal to Total Income of Schedule VI-A"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtDeductionChapVIA"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Reset before summing column 2 of every counted deduction row.
        dTotal=0
        For aa = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            dTotal = dTotal + Val(sprDeduction_Sheet1.Cells(aa, 2).Value)
        Next aa

        ' One-sided test with its own code 20: a row is recorded only when the grid total falls
        ' short of the allowable total, and a grid total above it passes. Example: rows of 150000
        ' and 25000 give 175000, so an allowable total of 180000 fails while 170000 passes.
        If dTotal < Val(txtTotalDeductionAllowable.Text) Then
            strError = "SCHEDULE TI : Deduction u/s Chapter VI-A, Total should be equal to Total of sheet"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 20
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtDeductionChapVIA"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Agricultural income must equal the gross figure of Schedule EI exactly.
        If Not Val(txtAgriIncome.Text) = Val(txtGrossAgri.Text) Then
            strError = "SCHEDULE TI : Agriculture Income should be equal to Gross Agriculture Income of ScheduleEI"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtAgriIncome"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Carried-forward losses must equal the sum of cells 2 to 8 of row 10 of the CFL grid. The
        ' seven cell Values are added late-bound before Val is applied to the result.
        If Not Val(txtLossesOfCrYear.Text) = Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value + sprBfCfLosses_Sheet1.Cells(10, 3).Value + sprBfCfLosses_Sheet1.Cells(10, 4).Value + sprBfCfLosses_Sheet1.Cells(10, 5).Value + sprBfCfLosses_Sheet1.Cells(10, 6).Value + sprBfCfLosses_Sheet1.Cells(10, 7).Value + sprBfCfLosses_Sheet1.Cells(10, 8).Value) Then
            strError = "SCHEDULE TI : Lossess Of CarriedForward should be equal to BroughtForward CarriedForward Lossess of ScheduleCFL"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtLossesOfCrYear"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Schedule TTI checks use code 7. The deemed income must match cell (7,3) of Schedule AMT.
        If Not Val(txtdeemedIncome.Text) = Val(sprSCHAMT_Sheet1.Cells(7, 3).Value) Then
            strError = "SCHEDULE TTI : Deemed Income Should be Equal to Tax Payable u/s 115JC of ScheduleAMT."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtdeemedIncome"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Special-rate tax must equal the Schedule SI tax total, with no guard for zero.
        If Not Val(txtSplRateTax.Text) = Val(txtSITAXTotal.Text) Then
            strError = "SCHEDULE TTI : Special Rate Tax should be equal to Tax Total of ScheduleSI"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtSplRateTax"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' The 115JD credit is checked only when gross tax liability exceeds deemed tax. When it
        ' does not, any value in txtTaxPaid115JD passes.
        If Val(txtGrossTaxLiability.Text) > Val(txtdeemedTax.Text) Then
            If Not Val(txtTaxPaid115JD.Text) = Val(sprSchAMTC_Sheet1.Cells(11, 5).Value) Then
                strError = "SCHEDULE TTI : Tax Paid u/s 115JD should be equal to Tax Credit u/s 115JD ScheduleAMTC"
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtTaxPaid115JD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        End If
        ' The two relief boxes are each compared with one total of Schedule TR.
        If Not Val(txtRelief90.Text) = Val(txtTotIncDTAAppl.Text) Then
            strError = "SCHEDULE TTI : Relief90 should be equal to TotalIncome of DTAA Applicable of ScheduleTR"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtRelief90"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(txtRelief91.Text) = Val(txtTotIncDTANotAppl.Text) Then
            strError = "SCHEDULE TTI : Relief91 should be equal to TotalIncome of DTAA Not Applicable of ScheduleTR"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtRelief91"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Not binds more loosely than = in Visual Basic, so advance tax plus self-assessment tax
        ' is compared, as one sum, with the schedule total. Example: 20000 and 5000 must match
        ' 25000. The same rule runs again near the end with a different message, so one mismatch
        ' yields two rows.
        If Not Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) = Val(txtTotalAdvanceTax.Text) Then
            strError = "SCHEDULE TTI : AdvanceTax Paid should be equal to Toatl AdvanceTax of ScheduleTaxPayment"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtAdvTaxPaid"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' TDS paid must equal Form 16 TDS, Form 16A TDS and seller TDS added together. The
        ' comparison repeats near the end with the amounts in the message.
        If Not Val(txtTDSPaid.Text) = (Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)) Then
            strError = "SCHEDULE TTI : TDS Paid should be equal to Toatl Amount Of TDS of ScheduleTDS16,ScheduleTDS16A,Schedule26QB"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtTDSPaid"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Repeated near the end with amounts, so a TCS mismatch is recorded twice.
        If Not Val(txtTCSPaid.Text) = Val(txtTotalTCS.Text) Then
            strError = "SCHEDULE TTI : TCS Paid should be equal to Toatl TCS of ScheduleTCS"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtTCSPaid"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' The declared number of bank accounts must be one more than the number of rows in
        ' Schedule BA. Example: two BA rows require txtNoofBankAcc to read 3; a value of 2 fails.
        If Not Val(txtNoofBankAcc.Text) = Val(sprSchBA_Sheet1.NonEmptyRowCount + 1) Then
            strError = "The details of Bank Accounts held during the year do not match the number of bank accounts reported."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchBA"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Refund rows use code 7. Bank name and account number are demanded in every case,
        ' whatever the refund position.
        If txtBankName.Text = ""  Then
            strError = "REFUND : Please enter Bank Name (Mandatory in all cases)"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtBankName"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' A blank account number fails both this check and the next, so it always produces two
        ' rows with different messages.
        If txtBankAcNumber.Text = ""  Then
            strError = "REFUND : Please enter Bank Account Number (Mandatory in all cases)"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtBankAcNumber"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If txtBankAcNumber.Text = "" Then
            strError = "REFUND : Enter Bank Account Number (Mandatory From AY 2014-15)."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtBankAcNumber"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Requires exactly 11 characters. The blank part is already covered by the length test,
        ' since a blank has length 0.
        If txtIFSC.Text = "" Or Not Len(txtIFSC.Text) = 11 Then
            strError = "REFUND : Enter 11 digit IFSC Code of Bank. (Mandatory From AY 2014-15)"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtIFSC"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' The fifth character must be the digit 0. Mid returns an empty string for text shorter
        ' than 5 characters, so a blank or short IFSC is recorded here as well as by the length
        ' check.
        If Mid(txtIFSC.Text,   5,  1) <> "0" Then
            strError = "REFUND : Enter 11 digit IFSC Code of Bank with 5 character should be Zero. (Mandatory From AY 2014-15)"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtIFSC"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Only emptiness of the account type is tested.
        If cboAccType.Text = "" Then
            strError = "REFUND : Tick the Type of Account Saving / Current (Mandatory in Refund cases)"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "cboAccType"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If

        ' Each counted Schedule BA row needs an IFSC whose fifth character is 0, plus a bank name,
        ' an account number and an account type. A blank IFSC fails the fifth-character test,
        ' because Mid returns an empty string.
        For intRowIndex = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            If Not (Mid(sprSchBA_Sheet1.Cells(intRowIndex, 0).Text, 5, 1) = "0") Then
                strError = "Please Provide IFSC in Schedule BA Row No. " & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                ' These rows carry code 1 and an empty string instead of a control name in column
                ' 1.
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = ""
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchBA_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "Please Provide Bank Name in Schedule BA Row No. " & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = ""
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchBA_Sheet1.Cells(intRowIndex, 2).Text = "" Then
                strError = "Please Provide A/c No in Schedule BA Row No. " & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = ""
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchBA_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "Please Provide Bank Account Type in Schedule BA Row No. " & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 1
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = ""
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next intRowIndex
        ' Verification rows use code 8; name, father's name, PAN, place and date each only need to
        ' be non-empty.
        If txtFullName.Text = "" Then
            strError = "VERIFICATION : Please enter the name."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 8
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtFullName"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If txtFatherName.Text = "" Then
            strError = "VERIFICATION : Please enter the fathers name."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 8
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtFatherName"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' The verification PAN is only checked for emptiness; ValidatePAN is not applied and it is
        ' not compared with the assessee PAN.
        If txtVerificationPAN.Text = "" Then
            strError = "VERIFICATION : Please enter the PAN."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 8
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtVerificationPAN"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If txtFormPlace.Text = "" Then
            strError = "VERIFICATION : Please enter the place."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 8
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtFormPlace"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' The form date is compared with an empty string, not with the separator-only text used
        ' for the audit dates.
        If mskFormDate.Text = "" Then
            strError = "VERIFICATION : Please enter the date."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 8
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "mskFormDate"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        'Quantitive Detail
        If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
            ' Quantitative detail rows use code 5. For trading goods, each counted row needs a
            ' unit in column 1 and an item name of at most 25 characters in column 0. A blank item
            ' name passes the length test.
            For intRowIndex = 0 To sprGoodsTraded_Sheet1.NonEmptyRowCount - 1
                If sprGoodsTraded_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                    strError = "Quantitative Detail (a)  In the case of a trading concern :Please select the Unit of measurement in Sr. No " & intRowIndex + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 5
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprGoodsTraded"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
                ' The limit counts characters: 25 passes and 26 fails.
                If Len(sprGoodsTraded_Sheet1.Cells(intRowIndex, 0).Text) > 25 Then
                    strError = "Quantitative Detail (a)  In the case of a trading concern :Please enter Item Name upto 25 Character in Sr. No " & intRowIndex + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 5
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprGoodsTraded"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
            Next intRowIndex
        End If
        ' Raw material rows follow the same unit and 25-character rules as trading goods.
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
            For intRowIndex = 0 To sprRawmaterial_Sheet1.NonEmptyRowCount - 1
                If sprRawmaterial_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                    strError = "Raw Material Detail (b)  In the case of a Raw Material Detail :Please select the Unit of measurement in Sr. No " & intRowIndex + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 5
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprRawmaterial"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
                If Len(sprRawmaterial_Sheet1.Cells(intRowIndex, 0).Text) > 25 Then
                    strError = "Quantitative Detail (b)  In the case of a Raw Material Detail :Please enter Item Name upto 25 Character in Sr. No " & intRowIndex + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 5
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprRawmaterial"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
            Next intRowIndex
        End If
        ' Finished product rows follow the same two rules.
        If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
            For intRowIndex = 0 To sprFinishedProduct_Sheet1.NonEmptyRowCount - 1
                If sprFinishedProduct_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                    strError = "Finished Product Detail (b)  In the case of a Finished Product :Please select the Unit of measurement in Sr. No " & intRowIndex + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 5
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprFinishedProduct"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
                If Len(sprFinishedProduct_Sheet1.Cells(intRowIndex, 0).Text) > 25 Then
                    strError = "Quantitative Detail (b)  In the case of a Finished Product Detail :Please enter Item Name upto 25 Character in Sr. No " & intRowIndex + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 5
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprFinishedProdut"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
            Next intRowIndex
        End If
        ' The row limit is checked apart from the per-row checks. A 25-row table gets its per-row
        ' messages and then one more row here for exceeding 20.
        If sprGoodsTraded_Sheet1.NonEmptyRowCount > 20 Then
            strError = "Quantitative Detail (a)  In the case of a trading concern :Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 5
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 20 Then
            strError = "Quantitative Detail (b)  In the case of a manufacturing concern (Raw Material ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 5
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprRawmaterial"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If sprFinishedProduct_Sheet1.NonEmptyRowCount > 20 Then
            strError = "Quantitative Detail (b)  In the case of a manufacturing concern (Finished products/By-products ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 5
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Raw material and finished product tables must be both filled or both empty. Exactly one
        ' of these two checks fires when only one table has rows; neither fires when both are
        ' empty or both are filled.
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 And sprFinishedProduct_Sheet1.NonEmptyRowCount = 0 Then
            strError = "Part A-QD : As par DIT Schema if RawMaterial details enter then also give Finished Product details otherwise leave Blank both sheet."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 5
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If sprRawmaterial_Sheet1.NonEmptyRowCount = 0 And sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
            strError = "Part A-QD : As par DIT Schema if Finished Product details enter then also give RawMaterial details otherwise leave Blank both sheet."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 5
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If

        ' Salary schedule rows are checked only when txtSalaryIncome is positive. With zero or
        ' blank income, the salary grid is not examined at all. These rows reuse code 8.
        If Val(txtSalaryIncome.Text) > 0 Then
            For intRowIndex = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
                If sprSalary_Sheet1.Cells(intRowIndex, 0).Text = "" Then
                    strError = "SCHEDULE S :(Details of Income from Salary) Select the Name of Employer in Sr. No " & intRowIndex + 1 & " of Schedule S."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSalary"
                    WriteErrorFile(iColumnCount, strError)

                    iColumnCount += 1
                End If
                ' Declared inside the loop but assigned afresh from column 1 on every pass, so no
                ' value carries over between rows.
                Dim strPAN As String = sprSalary_Sheet1.Cells(intRowIndex, 1).Text
                If strPAN <> "" Then
                    ' A non-empty employer PAN is recorded only when ValidatePAN rejects it and
                    ' its fourth character is none of P, H, C, F, A, T, B, L or J. A value with
                    ' any of those letters in position 4 passes, and a blank PAN is allowed.
                    If Not ValidatePAN(strPAN) And Mid(strPAN, 4, 1) <> "P" And Mid(strPAN, 4, 1) <> "H" And Mid(strPAN, 4, 1) <> "C" And Mid(strPAN, 4, 1) <> "F" And Mid(strPAN, 4, 1) <> "A" And Mid(strPAN, 4, 1) <> "T" And Mid(strPAN, 4, 1) <> "B" And Mid(strPAN, 4, 1) <> "L" And Mid(strPAN, 4, 1) <> "J" Then
                        strError = "SCHEDULE S :(Details of Income from Salary) Check the PAN of Employer"
                        sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 8
                        sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSalary"
                        WriteErrorFile(iColumnCount, strError)
                        iColumnCount += 1
                    End If
                End If
                ' Address, city, state and pincode of the employer are each required for every
                ' counted row. Only emptiness is tested, not the pincode's length.
                If sprSalary_Sheet1.Cells(intRowIndex, 2).Text = "" Then
                    strError = "SCHEDULE S :(Details of Income from Salary) Provide the Address of employer in Sr. No " & intRowIndex + 1 & " of Schedule S."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSalary"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If

                If sprSalary_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                    strError = "SCHEDULE S :(Details of Income from Salary) Provide the Town / City of employer in Sr. No " & intRowIndex + 1 & " of Schedule S."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSalary"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
                If sprSalary_Sheet1.Cells(intRowIndex, 4).Text = "" Then
                    strError = "SCHEDULE S :(Details of Income from Salary) Select the State from the given list in Sr. No " & intRowIndex + 1 & " of Schedule S."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSalary"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
                If sprSalary_Sheet1.Cells(intRowIndex, 5).Text = "" Then
                    strError = "SCHEDULE S :(Details of Income from Salary) Provide the Pincode in Sr. No " & intRowIndex + 1 & " of Schedule S."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSalary"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If

            Next intRowIndex
        End If
        ' Scans House Property grid columns, not rows, from 1 up to the last non-empty column;
        ' column 0 is skipped. A property column is validated only when its row 18 Value is
        ' non-zero and its row 18 text is not blank. Code 9 marks these rows.
        For intRowIndex = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1

            ' Late-bound comparison of the cell Value with 0 under Option Strict Off.
            If sprHouseProperty_Sheet1.Cells(18, intRowIndex).Value <> 0 Then
                If sprHouseProperty_Sheet1.Cells(18, intRowIndex).Text <> "" Then
                    ' In each property column, the owner address is in row 0, town in row 1, state
                    ' in row 2 and pincode in row 3.
                    If sprHouseProperty_Sheet1.Cells(0, intRowIndex).Text = "" Then
                        strError = "SCHEDULE HP : Please give the Address of owner in Col No. " & intRowIndex & " of Schedule HP."
                        sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 9
                        sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(iColumnCount, strError)
                        iColumnCount += 1
                    End If
                    If sprHouseProperty_Sheet1.Cells(1, intRowIndex).Text = "" Then
                        strError = "SCHEDULE HP : Please give the Town / City of owner in Col No. " & intRowIndex + 1 & " of Schedule HP."
                        sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 9
                        sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(iColumnCount, strError)
                        iColumnCount += 1
                    End If
                    If sprHouseProperty_Sheet1.Cells(2, intRowIndex).Text = "" Then
                        strError = "SCHEDULE HP : Please select the State from the given list in Col No. " & intRowIndex + 1 & " of Schedule HP."
                        sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 9
                        sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(iColumnCount, strError)
                        iColumnCount += 1
                    End If
                    ' The pincode needs at least 6 characters; longer text passes.
                    If Len(sprHouseProperty_Sheet1.Cells(3, intRowIndex).Text) < 6 Then
                        strError = "SCHEDULE HP : Please give the Pincode in Col No. " & intRowIndex + 1 & " of Schedule HP."
                        sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 9
                        sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(iColumnCount, strError)
                        iColumnCount += 1
                    End If

                    ' The row 4 Value is compared with the text True. For such a property, some
                    ' co-owner row must hold this property's column number in its column 0.
                    If sprHouseProperty_Sheet1.Cells(4, intRowIndex).Value = "True" Then
                        Dim flag As Boolean = False

                        ' The upper bound is fixed before the loop. With no co-owner rows it is
                        ' -1, the loop body never runs, and flag stays False.
                        Dim loopTo4 As Short = sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        For icount As Short = 0 To loopTo4
                            ' Under Option Strict Off, the Double from Val is compared numerically
                            ' with the string form of the column index. Example: for property
                            ' column 2, a co-owner row holding 2 in column 0 sets the flag, and
                            ' the first match ends the search.
                            If Val(sprITR2CoOwnerProp_Sheet1.Cells(icount, 0).Value) = intRowIndex.ToString Then
                                flag = True
                                Exit For
                            End If
                        Next icount
                        ' A co-owned property with no matching co-owner row gives one row for that
                        ' property column.
                        If flag = False Then
                            strError = "Details of Income from House Property : if Property is Co-Owned then provide details of Coowner in Col No. " & intRowIndex & " of Schedule HP."
                            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 9
                            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprHouseProperty"
                            WriteErrorFile(iColumnCount, strError)
                            iColumnCount += 1
                        End If

                    End If
                    ' Row 6 holds the property type. A blank type is recorded.
                    If sprHouseProperty_Sheet1.Cells(6, intRowIndex).Text = "" Then
                        strError = "Details of Income from House Property : Please select the the type of Property (Let Out/Self-Occupied/Deemed let out) in Col No. " & intRowIndex & " of Schedule HP."
                        sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 9
                        sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(iColumnCount, strError)
                        iColumnCount += 1
                    End If
                    ' Only the exact text Let Out, compared case-sensitively, requires a tenant
                    ' row whose column 0 holds this property's column number. Any other type skips
                    ' the tenant search.
                    If sprHouseProperty_Sheet1.Cells(6, intRowIndex).Text = "Let Out" Then
                        Dim flag As Boolean = False

                        Dim loopTo6 As Short = sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        For icount As Short = 0 To loopTo6
                            ' Tenant rows are matched to the property through column 0, the same
                            ' way as co-owners.
                            If Val(sprTenantDetails_Sheet1.Cells(icount, 0).Value) = intRowIndex.ToString Then
                                flag = True
                                Exit For
                            End If
                        Next icount
                        If flag = False Then
                            strError = "Details of Income from House Property : if Property is let out then provide details of Tenant in Col No. " & intRowIndex & " of Schedule HP."
                            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 9
                            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprHouseProperty"
                            WriteErrorFile(iColumnCount, strError)
                            iColumnCount += 1
                        End If

                    End If
                End If
            End If
        Next intRowIndex
        ' Runs over all co-owner rows, independently of the property scan. A share percentage in
        ' column 3 that reads as 0 through Val, blank included, is recorded. The row number in the
        ' message is zero-based.
        For intRowIndex = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
            If Val(sprITR2CoOwnerProp_Sheet1.Cells(intRowIndex, 3).Value) = 0 Then
                strError = "Details of Income from House Property : Enter Percent of Co-owner in Row No. " & intRowIndex & " of Schedule HP."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 9
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprHouseProperty"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next intRowIndex

        ' A negative HP income is a loss: its sign is flipped and the result compared with cell
        ' (0,2) of Schedule CYLA. Example: an HP income of -150000 requires 150000 in that cell.
        If Val(txtHousePropIncome.Text) < 0 Then
            If Not (-Val(txtHousePropIncome.Text) = Val(sprCurrYearSetoff_Sheet1.Cells(0, 2).Value)) Then
                strError = "SCHEDULE HP : HP Loss should be equal to HP loss of Schedule CYLA"
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 9
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtHousePropIncome"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        End If


        ' Walks every defined column from 1, not only the non-empty ones. Depreciation at full
        ' rate in row 7 needs a non-zero base in row 3, and depreciation at half rate in row 8
        ' needs a non-zero base in row 6. Code 11 marks these rows.
        For intRowIndex = 1 To sprDPM_Sheet1.Columns.Count - 1
            If Val(sprDPM_Sheet1.Cells(7, intRowIndex).Value) > 0 And Val(sprDPM_Sheet1.Cells(3, intRowIndex).Value) = 0 Then
                ' The message quotes the depreciation amount through Val, so a blank base with a
                ' positive depreciation shows the amount that triggered the row.
                strError = "SCHEDULE DPM : Sr. No 10. Depreciation on 6 @ full Rate is Rs." & Val(sprDPM_Sheet1.Cells(7, intRowIndex).Value).ToString() & "  and Sr.No. 6 is Zero."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 11
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprDPM"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If Val(sprDPM_Sheet1.Cells(8, intRowIndex).Value) > 0 And Val(sprDPM_Sheet1.Cells(6, intRowIndex).Value) = 0 Then
                strError = "SCHEDULE DPM : Sr. No 11. Depreciation on 9 @ half Rate is Rs." & Val(sprDPM_Sheet1.Cells(8, intRowIndex).Value).ToString() & "  and Sr.No. 9 is Zero."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 11
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprDPM"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next intRowIndex

        ' Same two rules for the other-assets depreciation grid, with the same row positions.
        For intRowIndex = 1 To sprDOA_Sheet1.Columns.Count - 1
            If Val(sprDOA_Sheet1.Cells(7, intRowIndex).Value) > 0 And Val(sprDOA_Sheet1.Cells(3, intRowIndex).Value) = 0 Then
                strError = "SCHEDULE DOA : Sr. No 10. Depreciation on 6 @ full Rate is Rs." & Val(sprDOA_Sheet1.Cells(7, intRowIndex).Value).ToString() & "  and Sr.No. 6 is Zero."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 11
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprDOA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If Val(sprDOA_Sheet1.Cells(8, intRowIndex).Value) > 0 And Val(sprDOA_Sheet1.Cells(6, intRowIndex).Value) = 0 Then
                strError = "SCHEDULE DOA : Sr. No 11. Depreciation on 9 @ half Rate is Rs." & Val(sprDOA_Sheet1.Cells(8, intRowIndex).Value).ToString() & "  and Sr.No. 9 is Zero."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 11
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprDOA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next intRowIndex

        ' Schedule CYLA cross-checks use code 17 and compare column 1 of rows 1 to 12 with the
        ' source figures. Salary must always match, even when both sides are 0.
        If Not Val(sprCurrYearSetoff_Sheet1.Cells(1, 1).Value) = Val(txtSalaryIncome.Text) Then
            strError = "SCHEDULE CYLA : Salary should be equal to Total of Salary of ScheduleSalary"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' House property is compared only when positive, like the TI rule above.
        If Not Val(sprCurrYearSetoff_Sheet1.Cells(2, 1).Value) = Val(txtHousePropIncome.Text) And Val(txtHousePropIncome.Text) > 0 Then
            strError = "SCHEDULE CYLA : House Property should be equal to Total of House Property of ScheduleHP"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If

        ' Business income in row 3 is compared with BP row 63 only when that figure is positive.
        ' This is a single test, unlike the two-step speculative and specified rows.
        If Not Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value) = Val(sprSchBP_Sheet1.Cells(63, 5).Value) And Val(sprSchBP_Sheet1.Cells(63, 5).Value) > 0 Then
            strError = "SCHEDULE CYLA : Business Income should be equal to NetProfit  of ScheduleBP"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Mirrors the TI speculative rule. The target is BP row 68 while it is positive and row 63
        ' is not negative; otherwise it is set-off cell (4,4). Both branches use the same message.
        If Not Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) = Val(sprSchBP_Sheet1.Cells(68, 5).Value) And Val(sprSchBP_Sheet1.Cells(68, 5).Value) > 0 And Val(sprSchBP_Sheet1.Cells(63, 5).Value) >= 0 Then
            strError = "SCHEDULE CYLA : Speculative Income should be equal to Speculative Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        Else
            If Not Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) Then
                strError = "SCHEDULE CYLA : Speculative Income should be equal to Speculative Income  of ScheduleBP"
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        End If

        ' The middle operand is the specified-income amount itself rather than a comparison, so
        ' Option Strict Off converts it for the And. When that amount is 0, the whole condition is
        ' false and control passes to the Else comparison with set-off cell (5,4).
        If Not Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) = Val(sprSchBP_Sheet1.Cells(75, 5).Value) And Val(sprSchBP_Sheet1.Cells(75, 5).Value) And Val(sprSchBP_Sheet1.Cells(63, 5).Value) >= 0 Then
            strError = "SCHEDULE CYLA : Specified Income should be equal to Specified Income  of ScheduleBP"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        Else
            If Not Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) = Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) Then
                strError = "SCHEDULE CYLA : Specified Income should be equal to Specified Income  of ScheduleBP"
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        End If

        ' Rows 6 to 10 of CYLA column 1 must equal rows 1 to 5 of column 8 of the CG set-off grid,
        ' the same targets used for Schedule TI.
        If Not Val(sprCurrYearSetoff_Sheet1.Cells(6, 1).Value) = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            strError = "SCHEDULE CYLA : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If

        If Not Val(sprCurrYearSetoff_Sheet1.Cells(7, 1).Value) = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            strError = "SCHEDULE CYLA : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(sprCurrYearSetoff_Sheet1.Cells(8, 1).Value) = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            strError = "SCHEDULE CYLA : STCGApprate should be equal to Total of STCGApprate Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(sprCurrYearSetoff_Sheet1.Cells(9, 1).Value) = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            strError = "SCHEDULE CYLA : LTCG10Per should be equal to Total of LTCG10Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(sprCurrYearSetoff_Sheet1.Cells(10, 1).Value) = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            strError = "SCHEDULE CYLA : LTCG@20Per should be equal to Total of LTCG@20Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If

        ' Other Sources is compared only when positive.
        If Not Val(sprCurrYearSetoff_Sheet1.Cells(11, 1).Value) = Val(txtIncomeFrmOthSrc.Text) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            strError = "SCHEDULE CYLA : Other Sources should be equal to OtherSource of Schedule OS"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' No positive-only guard: blanks on both sides agree as 0, but a value on only one side is
        ' recorded.
        If Not Val(sprCurrYearSetoff_Sheet1.Cells(12, 1).Value) = Val(txtBalanceRaceHorseIncome.Text) Then
            strError = "SCHEDULE CYLA : Profit of Race horses should be equal to RaceHorses Income of Schedule OS"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 17
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' BFLA cell (5,5) must equal the sum of columns 1 to 4 in row 0 of sprSetOffCY, and the
        ' message quotes both figures. The next three checks map sprSetOffCY rows 2, 3 and 4 to
        ' BFLA rows 7, 8 and 9 the same way. Code 15 marks these rows. Example: 10000, 0, 2500 and
        ' 0 in row 0 require 12500 in BFLA (5,5).
        If Not Val(sprSetoffBfLosses_Sheet1.Cells(5, 5).Value) = Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value)) Then
            strError = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG@15 " & Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value)).ToString() & "should be equal to ,Schedule BFLA -STCG@15 " & Val(sprSetoffBfLosses_Sheet1.Cells(5, 5).Value).ToString()
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 15
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSetOffCY"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value) = Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value)) Then
            strError = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG @ App " & Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value)).ToString() & "should be equal to ,Schedule BFLA -STCG@ App " & Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value).ToString()
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 15
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSetOffCY"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1

        End If
        If Not Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value) = Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value)) Then
            strError = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 10 " & Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value)).ToString() & "should be equal to ,Schedule BFLA -LTCG@10 " & Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value).ToString()
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 15
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSetOffCY"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value) = Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value)) Then
            strError = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 20 " & Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value)).ToString() & "should be equal to ,Schedule BFLA -LTCG@20 " & Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value).ToString()
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 15
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSetOffCY"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If

        ' Only rows whose amount in column 4 reads as non-zero are validated; a row with a blank
        ' or zero amount is skipped entirely. Code 22 is used.
        For intRowIndex = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            ' Val reads the displayed text only up to the first character it cannot parse. A
            ' formatted amount such as 1,000 therefore reads as 1, which is still non-zero.
            If Not Val(sprMinorIncome_Sheet1.Cells(intRowIndex, 4).Text) = 0 Then
                If sprMinorIncome_Sheet1.Cells(intRowIndex, 0).Text = "" Then
                    strError = "Income of specified persons : Please enter name of specified person such as spouse, child etc.  in Row No. " & intRowIndex + 1 & " of Schedule SPI."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 22
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprMinorIncome"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
                If sprMinorIncome_Sheet1.Cells(intRowIndex, 1).Text <> "" Then
                    ' A non-empty PAN passes when ValidatePAN accepts it or its fourth character
                    ' is P.
                    If Not ValidatePAN(sprMinorIncome_Sheet1.Cells(intRowIndex, 1).Text) And Mid(sprMinorIncome_Sheet1.Cells(intRowIndex, 1).Text, 4, 1) <> "P" Then
                        strError = "Income of specified persons : Please Check the PAN of specified person"
                        sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 22
                        sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprMinorIncome"
                        WriteErrorFile(iColumnCount, strError)
                        iColumnCount += 1
                    End If
                End If
                ' Relationship and nature of income are each required only to be non-empty for
                ' every validated row.
                If sprMinorIncome_Sheet1.Cells(intRowIndex, 2).Text = "" Then
                    strError = "Income of specified persons : Please enter relationship such as father, spouse etc. in Row No. " & intRowIndex + 1 & " of Schedule SPI."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 22
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprMinorIncome"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
                If sprMinorIncome_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                    strError = "Income of specified persons : Please enter details such as house property, other sources etc. in Naure of Income in Row No. " & intRowIndex + 1 & " of Schedule SPI."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 22
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprMinorIncome"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
            End If

        Next intRowIndex
        ' Reset so the Other Sources sum starts fresh after the deduction total computed earlier.
        dTotal=0

        ' One pass both flags rows with no description and sums column 1 of every counted row.
        For aa = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            If sprOSOther_Sheet1.Cells(aa, 0).Text = "" Then

                strError = "Schedule OS:- Enter Source Discription in row No. " & aa + 1 & " .if not applicable then delete row."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 16
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprOSOther"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            ' Added outside the blank-description test, so flagged rows still count toward the
            ' total.
            dTotal = dTotal + Val(sprOSOther_Sheet1.Cells(aa, 1).Value)
        Next aa
        ' The grid total must equal txtOtherGrossIncome exactly. Example: rows of 12000 and 3000
        ' require 15000.
        If Not Val(txtOtherGrossIncome.Text) = dTotal Then
            strError = "Schedule OS:- Other Gross Sheet total should be equal to Total Gross."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 16
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtOtherGrossIncome"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If

        For intRowIndex = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' A counted row is recorded only when all four columns are blank. A row with any one
            ' column filled passes, even without a section code.
            If sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 0).Text = "" And sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 1).Text = "" And sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 2).Text = "" And sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "Income chargeable to Income tax at special rates SI : Please select the Section Code from the given list in Row No. " & intRowIndex + 1 & " of Schedule SI."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprIncChargebleIT3"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next intRowIndex
        ' Only a negative value is rejected; zero and blank pass.
        If Val(txtShareProfitFirm.Text) < 0 Then
            strError = "Schedule EI:Negative value not allow."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 22
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtShareProfitFirm"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1

        End If

        ' Tax payment rows use code 23. Each counted challan row needs a BSR code, a parseable
        ' deposit date and a serial number.
        For intRowIndex = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1

            ' Trim is applied only for the length test. Seven spaces therefore pass the blank test
            ' but fail on length; six digits also fail, while eight or more pass.
            If sprAdvanceTax_Sheet1.Cells(intRowIndex, 1).Text = "" Or Len(Trim(sprAdvanceTax_Sheet1.Cells(intRowIndex, 1).Text)) < 7 Then
                strError = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " & intRowIndex + 1 & " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            ' IsDate works on the displayed text, so the accepted date formats follow the current
            ' culture settings.
            If Not IsDate(sprAdvanceTax_Sheet1.Cells(intRowIndex, 2).Text) Then
                strError = "TAX PAYMENT :Please give the correct date of deposit in Row No. " & intRowIndex + 1 & " of Schedule IT. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprAdvanceTax_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "TAX PAYMENT : Please give the Serial No. of Challan in Row No. " & intRowIndex + 1 & " of Schedule IT. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If

        Next intRowIndex
        ' Form 16 rows need an employer name in column 1.
        For intRowIndex = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            If sprTDS16_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "TDS On Salary (Form 16 Details) : Please give the name of employer in Row No. " & intRowIndex + 1 & " of Schedule TDS1. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprTDS16"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            ' A positive column 3 makes a non-zero column 2 compulsory. A zero or blank column 3
            ' leaves column 2 unchecked.
            If Val(sprTDS16_Sheet1.Cells(intRowIndex, 3).Value) > 0 Then
                If Val(sprTDS16_Sheet1.Cells(intRowIndex, 2).Value) = 0 Then
                    strError = "TDS On Salary (Form 16 Details) : Please give the proper amount in Income Changable under the head of salary  in Row No. " & intRowIndex + 1 & " of Schedule TDS On Salary."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 23
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprTDS16"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
            End If
        Next intRowIndex
        ' Each counted Form 16A row needs a TAN in column 0 and a deductor name in column 1; only
        ' emptiness is tested.
        For intRowIndex = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            If sprTDS16A_Sheet1.Cells(intRowIndex, 0).Text = "" Then
                strError = "TDS On Income (Form 16A Details) : Please give the correct TAN in Row No. " & intRowIndex + 1 & " of Schedule TDS2. If not applicable leave the Table blank "
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprTDS16A_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "TDS On Income (Form 16A Details) : Please give the Name of Deductor in Row No. " & intRowIndex + 1 & " of Schedule TDS2. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprTDS16A"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            ' A certificate number of 1 to 7 characters is recorded. A blank number and one of 8
            ' or more characters both pass.
            If Len(sprTDS16A_Sheet1.Cells(intRowIndex, 2).Text) >= 1 And Len(sprTDS16A_Sheet1.Cells(intRowIndex, 2).Text) <= 7 Then
                strError = "TDS On Income (Form 16A Details) : Please give the Certificate No 8 digite in Row No. " & intRowIndex + 1 & " of Schedule TDS2. If not available Just put Double OO before the 6-digit number."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprTDS16A"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If

            ' Column 8 must not be negative; zero passes.
            If Val(sprTDS16A_Sheet1.Cells(intRowIndex, 8).Value) < 0 Then
                strError = "TDS On Income (Form 16A Details) : Negative Amount not allow in Row No. " & intRowIndex + 1 & " of Schedule TDS2. If not applicable leave the Table blank "
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 23
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprTDS16A"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If

        Next intRowIndex
        ' Each counted Chapter VI-A row is matched by its exact section text. 80G compares column
        ' 2 with the eligible donations total, while 80IA and 80IB compare column 1 with fixed
        ' cells of their schedules. Code 20 is used, and any other section text is not
        ' cross-checked here.
        For intRowIndex = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intRowIndex, 0).Text = "80G" Then
                If Not Val(sprDeduction_Sheet1.Cells(intRowIndex, 2).Value) = Val(txtTotalElgDonation.Text) Then
                    strError = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 20
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprDeduction"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
            End If
            ' 80IA looks at schedule cell (4,2) and 80IB at (12,2), both against the deduction
            ' grid's column 1.
            If sprDeduction_Sheet1.Cells(intRowIndex, 0).Text = "80IA" Then
                If Not Val(sprDeduction_Sheet1.Cells(intRowIndex, 1).Value) = Val(sprSch80IA_Sheet1.Cells(4, 2).Value) Then
                    strError = "Schedule 80IA : Deduction 80IA Amount in Chalp-VIA and Schedule 80IA is not matching. Please check whether you have given 80IA Details or not"
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 20
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprDeduction"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
            End If
            If sprDeduction_Sheet1.Cells(intRowIndex, 0).Text = "80IB" Then
                If Not Val(sprDeduction_Sheet1.Cells(intRowIndex, 1).Value) = Val(sprSch80IB_Sheet1.Cells(12, 2).Value) Then
                    strError = "Schedule 80IB : Deduction 80IB Amount in Chalp-VIA and Schedule 80IB is not matching. Please check whether you have given 80IB Details or not"
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 20
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprDeduction"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
            End If

        Next intRowIndex

        ' Declared once and reassigned at the top of each pass, so every row is judged on its own
        ' date text.
        Dim strDtFiling As String
        ' Examines a fixed block of rows 0 to 7 of the CFL grid rather than the non-empty count. A
        ' row with a positive amount in column 9 needs its filing date in column 1.
        For intRowIndex = 0 To 7
            strDtFiling = ""
            strDtFiling = sprBfCfLosses_Sheet1.Cells(intRowIndex, 1).Text
            ' Both conditions are needed: a date without an amount, or an amount of 0 or less,
            ' passes.
            If Val(sprBfCfLosses_Sheet1.Cells(intRowIndex, 9).Value) > 0 And strDtFiling = "" Then

                strError = "Schedule CFL:Give date of filing in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 18
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprBfCfLosses"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next intRowIndex
        ' Donee grids 80G A to D are checked the same way over columns 0 to 5 with code 19. Every
        ' counted row needs all six cells filled, and each blank cell gives its own row.
        For intRowIndex = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            If spr80GA_Sheet1.Cells(intRowIndex, 0).Text = "" Then
                strError = "Schedule 80G A: Enter Name of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GA_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "Schedule 80G A: Enter Address of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1

            End If
            If spr80GA_Sheet1.Cells(intRowIndex, 2).Text = "" Then
                strError = "Schedule 80G A: Enter City/town/District of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GA_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "Schedule 80G A: Enter State of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GA_Sheet1.Cells(intRowIndex, 4).Text = "" Then
                strError = "Schedule 80G A: Enter State of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GA_Sheet1.Cells(intRowIndex, 5).Text = "" Then
                strError = "Schedule 80G A: Enter PAN in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next intRowIndex
        ' Same six-column rule for the second donee grid.
        For intRowIndex = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            If spr80GB_Sheet1.Cells(intRowIndex, 0).Text = "" Then
                strError = "Schedule 80G B: Enter Name of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GB_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "Schedule 80G B: Enter Address of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GB_Sheet1.Cells(intRowIndex, 2).Text = "" Then
                strError = "Schedule 80G B: Enter City/town/District of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GB_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "Schedule 80G B: Enter State of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GB_Sheet1.Cells(intRowIndex, 4).Text = "" Then
                strError = "Schedule 80G B: Enter Pincode of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GB_Sheet1.Cells(intRowIndex, 5).Text = "" Then
                strError = "Schedule 80G B: Enter PAN in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next intRowIndex
        ' Same six-column rule for the third donee grid.
        For intRowIndex = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            If spr80GC_Sheet1.Cells(intRowIndex, 0).Text = "" Then
                strError = "Schedule 80G C: Enter Name of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GC"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GC_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "Schedule 80G C: Enter Address of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GC"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GC_Sheet1.Cells(intRowIndex, 2).Text = "" Then
                strError = "Schedule 80G C: Enter City/Town/District of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GC"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GC_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "Schedule 80G C: Enter State of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GC"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GC_Sheet1.Cells(intRowIndex, 4).Text = "" Then
                strError = "Schedule 80G C: Enter Pincode of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GC"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GC_Sheet1.Cells(intRowIndex, 5).Text = "" Then
                strError = "Schedule 80G C: Enter PAN in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GC"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next intRowIndex
        ' Same six-column rule for the fourth donee grid.
        For intRowIndex = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            If spr80GD_Sheet1.Cells(intRowIndex, 0).Text = "" Then
                strError = "Schedule 80G D: Enter Name of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GD_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "Schedule 80G D: Enter Address of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GD_Sheet1.Cells(intRowIndex, 2).Text = "" Then
                strError = "Schedule 80G D: Enter City/Town/District of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GD_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "Schedule 80G D: Enter State of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GD_Sheet1.Cells(intRowIndex, 4).Text = "" Then
                strError = "Schedule 80G D: Enter Pincode of Donee in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If spr80GD_Sheet1.Cells(intRowIndex, 5).Text = "" Then
                strError = "Schedule 80G D: Enter PAN in Row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 19
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "spr80GD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next intRowIndex

        ' Second pass over the TCS, TDS and advance-tax totals compared above, this time quoting
        ' the amounts. Any mismatch there shows up here too, giving two rows per mismatch.
        If Not Val(txtTCSPaid.Text) = Val(txtTotalTCS.Text) Then
            strError = "Schedule TCS: Please check TCS Amount in Part B-TTI " & Val(txtTCSPaid.Text).ToString() & " and Schedule TCS " & Val(txtTotalTCS.Text).ToString()
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtTCSPaid"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' The TDS sum is built the same way as before: Form 16, Form 16A and seller TDS.
        If Not Val(txtTDSPaid.Text) = (Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)) Then
            strError = "Schedule TDS: Please check TDS Amount in Part B-TTI " & Val(txtTDSPaid.Text).ToString() & " and Schedule TDS " & (Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)).ToString()
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtTDSPaid"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Again, Not applies to the whole comparison, not just to the first term.
        If Not Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) = Val(txtTotalAdvanceTax.Text) Then
            strError = "Schedule IT: Please check Advance Tax and SA-Tax Details."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtAdvTaxPaid"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Capital gains deduction rows use code 15. Section, amount and the date of the new asset
        ' are required, and the row numbers in these messages are zero-based.
        For intRowIndex = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            If sprCGDeduct_Sheet1.Cells(intRowIndex, 0).Text = "" Then
                strError = "Schedule CG2: Please Select Section in deduction Info row No." & intRowIndex
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 15
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCGDeduct"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprCGDeduct_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "Schedule CG2: Please enter Amount of Deduction in deduction Info row No." & intRowIndex
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 15
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCGDeduct"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprCGDeduct_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "Schedule CG2: Please enter Date of new Assets in deduction Info row No." & intRowIndex
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 15
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprCGDeduct"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next intRowIndex
        ' Partner firm rows use code 22. A blank PAN gets only the blank-PAN row. A filled PAN is
        ' recorded when ValidatePAN rejects it and its fourth character is not F.
        For intRowIndex = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount() - 1
            If sprSchIFPartenerDetail_Sheet1.Cells(intRowIndex, 0).Text = "" Then
                strError = "Schedule IF: Please enter Name of the firm in Schedule IF row No." & intRowIndex + 1
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchIFPartenerDetail_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "Schedule IF: Please enter PAN of the firm in Schedule IF row No." & intRowIndex + 1
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchIFPartenerDetail_Sheet1.Cells(intRowIndex, 1).Text <> "" Then
                If Not ValidatePAN(sprSchIFPartenerDetail_Sheet1.Cells(intRowIndex, 1).Text) And Mid(sprSchIFPartenerDetail_Sheet1.Cells(intRowIndex, 1).Text, 4, 1) <> "F" Then
                    strError = "Schedule IF : Invalid PAN in Row No " & (intRowIndex + 1).ToString() & ". PAN format should be First 5 Alphabets, next 4 digits, then 1 Alphabet.4th character must be 'F'."
                    sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 22
                    sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchIFPartenerDetail"
                    WriteErrorFile(iColumnCount, strError)
                    iColumnCount += 1
                End If
            End If
            ' Percentage share, share amount and capital balance are each required only to be
            ' non-empty.
            If sprSchIFPartenerDetail_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "Schedule IF: Please enter percentage share in profit of the firm in Schedule IF row No." & intRowIndex + 1
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchIFPartenerDetail_Sheet1.Cells(intRowIndex, 4).Text = "" Then
                strError = "Schedule IF: Please enter amount of share in profit in Schedule IF row No." & intRowIndex + 1
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchIFPartenerDetail_Sheet1.Cells(intRowIndex, 5).Text = "" Then
                strError = "Schedule IF: Please enter Capital Balance as on 31st March in the firm in Schedule IF row No." & intRowIndex + 1
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 22
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchIFPartenerDetail"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next
        ' A positive tax payable with a zero gross total income is recorded under code 6.
        If Val(txtGrossTotalIncome.Text) = 0 And Val(txtTaxPayable.Text) > 0 Then
            strError = "Tax computation has been disclosed but Gross Total Income is nil"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 6
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtGrossTotalIncome"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Any positive tax payable is recorded, under code 7, through the same path as a failed
        ' check.
        If Val(txtTaxPayable.Text) > 0 Then
            strError = "Return showing Tax Payable."

            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 7
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "txtTaxPayable"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Runs only when Form 16 rows exist. Their column 2 amounts are summed, and the Part B-TI
        ' salary must reach at least 90% of that sum.
        If sprTDS16_Sheet1.NonEmptyRowCount > 0 Then
            ' Declared Long, so each addition of a Val result is rounded back to a whole number on
            ' assignment under Option Strict Off.
            Dim dblTdsFrmSa As Long = 0
            For intRowIndex = 0 To sprTDS16_Sheet1.NonEmptyRowCount() - 1
                dblTdsFrmSa = dblTdsFrmSa + Val(sprTDS16_Sheet1.Cells(intRowIndex, 2).Value)
            Next intRowIndex
            ' The floor is the sum minus 10% of it, rounded with Math.Round, whose default rounds
            ' halves to even. Example: a total of 500000 gives a floor of 450000, so a salary of
            ' 440000 is recorded. A total of 12345 gives 1234.5, which rounds to 1234, so the
            ' floor is 11111.
            If Val(txtSalIncome.Text) < dblTdsFrmSa - Round((dblTdsFrmSa * 0.1), 0) Then
                strError = "Amount of salary disclosed in ""Income details/Part BTI"" (" & txtSalIncome.Text & ") is less than 90% of Salary reported in Schedule TDS1. (" & dblTdsFrmSa.ToString() & ") . Note : If you have imported TDS from 26AS then in 26AS it is the Amount Paid and Not the Income Chargeable under head salary for this user are requested to give Income Chargeable under the head Salary as per Form 16 received from employer in Schedule TDS1 - TDS On Salary (Form 16 Details)."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 14
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = ""
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
                ' After the row is recorded, and only with a positive salary and exactly one Form
                ' 16 row, the user is offered the chance to copy the Part B-TI salary into that
                ' row. Accepting changes the data but not the row already recorded in this run.
                If Val(txtSalIncome.Text) > 0 And sprTDS16_Sheet1.NonEmptyRowCount = 1 Then
                    ' MsgBox blocks until the user answers, so validation pauses mid-run; only Yes
                    ' changes the grid.
                    If MsgBox(strError & " .Do you want to put Salary Income in Schedule Salary TDS 'Income chargeable under the head Salaries'", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Writes the numeric salary into column 2 of the only Form 16 row, the
                        ' same column summed above.
                        sprTDS16_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
                    End If
                End If
            End If
        End If
        ' FSI rows use code 24 and need an income head in column 3.
        For intRowIndex = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount() - 1
            If sprITR2SchdFSI_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "Please select Income head in Schedule FSI Row No. " & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 24
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchdFSI"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next
        ' And binds tighter than Or, so this reads as: FSI empty while TR has rows, or FSI has
        ' rows while TR is empty. Both empty or both filled passes.
        If sprITR2SchdFSI_Sheet1.NonEmptyRowCount() = 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchdFSI_Sheet1.NonEmptyRowCount() > 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount() = 0 Then
            strError = "FSI: If details of Schedule FSI is present then please provide details of Schedule TR or Vice-versa"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 24
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchdFSI"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' When cboYNOutsideIndia reads Yes, at least one of the seven FA tables must have a row.
        ' Code 25 and an empty control name are used.
        If cboYNOutsideIndia.Text = "Yes" And sprSchITR2FAA_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAB_Sheet1.NonEmptyRowCount() = 0 And sprITR2SchFAC_Sheet1.NonEmptyRowCount() = 0 And sprITR2SchFAD_Sheet1.NonEmptyRowCount() = 0 And sprITR2SchFAE_Sheet1.NonEmptyRowCount() = 0 And sprITR2SchFAF_Sheet1.NonEmptyRowCount() = 0 And sprITR2SchFAG_Sheet1.NonEmptyRowCount() = 0 Then
            strError = "Please enter any one table in Schedule FA"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = ""
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Each FA table is checked row by row over its own list of required columns, and columns
        ' not listed are not tested. Table A requires columns 1 to 7, 11 and 12.
        For intRowIndex = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount() - 1
            If sprSchITR2FAA_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "SCHEDULE FA A: Enter the Country Code in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(intRowIndex, 2).Text = "" Then
                strError = "SCHEDULE FA A: Enter the Bank Name in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "SCHEDULE FA A: Enter the Address of Bank in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(intRowIndex, 4).Text = "" Then
                strError = "SCHEDULE FA A: Enter the Name mentioned in the account in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(intRowIndex, 5).Text = "" Then
                strError = "SCHEDULE FA A: Please select status from drop-down in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(intRowIndex, 6).Text = "" Then
                strError = "SCHEDULE FA A: Please enter the Account Number in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(intRowIndex, 7).Text = "" Then
                strError = "SCHEDULE FA A: Please enter Account Opening Date in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(intRowIndex, 11).Text = "" Then
                strError = "SCHEDULE FA A: Please enter the schedule where offered in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(intRowIndex, 12).Text = "" Then
                strError = "SCHEDULE FA A: Please enter the item number of schedule in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If

        Next
        ' Table B requires columns 1, 3, 4, 5, 6, 9, 11 and 12.
        For intRowIndex = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount() - 1
            If sprITR2SchFAB_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "SCHEDULE FA B: Enter the Country Code in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "SCHEDULE FA B: Please enter the Name of the Entity in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(intRowIndex, 4).Text = "" Then
                strError = "SCHEDULE FA B: Please enter the Address of the Entity in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(intRowIndex, 5).Text = "" Then
                strError = "SCHEDULE FA B: Please enter the nature of interest in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(intRowIndex, 6).Text = "" Then
                strError = "SCHEDULE FA B: Please enter Holding Date in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(intRowIndex, 9).Text = "" Then
                strError = "SCHEDULE FA B: Please enter Nature of Income in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(intRowIndex, 11).Text = "" Then
                strError = "SCHEDULE FA B: Please enter the Schedule where offered in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(intRowIndex, 12).Text = "" Then
                strError = "SCHEDULE FA B: Please enter Item number of schedule in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next
        ' Table C requires columns 1, 3, 4, 7, 9 and 10.
        For intRowIndex = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount() - 1
            If sprITR2SchFAC_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "SCHEDULE FA C: Enter the Country Code in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "SCHEDULE FA C: Please select Ownership from drop-down in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(intRowIndex, 4).Text = "" Then
                strError = "SCHEDULE FA C: Please enter Date of acquisition in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(intRowIndex, 7).Text = "" Then
                strError = "SCHEDULE FA C: Please enter the Nature of Income in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(intRowIndex, 9).Text = "" Then
                strError = "SCHEDULE FA C: Please enter the Schedule where offered in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(intRowIndex, 10).Text = "" Then
                strError = "SCHEDULE FA C: Please enter Item number of schedule in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next
        ' Table D requires columns 1, 2, 3, 4, 7, 9 and 10.
        For intRowIndex = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount() - 1
            If sprITR2SchFAD_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "SCHEDULE FA D: Enter the Country Code in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(intRowIndex, 2).Text = "" Then
                strError = "SCHEDULE FA D: Please enter the Nature of Asset in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "SCHEDULE FA D: Please select Ownership from drop-down in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(intRowIndex, 4).Text = "" Then
                strError = "SCHEDULE FA D: Please enter Date of acquisition in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(intRowIndex, 7).Text = "" Then
                strError = "SCHEDULE FA D: Please enter the Nature of Income in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(intRowIndex, 9).Text = "" Then
                strError = "SCHEDULE FA D: Please enter the Schedule where offered in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(intRowIndex, 10).Text = "" Then
                strError = "SCHEDULE FA D: Please enter Item number of schedule in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next
        ' Table E requires columns 1, 2, 3, 5, 8 and 9; column 0 is not checked.
        For intRowIndex = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount() - 1
            If sprITR2SchFAE_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "SCHEDULE FA E: Please enter the Address of the Institution in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(intRowIndex, 2).Text = "" Then
                strError = "SCHEDULE FA E: Please enter the Name of the account holder in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "SCHEDULE FA E: Please enter the Account Number in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(intRowIndex, 5).Text = "" Then
                strError = "SCHEDULE FA E: Please select an option from drop-down in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(intRowIndex, 8).Text = "" Then
                strError = "SCHEDULE FA E: Please enter the Schedule where offered in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(intRowIndex, 9).Text = "" Then
                strError = "SCHEDULE FA E: Please enter Item number of schedule in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next
        ' Table F requires columns 1 to 11, 14 and 15.
        For intRowIndex = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount() - 1
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "SCHEDULE FA F: Enter the Country Code in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 2).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Name of the trust in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the address of the trust in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 4).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Name of other trustees in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 5).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the address of other trustees in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 6).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Name of Settlor in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 7).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the address of Settlor in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 8).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Name of Beneficiaries in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 9).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the address of Beneficiaries in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 10).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Date since position held in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 11).Text = "" Then
                strError = "SCHEDULE FA F: Please select an option from drop-down in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 14).Text = "" Then
                strError = "SCHEDULE FA F: Please enter the Schedule where offered in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(intRowIndex, 15).Text = "" Then
                strError = "SCHEDULE FA F: Please enter Item number of schedule in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next
        ' Table G requires columns 1, 2, 3, 5, 6, 8 and 9.
        For intRowIndex = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount() - 1
            If sprITR2SchFAG_Sheet1.Cells(intRowIndex, 1).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the Country Code in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(intRowIndex, 2).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the name of person in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(intRowIndex, 3).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the address of person in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(intRowIndex, 5).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the Nature of income in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(intRowIndex, 6).Text = "" Then
                strError = "SCHEDULE FA G: PPlease select an option from drop-down in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(intRowIndex, 8).Text = "" Then
                strError = "SCHEDULE FA G: Please enter the Schedule where offered in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(intRowIndex, 9).Text = "" Then
                strError = "SCHEDULE FA G: Please enter Item number of schedule in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 25
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next
        ' BP exempt-income descriptions use code 10. A blank description, or one longer than 50
        ' characters, is recorded, one row per offending line.
        For intRowIndex = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            If sprBP1_Sheet1.Cells(intRowIndex, 0).Text = "" Or Len(sprBP1_Sheet1.Cells(intRowIndex, 0).Text) > 50 Then
                strError = "SCHEDULE BP: Please enter Any Other exempt Income/Description upto 50 Character in row No." & (intRowIndex + 1).ToString()
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 10
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprBP1"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If

        Next intRowIndex
        ' Profit and loss rows use code 3. A positive P&L figure in cell (31,6) with a zero
        ' balance sheet total in (23,6) is recorded once.
        If Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) = 0 And Val(sprPLAccount_Sheet1.Cells(31, 6).Value) > 0 Then
            strError = "You have entered Profit && Loss a/c but Balance Sheet not filled."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 3
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Each P&L detail grid is summed into dTotal and compared with a fixed P&L cell: details 1
        ' with (5,6), details 2 with (24,6), details 3 with (110,6) and details 4 with (112,6).
        ' Any difference records one row.
        dTotal=0
        ' Sums column 1 of every counted row; a blank amount adds 0.
        For intRowIndex = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            dTotal = dTotal + Val(sprPLDetails1_Sheet1.Cells(intRowIndex, 1).Value)
        Next intRowIndex
        'Profit & Loss Schedule
        If Not Val(sprPLAccount_Sheet1.Cells(5, 6).Value) = dTotal Then
            strError = "Profit && Loss a/c : Please enter details in Other operating revenues"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 3
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Reset so the second detail grid's sum stands alone.
        dTotal=0
        For intRowIndex = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            dTotal = dTotal + Val(sprPLDetails2_Sheet1.Cells(intRowIndex, 1).Value)
        Next intRowIndex
        If Not Val(sprPLAccount_Sheet1.Cells(24, 6).Value) = dTotal Then
            strError = "Profit && Loss a/c : Please enter details in Any other income (specify nature and amount)"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 3
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Reset again before the other-expenses grid.
        dTotal=0
        For intRowIndex = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            dTotal = dTotal + Val(sprPLDetails3_Sheet1.Cells(intRowIndex, 1).Value)
        Next intRowIndex
        If Not Val(sprPLAccount_Sheet1.Cells(110, 6).Value) = dTotal Then

            strError = "Profit && Loss a/c : Please enter details in Other expenses (specify nature and amount )"
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 3
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' The bad-debts grid is validated and summed in one loop. Each counted row needs a PAN of
        ' exactly 10 characters in column 0, and its column 1 amount is added to the total.
        dTotal=0
        For intRowIndex = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            ' Only the length is checked; ValidatePAN is not applied. The message carries no row
            ' number, so several bad rows give identical messages.
            If Not Len(sprPLDetails4_Sheet1.Cells(intRowIndex, 0).Text) = 10 Then
                strError = "Profit && Loss a/c : Please enter PAN in Bad debts."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 3
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLAccount"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            dTotal = dTotal + Val(sprPLDetails4_Sheet1.Cells(intRowIndex, 1).Value)
        Next intRowIndex
        ' Compared after the loop, so every bad-debt amount has been added before the test.
        If Not Val(sprPLAccount_Sheet1.Cells(112, 6).Value) = dTotal Then

            strError = "Profit && Loss a/c : Please enter details in Bad debts."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 3
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If

        'With in Schedule
        If Val(sprSchBP_Sheet1.Cells(12, 5).Value) > 0 And sprBP1_Sheet1.NonEmptyRowCount() = 0 Then
            ' A positive cell (12,5) in Schedule BP demands at least one row in the exempt-income
            ' description grid.
            strError = "Schedule BP : Please enter details in Any Other exempt Income ."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 10
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchBA"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' BP profit before tax must equal P&L cells (124,6) and (136,6) added together. Example:
        ' 80000 and 0 require 80000 in BP cell (1,5).
        If Not Val(sprSchBP_Sheet1.Cells(1, 5).Value) = (Val(sprPLAccount_Sheet1.Cells(124, 6).Value) + Val(sprPLAccount_Sheet1.Cells(136, 6).Value)) Then
            strError = "Schedule BP:Sr. No 1 Profit before Tax as per P&L a/c=" & Val(sprSchBP_Sheet1.Cells(1, 5).Value).ToString() & "  should be equal to  Part A-P&L:(item 45 or item 53d)=" & (Val(sprPLAccount_Sheet1.Cells(136, 6).Value) + Val(sprPLAccount_Sheet1.Cells(124, 6).Value)).ToString()

            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 10
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Depreciation debited in BP (22,5) must equal P&L (123,6).
        If Not Val(sprSchBP_Sheet1.Cells(22, 5).Value) = Val(sprPLAccount_Sheet1.Cells(123, 6).Value) Then
            strError = "Schedule BP:Sr. No 11  Depreciation dedited to P&l a/c=" & Val(sprSchBP_Sheet1.Cells(22, 5).Value).ToString() & "  should be equal to, Part-A P&L Account: Sr. No 44=" & Val(sprPLAccount_Sheet1.Cells(123, 6).Value).ToString()

            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 10
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLAccount"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' Allowable depreciation in BP (24,5) must equal Schedule DEP cell (17,2).
        If Not Val(sprSchBP_Sheet1.Cells(24, 5).Value) = Val(sprDEP_Sheet1.Cells(17, 2).Value) Then
            strError = "Schedule BP:Sr. No.12(i)-Depreciation allowable u/s 32(1)(ii)=" & Val(sprSchBP_Sheet1.Cells(24, 5).Value).ToString() & "  should be equal to, Schedule DEP: Sr. No 6=" & Val(sprDEP_Sheet1.Cells(17, 2).Value).ToString()

            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 10
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSchBP"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1

        End If
        ' BP rows 28 to 32 and row 42 are each compared with a fixed Part OI cell in column 4,
        ' rows 33, 44, 54, 62, 78 and 55 in that order. These rows use code 4.
        If Not Val(sprSchBP_Sheet1.Cells(28, 5).Value) = Val(sprOI_Sheet1.Cells(33, 4).Value) Then
            strError = "Schedule BP:Sr. No 14-Amount Debited to P&L,to extended disallowable u/s(36)=" & Val(sprSchBP_Sheet1.Cells(28, 5).Value).ToString() & "  should be equal to, Sr. No 6r of Part-OI=" & Val(sprOI_Sheet1.Cells(33, 4).Value).ToString()

            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprOI"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(sprSchBP_Sheet1.Cells(29, 5).Value) = Val(sprOI_Sheet1.Cells(44, 4).Value) Then
            strError = "Schedule BP:Sr. No15-Amount Debited to P&L,to extended disallowable u/s(37)=" & Val(sprSchBP_Sheet1.Cells(29, 5).Value).ToString() & " , should be equal to, Sr. No 7j of Part-OI=" & Val(sprOI_Sheet1.Cells(44, 4).Value).ToString()

            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprOI"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(sprSchBP_Sheet1.Cells(30, 5).Value) = Val(sprOI_Sheet1.Cells(54, 4).Value) Then
            strError = "Schedule BP:Sr. No16-Amount Debited to P&L,to extended disallowable u/s(40)=" & Val(sprSchBP_Sheet1.Cells(30, 5).Value).ToString() & ", should be equal to, Sr. No 8Ai of Part-OI)=" & Val(sprOI_Sheet1.Cells(54, 4).Value).ToString()

            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprOI"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(sprSchBP_Sheet1.Cells(31, 5).Value) = Val(sprOI_Sheet1.Cells(62, 4).Value) Then
            strError = "Schedule BP:Sr. No17-Amount Debited to P&L,to extended disallowable u/s(40A)=" & Val(sprSchBP_Sheet1.Cells(31, 5).Value).ToString() & ", should be equal to, Sr. No 9f of Part-OI)=" & Val(sprOI_Sheet1.Cells(62, 4).Value).ToString()

            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprOI"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(sprSchBP_Sheet1.Cells(32, 5).Value) = Val(sprOI_Sheet1.Cells(78, 4).Value) Then
            strError = "Schedule BP:Sr. No18-Amount Debited to P&L,to extended disallowable u/s(43B)=" & Val(sprSchBP_Sheet1.Cells(32, 5).Value).ToString() & " should be equal to, Sr. No11g of Part-OI=" & Val(sprOI_Sheet1.Cells(78, 4).Value).ToString()

            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprOI"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        If Not Val(sprSchBP_Sheet1.Cells(42, 5).Value) = Val(sprOI_Sheet1.Cells(55, 4).Value) Then
            strError = "Schedule BP:Point No 28-Any amount disallowed u/s 40 in any preceding previous year=" & Val(sprSchBP_Sheet1.Cells(42, 5).Value).ToString() & " should be equal to, Point 8B of Part-OI)=" & Val(sprOI_Sheet1.Cells(55, 4).Value).ToString()

            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 4
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprOI"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' P&L detail descriptions that are blank or longer than 50 characters are recorded; the
        ' message carries no row number.
        For intRowIndex = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails1_Sheet1.Cells(intRowIndex, 0).Text = "" Or Len(sprPLDetails1_Sheet1.Cells(intRowIndex, 0).Text) > 50 Then
                strError = "Profit and Loss a/c :-Please enter other Operating Revenues details upto 50 Character."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 3
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLDetails1"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If

        Next intRowIndex
        For intRowIndex = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails2_Sheet1.Cells(intRowIndex, 0).Text = "" Or Len(sprPLDetails2_Sheet1.Cells(intRowIndex, 0).Text) > 50 Then
                strError = "Profit and Loss a/c :-Please enter Any other Income details upto 50 Character."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 3
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLDetails2"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If

        Next intRowIndex
        For intRowIndex = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails3_Sheet1.Cells(intRowIndex, 0).Text = "" Or Len(sprPLDetails3_Sheet1.Cells(intRowIndex, 0).Text) > 50 Then
                strError = "Profit and Loss a/c :-Please enter Other Expenses Details upto 50 Character."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 3
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLDetails3"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            ' A blank description with a zero amount has already been recorded by the
            ' blank-description check above, so such a line gives the same message twice.
            If sprPLDetails3_Sheet1.Cells(intRowIndex, 0).Text = "" And Val(sprPLDetails3_Sheet1.Cells(intRowIndex, 1).Value) = 0 Then
                strError = "Profit and Loss a/c :-Please enter Other Expenses Details upto 50 Character."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 3
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLDetails3"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
            ' Negative other-expense amounts are rejected; zero passes.
            If Val(sprPLDetails3_Sheet1.Cells(intRowIndex, 1).Value) < 0 Then
                strError = "Profit and Loss a/c :-Please enter only Positive Amount in Other Expenses ."
                sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 3
                sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprPLDetails3"
                WriteErrorFile(iColumnCount, strError)
                iColumnCount += 1
            End If
        Next intRowIndex

        ' Capital gains on depreciable assets in STCG cell (56,4) must equal Schedule DCG cell
        ' (17,2); code 13.
        If Not Val(sprSTCG_Sheet1.Cells(56, 4).Value) = Val(sprDCG_Sheet1.Cells(17, 2).Value) Then
            strError = "STCG on depreciable assets at Schedule CG is different with the amount at Schedule DCG ."
            sprValidation_Sheet1.Cells(iColumnCount, 0).Tag = 13
            sprValidation_Sheet1.Cells(iColumnCount, 1).Tag = "sprSTCG"
            WriteErrorFile(iColumnCount, strError)
            iColumnCount += 1
        End If
        ' The outcome comes from the grid itself, not from the counter: a run counts as failed
        ' only when the validation grid has at least one non-empty row.
        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then
            bError = False
        End If
        ' Button 0 with nothing recorded: the user gets a confirmation and ComputationDetails
        ' runs.
        If bError = True And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            Call ComputationDetails()
        ElseIf bError = False And intButton = 1 Then
            MsgBox("XML file Generated in " & filePath & " but Error found During Validation.", vbCritical)
            TabControl1.SelectTab(27)
        ElseIf bError = True And intButton = 1 Then
            Call SchemaValidation("4", filePath)
            ' A positive tax payable selects a critical message asking the user to confirm payment
            ' details; otherwise an informational message is shown.
            If Val(txtTaxPayable.Text) > 0 Then
                MsgBox("XML File is a valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & vbCrLf & "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical)
            Else
                MsgBox("XML File Genarated is a Valid XML File." & vbCrLf & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", vbInformation)
            End If
            ' Runs after either message.
            ComputationDetails()
            ' Calls the acknowledgement click handler directly, with Nothing for both sender and
            ' event arguments, so that handler must not depend on them.
            PicNonEReturnAckno_Click(Nothing,   Nothing)
        Else
            TabControl1.SelectTab(27)
        End If


    End Sub
End Class
