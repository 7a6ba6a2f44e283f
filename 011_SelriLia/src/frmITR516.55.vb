' Checks the data entered in the form's text boxes, combo boxes and FarPoint Spread sheets against
' filing rules and cross-totals, and reports each failed rule as a row in an error-report sheet.
' CheckXMLFileForValidation is the only routine here. It clears the report, then runs a long fixed
' sequence of independent checks. On each failure it passes the running counter cntError and a
' message to WriteErrorFile, and stores a small number and a control or sheet name in the Tags of
' that report row's first two cells. No check stops the run early, so findings appear in the order
' the checks are written. At the end, a non-empty report marks the data as not validated, and
' intButton chooses which message box, tab switch and follow-up calls (ComputationDetails,
' SchemaValidation, PicNonEReturnAckno_Click) come next.
Imports System.IO
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intButton picks the closing action. The messages show that 0 is a validation-only run and 1
    ''' follows writing an XML file to the form-level filePath. Only the pairs (valid, 0), (invalid,
    ''' 1) and (valid, 1) have their own branches. Every other combination, including invalid with 0
    ''' or any other intButton value, reaches the final Else, which only switches tabs. The method
    ''' returns nothing; callers see the result only through the report sheet and the message boxes.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal intButton As Int16)

        ' Holds the message text for the current finding. It is overwritten before every
        ' WriteErrorFile call, so it never carries text from one check into the next.
        Dim s As String
        ' Starts True and is set False only by the report-sheet row count test after all checks.
        ' Nothing in the individual checks changes it directly.
        Dim blnValidated As Boolean = True
        ' The index of the next free report row. Every finding uses the same value for its Tags
        ' and its WriteErrorFile call and only then increments it. This keeps each message and its
        ' two Tags on one row, and findings fill rows 0, 1, 2 and on without gaps.
        Dim cntError As Integer
        ' Scratch accumulator shared by several unrelated totals (P&L detail sheets, Chapter VI-A
        ' deductions). Each use resets it to 0 first, so a value from an earlier section cannot
        ' leak into a later comparison.
        Dim TotalInterest As Double

        ' Empties the report sheet from row 0, column 0 before any check runs. Without this,
        ' findings from a previous run would remain and count toward the final non-empty test.
        sprErrorReport_Sheet1.ClearRange(0, 0, sprErrorReport_Sheet1.RowCount - 1, sprErrorReport_Sheet1.ColumnCount - 1, True)
        ' The report is given 50 rows on every run, whatever was there before. Each finding writes
        ' to the row numbered by cntError.
        sprErrorReport_Sheet1.RowCount = 50
        ' Findings are numbered from the first report row. Resetting here, rather than relying on
        ' the declaration, makes that explicit.
        cntError = 0
        '**** Personal Information Validation ************
        If txtPAN.Text = "" Then
            ' Only an empty PAN box is caught here. Format is not checked for the assessee PAN,
            ' unlike the representative PAN below, which goes through ValidatePAN.
            s = "PERSONAL INFORMATION :Check the PAN of Assessee."
            WriteErrorFile(cntError, s)
            ' Column 0 of the report row gets a small integer and column 1 gets the name of the
            ' control or sheet the finding is about. These Tags ride with the message on the same
            ' row.
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtPAN"
            cntError = cntError + 1
        End If

        ' IsDate accepts any text that VB can parse as a date. A masked box left with only its
        ' literal characters, or an impossible day such as 31 in a 30-day month, fails and is
        ' reported.
        If Not IsDate(mskDOB.Text) Then
            s = "PERSONAL INFORMATION : Invalid Date of Formation."
            WriteErrorFile(cntError, s)
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "mskDOB"
            cntError = cntError + 1
        End If

        ' The Status combo is compared as plain text, so only an empty selection fails. Any typed
        ' text that is not in the list passes this check.
        If cboStatus.Text = "" Then
            s = "PERSONAL INFORMATION : Select Status of PAN."
            WriteErrorFile(cntError, s)
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "cboStatus"
            cntError = cntError + 1
        End If
        'Add Code for If SubStatus is Limited Liability partner
        If cboSubStatus.Text = "Limited Liability Partner" Then
            ' Runs only when the sub-status text is exactly "Limited Liability Partner". A blank
            ' LLPIN fails both this test and the length test that follows, so it adds two report
            ' rows with the same message.
            If txtLLPIN.Text = "" Then
                s = "PERSONAL INFORMATION : Please enter 8 digit Limited Liability Partnership Identification Number (LLPIN) Issued by MCA If applicable."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtLLPIN"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' Len counts every character, so "1234567" (7) or "123456789" (9) is reported, while
            ' any 8-character value passes whatever characters it contains.
            If Len(txtLLPIN.Text) <> 8 Then
                s = "PERSONAL INFORMATION : Please enter 8 digit Limited Liability Partnership Identification Number (LLPIN) Issued by MCA If applicable."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtLLPIN"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        End If
        ' A Firm or AOP/BOI status needs a sub-status. Other statuses are not checked. The Tag
        ' points back at cboStatus rather than the sub-status box.
        If (cboStatus.Text = "Firm" Or cboStatus.Text = "AOP/BOI") And cboSubStatus.Text = "" Then
            s = "PERSONAL INFORMATION : Select Sub Status ."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "cboStatus"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
            ' This zero is overwritten before TotalInterest is next read, because the P&L section
            ' resets it again before summing.
            TotalInterest = 0
        End If
        '*******************Partner/Member/AOP Information Added on 12022017 **********
        Dim rows As Integer
        Dim cols As Integer
        ' Holds the PAN, or the name when the PAN is blank, of the member row being compared
        ' against later rows in the duplicate search.
        Dim strName As String
        ' Holds the date-of-filing text of a carried-forward-loss row during the CFL check near
        ' the end of the method.
        Dim tx As String
        ' Sum of column 10 across all partner rows. It is declared here and filled once, so it
        ' starts at 0 for each call.
        Dim Total As Double
        ' Inner index shared by the duplicate-member search and the co-owner and tenant lookups in
        ' the house-property section.
        Dim k As Integer
        ' NonEmptyRowCount - 1 gives the last row that holds data. An empty partner sheet makes
        ' this 0 To -1, so the loop body is skipped and Total stays 0.
        For rows = 0 To sprMemberInfo_Sheet1.NonEmptyRowCount - 1
            ' The row number in this message is the zero-based loop index, so the first partner is
            ' reported as Sr. No 0, unlike later messages that add 1.
            If sprMemberInfo_Sheet1.Cells(rows, 2).Text = "" Then
                s = "PartA_GEN2 (PartnerOrMemberInfo):Please give the Town / City of partner/member in Sr. No " & rows & " of PartnerOrMemberInfo."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprMemberInfo_Sheet1.Cells(rows, 3).Text = "" Then
                s = "PartA_GEN2 (PartnerOrMemberInfo):Please give the State of partner/member in Sr. No " & rows & " of PartnerOrMemberInfo."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' Exactly six characters are required. "560001" passes, "56001" (5) and "5600011" (7)
            ' fail, and a blank cell fails because its length is 0.
            If Len(sprMemberInfo_Sheet1.Cells(rows, 4).Text) <> 6 Then
                s = "PartA_GEN2 (PartnerOrMemberInfo):Please give the pincode of partner/member in Sr. No " & rows & " of PartnerOrMemberInfo."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' Column 8 holds the partner's status. An empty cell here is reported, and the same
            ' cell is checked again in the second partner pass further down.
            If sprMemberInfo_Sheet1.Cells(rows, 8).Text = "" Then
                s = "PartA_GEN2 (PartnerOrMemberInfo):Status of partner/member as par PAN in Sr. No " & rows & " of PartnerOrMemberInfo."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' Only a status of exactly "LLP" requires column 7. Its length is not checked, only
            ' that it is not blank.
            If sprMemberInfo_Sheet1.Cells(rows, 8).Text = "LLP" And sprMemberInfo_Sheet1.Cells(rows, 7).Text = "" Then
                s = "PERSONAL INFORMATION : Please enter 8 digit Limited Liability Partnership Identification Number (LLPIN) Issued by MCA."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' Val reads the leading number from the cell value, so a non-numeric cell adds 0. With
            ' rows 40000 and 60000 the total is 100000.
            Total = Total + Val(sprMemberInfo_Sheet1.Cells(rows, 10).Value)
        Next
        ' The partner total must equal the remuneration box exactly. For example, rows totalling
        ' 100000 against a box reading "100000" pass, while "99999.5" is reported.
        If Total <> Val(txtTotalRenumeration.Text) Then
            s = "PERSONAL INFORMATION : Partner/Member total should be same as Sheet total."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        ' Duplicate search. Each row is compared only with the rows after it, so every pair is
        ' visited once. Three rows sharing one PAN give the pairs (0,1), (0,2) and (1,2): three
        ' report rows.
        strName = ""
        For rows = 0 To sprMemberInfo_Sheet1.NonEmptyRowCount - 1
            strName = sprMemberInfo_Sheet1.Cells(rows, 6).Text
            If strName <> "" Then
                ' Starts at rows + 1, so a row is never compared with itself. On the last row the
                ' range is empty and nothing is compared.
                For k = rows + 1 To sprMemberInfo_Sheet1.NonEmptyRowCount - 1
                    If strName = sprMemberInfo_Sheet1.Cells(k, 6).Text Then
                        s = "Partner/Member Information : Duplicate PAN found in Partner's Sheet."
                        sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                        sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                        WriteErrorFile(cntError, s)
                        cntError = cntError + 1
                    End If
                Next k
            Else
                ' A row with no PAN in column 6 falls back to comparing its name in column 0. The
                ' later rows are compared by name whatever their own PAN holds, so two blank-PAN
                ' rows with the same name are reported as duplicates.
                strName = sprMemberInfo_Sheet1.Cells(rows, 0).Text
                For k = rows + 1 To sprMemberInfo_Sheet1.NonEmptyRowCount - 1
                    If strName = sprMemberInfo_Sheet1.Cells(k, 0).Text Then
                        s = "Partner/Member Information : Duplicate Name found in Partner's Sheet."
                        sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                        sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                        WriteErrorFile(cntError, s)
                        cntError = cntError + 1
                    End If
                Next k
            End If
        Next

        ' The address block below checks each box only for emptiness. Length and content are not
        ' examined.
        If txtAddress1.Text = "" Then
            s = "PERSONAL INFORMATION : Flat / Door / Block number are mandatory."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtAddress1"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If txtAddress4.Text = "" Then
            s = "PERSONAL INFORMATION : Area / Locality are mandatory."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtAddress4"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If txtCity.Text = "" Then
            s = "PERSONAL INFORMATION : Enter City / Town. Should not be left blank"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtCity"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If cboCountry.Text = "" Then
            s = "PERSONAL INFORMATION : Enter Country Name Should not be left blank"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "cboCountry"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        If cboState.Text = "" Then
            s = "PERSONAL INFORMATION : Select the State from the list provided. NRI can select Other from the list."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "cboState"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' A PIN shorter than six characters is reported. Six or more passes, which lets the NRI
        ' value 999999 mentioned in the message through.
        If Len(txtPIN.Text) < 6 Then
            s = "PERSONAL INFORMATION : Enter 6 digit pincode. (NRI can enter 999999)."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtPIN"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Only emptiness is tested. The message asks for a correct e-mail ID, but its form is not
        ' checked here.
        If txtEmail1.Text = "" Then
            s = "PERSONAL INFORMATION :Email-ID is compulsory.(Provide correct e-Mail ID)"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtEmail1"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' The mobile number is tested for emptiness only. Its length or digits are not checked.
        If txtMobileNo1.Text = "" Then
            s = "PERSONAL INFORMATION :Enter Mobile No.(Can not be left blank)"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtMobileNo1"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Walks the Chapter VI-A deduction rows looking for the one labelled exactly "80G". Other
        ' section codes are skipped, and if no row says "80G", no comparison happens.
        For rows = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(rows, 0).Text = "80G" Then
                ' The 80G row's amount in column 2 is compared with the eligible-donation total
                ' from Schedule 80G. The cell's raw Value is compared without Val, unlike most
                ' other checks.
                If sprDeduction_Sheet1.Cells(rows, 2).Value <> Val(txtTotalElgDonation.Text) Then
                    s = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprDeduction"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
            End If
        Next
        '********************* Filing status tab *********************
        If txtAssDesignation.Text = "" Then
            ' The Filing Status block follows, with the ward and residential status required as
            ' non-empty text.
            s = "FILING STATUS :Enter appropriate Income Tax Ward "
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtAssDesignation"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If cboResStatus.Text = "" Then
            s = "FILING STATUS :Select Residential Status "
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "cboResStatus"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If


        ' The representative's details are required only while the Yes option button is checked.
        ' Otherwise these three checks are skipped entirely.
        If rdoYes.Checked = True Then
            If txtReprName.Text = "" Then
                s = "FILING STATUS : Name of representative should not be blank."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtReprName"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If txtReprAddress.Text = "" Then
                s = "FILING STATUS : Address of representative should not be blank"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtReprAddress"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' A blank representative PAN is allowed. Only non-blank text that ValidatePAN rejects
            ' is reported, because both conditions must hold.
            If ValidatePAN(mskReprPAN.Text) = False And mskReprPAN.Text <> "" Then
                s = "FILING STATUS : Check the PAN of Representative."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "mskReprPAN"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        End If
        '**************** Balance Sheet Tab *********************
        If Val(sprBalanceSheet_Sheet1.Cells(33, 7).Value) <> Val(sprBalanceSheet_Sheet1.Cells(121, 7).Value) Then
            ' Compares two Balance Sheet cells that the message labels Sources of Funds and
            ' Application of Funds. Both values are formatted into the text, so 150000 against
            ' 149000 reads "...Source of Fund= 150000 ... Application Of Funds= 149000". This
            ' entry sets no Tags.
            s = "Balance Sheet: Source of Fund= " + Val(sprBalanceSheet_Sheet1.Cells(33, 7).Value).ToString + " should be equal to Total Application Of Funds= " + Val(sprBalanceSheet_Sheet1.Cells(121, 7).Value).ToString
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '***********************
        If sprBusinessActivity_Sheet1.NonEmptyRowCount = 0 Then
            ' An empty business-activity sheet gives exactly one finding. Only when it has rows
            ' are the per-row code and trade-name checks run.
            s = "Part A General Info : Fill the Nature of Business Details (Code, Description and Trade Name)."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprBusinessActivity"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        Else
            ' Row numbers in these messages are one-based (rows + 1), so the first sheet row reads
            ' "Sr. No 1".
            For rows = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
                ' A code must be exactly four characters long. "0101" passes, "101" fails, and a
                ' blank cell fails with length 0.
                If Len(sprBusinessActivity_Sheet1.Cells(rows, 0).Text) <> 4 Then
                    s = "Part A General Info : Select proper code from list in Sr. No " & rows + 1 & " of Nature of business"
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprBusinessActivity"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
                If sprBusinessActivity_Sheet1.Cells(rows, 1).Text = "" Then
                    s = "Part A General Info : Provide the Trade Name in Sr. No " & rows + 1 & " of Nature of business"
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprBusinessActivity"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
            Next
        End If
        '***************** Bank Account Details Validation **************
        If txtIFSC.Text = "" Or Len(txtIFSC.Text) <> 11 Then
            ' An IFSC must be exactly 11 characters. The blank test is covered by the length test
            ' too, since Len("") is 0.
            s = "REFUND : Enter 11 digit IFSC Code of Bank. "
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtIFSC"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Mid returns the fifth character. "ABCD0123456" passes. A fifth character other than "0"
        ' fails, and a value shorter than five characters makes Mid return "", so a blank IFSC is
        ' reported by this check as well as the one above.
        If Mid(txtIFSC.Text, 5, 1) <> "0" Then
            s = "REFUND : Enter 11 digit IFSC Code of Bank with 5 character should be Zero. (Mandatory From AY 2014-15)"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtIFSC"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Account type must be chosen. This and the two IFSC checks run again in the bank section
        ' after Verification, so one bad value produces two report rows.
        If cboAccType.Text = "" Then
            s = "REFUND : Tick the Type of Account Saving / Current (Mandatory in Refund cases)"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "cboAccType"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '****************Validation check as par ITR-1 & ITR-2 Excel Sheet ******************

        For rows = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            ' Schedule BA rows get the same fifth-character IFSC rule as the main bank account,
            ' reported with one-based row numbers.
            If Mid(sprSchBA_Sheet1.Cells(rows, 0).Text, 5, 1) <> "0" Then
                s = "Please Provide IFSC in Schedule BA Row No. " + (rows + 1).ToString
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchBA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' Bank name, account number and account type (columns 1 to 3) are each required for
            ' every Schedule BA row that holds data.
            If sprSchBA_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Please Provide Bank Name in Schedule BA Row No. " + (rows + 1).ToString
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchBA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSchBA_Sheet1.Cells(rows, 2).Text = "" Then
                s = "Please Provide A/c No in Schedule BA Row No. " + (rows + 1).ToString
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchBA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSchBA_Sheet1.Cells(rows, 3).Text = "" Then
                s = "Please Provide Bank Account Type in Schedule BA Row No. " + (rows + 1).ToString
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchBA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '** Audit Information 
        If cboAccountant.Text = "Yes" Then
            ' All six audit details are required only when cboAccountant reads exactly "Yes". Both
            ' dates are checked with IsDate, and the other four fields for emptiness.
            If Not IsDate(mskFurnishingDate.Text) Then
                s = "Please Provide Date of furnishing of the audit Report"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "mskFurnishingDate"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If Not IsDate(mskDateofAuditReport1.Text) Then
                s = "Please Provide Date of report of the Audit"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "mskDateofAuditReport1"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If txtAuditorName.Text = "" Then
                s = "Please Provide Name of Auditor"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtAuditorName"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If txtAuditorMembershipNo.Text = "" Then
                s = "Please Provide Auditor Member Ship No."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtAuditorMembershipNo"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If txtAuditorNameProprietorshipFirm.Text = "" Then
                s = "Please Provide Auditor Firm Name."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtAuditorNameProprietorshipFirm"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If mskAuditorPAN.Text = "" Then
                s = "Please Provide PAN of the auditor (proprietorship/ firm)."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "mskAuditorPAN"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If

        ElseIf cboAccountant.Text = "No" And txtAuditorName.Text <> "" Then
            ' The reverse case: accounts marked not audited but with an auditor name entered. Any
            ' other accountant text, including blank, runs neither branch.
            s = "AUDIT INFORMATION : You have entered Auditor Name and Account have been audited by an Accountant selected No."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "cboAccountant"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Each listed other-audit row needs both its section (column 0) and its date (column 1).
        ' The date is checked only for emptiness here, not with IsDate.
        For rows = 0 To sprAuditSec_Sheet1.NonEmptyRowCount - 1
            If sprAuditSec_Sheet1.Cells(rows, 0).Text = "" Then
                s = "If liable to furnish other audit report, mention section furnishing the audit report."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprAuditSec"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprAuditSec_Sheet1.Cells(rows, 1).Text = "" Then
                s = "If liable to furnish other audit report, mention date furnishing the audit report."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprAuditSec"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next

        ' Every Schedule OS row must name a country in column 0. The message tells the user to
        ' delete unneeded rows, since any row with data is checked.
        For rows = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            If sprOS2_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Please select Country Name in Schedule OS.Ifnot applicable then Right click on sheet to Delete Row."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 16
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprOS2"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        ' Columns 0 to 3 of each change-in-partners row are checked one by one with the same
        ' message. A row with all four blank adds four identical report rows.
        For rows = 0 To sprManagingCompany_Sheet1.NonEmptyRowCount - 1
            If sprManagingCompany_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Whether there was any change during the previous year in the partners/members of the firm/AOP/BOI Fill all details in row."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprManagingCompany"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprManagingCompany_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Whether there was any change during the previous year in the partners/members of the firm/AOP/BOI Fill all details in row."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprManagingCompany"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprManagingCompany_Sheet1.Cells(rows, 2).Text = "" Then
                s = "Whether there was any change during the previous year in the partners/members of the firm/AOP/BOI Fill all details in row."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprManagingCompany"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprManagingCompany_Sheet1.Cells(rows, 3).Text = "" Then
                s = "Whether there was any change during the previous year in the partners/members of the firm/AOP/BOI Fill all details in row."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprManagingCompany"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        ' Second pass over the partner sheet with one-based row numbers. City, state and status
        ' were already checked above, so a blank city, for example, appears twice: once as Sr. No
        ' 0 and once as Member 1.
        For rows = 0 To sprMemberInfo_Sheet1.NonEmptyRowCount - 1
            If sprMemberInfo_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Particulars of persons who were partners/ members:- Name of the Member " & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprMemberInfo_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Particulars of persons who were partners/ members:- Address Detail of the Member " & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprMemberInfo_Sheet1.Cells(rows, 2).Text = "" Then
                s = "Particulars of persons who were partners/ members:- City of the Member " & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprMemberInfo_Sheet1.Cells(rows, 3).Text = "" Then
                s = "Particulars of persons who were partners/ members:- State of the Member " & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprMemberInfo_Sheet1.Cells(rows, 4).Text = "" Then
                s = "Particulars of persons who were partners/ members:- PIN Code of the Member " & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprMemberInfo_Sheet1.Cells(rows, 8).Text = "" Then
                s = "Particulars of persons who were partners/ members:- Status of the Member " & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprMemberInfo"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '************ Capital Gain *************
        If Val(sprSTCG_Sheet1.Cells(50, 4).Value) <> Val(sprDCG_Sheet1.Cells(17, 2).Value) Then
            ' Compares one cell of the capital-gains sheet with one cell of the DCG sheet. Val
            ' makes a blank cell read as zero on either side, so two blank cells pass.
            s = "STCG on depreciable assets at Schedule CG is different with the amount at Schedule DCG ."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 13
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSTCG"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '************* Expense tab  - P&L Account Details
        TotalInterest = 0
        ' Sums column 1 of the first P&L detail sheet. With rows 1200 and 300 the total is 1500,
        ' and the P&L cell checked next must also read 1500.
        For rows = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            TotalInterest = TotalInterest + Val(sprPLDetails1_Sheet1.Cells(rows, 1).Value)
        Next
        ' The P&L cell must equal the sum of its detail rows. With no detail rows the sum is 0, so
        ' any nonzero value in the cell is reported.
        If Val(sprPLAccount_Sheet1.Cells(5, 7).Value) <> TotalInterest Then
            s = "Profit & Loss a/c :- Provide details of Other Operation Revenues"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 3
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprPLAccount"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        For rows = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            ' A description must be present and at most 50 characters long. Exactly 50 passes, 51
            ' fails.
            If sprPLDetails1_Sheet1.Cells(rows, 0).Text = "" Or Len(sprPLDetails1_Sheet1.Cells(rows, 0).Text) > 50 Then
                s = "Profit & Loss a/c :- Enter Other Operation Revenues upto 50 character."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 3
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprPLAccount"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        ' Reset before summing the second detail sheet, so the first sheet's total does not add
        ' into this one.
        TotalInterest = 0
        For rows = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            TotalInterest = TotalInterest + Val(sprPLDetails2_Sheet1.Cells(rows, 1).Value)
        Next
        ' Same rule as above, for a different P&L cell matched against the second detail sheet.
        If Val(sprPLAccount_Sheet1.Cells(25, 7).Value) <> TotalInterest Then
            s = "Profit & Loss a/c :-Provide details of Any other income (specify nature and amount)"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 3
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprPLAccount"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        For rows = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails2_Sheet1.Cells(rows, 0).Text = "" Or Len(sprPLDetails2_Sheet1.Cells(rows, 0).Text) > 50 Then
                s = "Profit & Loss a/c :- Any other income (specify nature and amount) upto 50 character."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 3
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprPLAccount"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        ' Salary to partners is compared with the remuneration total only when the P&L value is
        ' positive. A zero or negative P&L value skips the check whatever the partner total holds.
        If Val(sprPLAccount_Sheet1.Cells(111, 7).Value) <> Val(txtTotalRenumeration.Text) And Val(sprPLAccount_Sheet1.Cells(111, 7).Value) > 0 Then
            s = "Profit & Loss A/c :-Point No 38. Salary/Remuneration to Partners Rs. " + Val(sprPLAccount_Sheet1.Cells(111, 7).Value).ToString + "  should be equal to col.(8) of Partner’s Sheet of Part A-Gen Rs. " + Val(txtTotalRenumeration.Text).ToString
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtTotalRenumeration"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Reset again for the other-expenses detail sheet.
        TotalInterest = 0
        For rows = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            TotalInterest = TotalInterest + Val(sprPLDetails3_Sheet1.Cells(rows, 1).Value)
        Next
        ' The P&L other-expenses cell must equal the detail sum. The per-row checks that follow
        ' also forbid negative amounts, so the detail sum cannot be lowered by negative rows
        ' without being reported.
        If Val(sprPLAccount_Sheet1.Cells(113, 7).Value) <> TotalInterest Then
            s = "Profit & Loss a/c :-Provide details of Other expenses (specify nature and amount)"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 3
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprPLAccount"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        For rows = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails3_Sheet1.Cells(rows, 0).Text = "" Or Len(sprPLDetails3_Sheet1.Cells(rows, 0).Text) > 50 Then
                s = "Profit & Loss a/c :- Other expenses (specify nature and amount) upto 50 character."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 3
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprPLAccount"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' Each other-expense amount must be zero or positive. A row of -500 is reported even
            ' when the totals still agree.
            If Val(sprPLDetails3_Sheet1.Cells(rows, 1).Value) < 0 Then
                s = "Profit & Loss a/c :- Enter only positive amount in Other expenses."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 3
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprPLAccount"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        ' Bad-debt detail rows are summed and checked in the same loop.
        TotalInterest = 0
        For rows = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            TotalInterest = TotalInterest + Val(sprPLDetails4_Sheet1.Cells(rows, 1).Value)
            ' Column 0 holds an optional PAN. Blank is accepted, and anything longer than 10
            ' characters is reported.
            If Len(sprPLDetails4_Sheet1.Cells(rows, 0).Text) > 10 Then
                s = "Profit & Loss a/c :- If PAN available in case of Debts fund then Provide."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 3
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprPLAccount"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        ' Bad-debt total check. With detail rows 2000 and 3000, the P&L cell must read 5000.
        If Val(sprPLAccount_Sheet1.Cells(115, 7).Value) <> TotalInterest Then
            s = "Profit && Loss a/c : Please enter details in Bad debts."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 3
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprPLAccount"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        '******************** Part A -QD Validation *****************
        If sprGoodsTraded_Sheet1.NonEmptyRowCount > 20 Then
            ' Each quantitative-detail sheet may hold at most 20 data rows. 21 rows or more adds a
            ' report row here.
            s = "Quantitative Detail (a)  In the case of a trading concern :Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' The raw-material limit uses the same 20-row rule. Its Tag names the goods-traded sheet.
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 20 Then
            s = "Quantitative Detail (b)  In the case of a manufacturing concern (Raw Material ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' The finished-products limit also uses the 20-row rule and the goods-traded Tag.
        If sprFinishedProduct_Sheet1.NonEmptyRowCount > 20 Then
            s = "Quantitative Detail (b)  In the case of a manufacturing concern (Finished products/By-products ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Per-row checks for the trading sheet. Row numbers are one-based, and column 1 is the
        ' unit of measure.
        For rows = 0 To sprGoodsTraded_Sheet1.NonEmptyRowCount - 1
            ' A blank unit adds this entry and, from the second unit check in the same row,
            ' another one. So one blank unit gives two report rows.
            If sprGoodsTraded_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Quantitative Detail (a)  In the case of a trading concern :Please select the Unit of measurement in Sr. No " & rows + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprGoodsTraded"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' Item names may be up to 25 characters. A 26-character name is reported, and a blank
            ' name is not.
            If Len(sprGoodsTraded_Sheet1.Cells(rows, 0).Text) > 25 Then
                s = "Quantitative Detail (a)  In the case of a trading concern :Please enter Item Name upto 25 Character in Sr. No " & rows + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprGoodsTraded"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprGoodsTraded_Sheet1.Cells(rows, 1).Text = "" Then
                s = " Part A- QD:- Trading Concern (Measure of Unit). "
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprGoodsTraded"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        ' Subtracting 1 before comparing makes this fire only from 22 rows. At that size the
        ' earlier over-20 check has already added its own entry.
        If sprGoodsTraded_Sheet1.NonEmptyRowCount - 1 > 20 Then
            s = "Quantitative Detail (a)  In the case of a trading concern :Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' The raw-material sheet gets the same three checks as the trading sheet: two on a blank
        ' unit and one on a name over 25 characters.
        For rows = 0 To sprRawmaterial_Sheet1.NonEmptyRowCount - 1
            If sprRawmaterial_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Raw Material Detail (b)  In the case of a Raw Material Detail :Please select the Unit of measurement in Sr. No " & rows + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprRawmaterial"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If Len(sprRawmaterial_Sheet1.Cells(rows, 0).Text) > 25 Then
                s = "Quantitative Detail (b)  In the case of a Raw Material Detail :Please enter Item Name upto 25 Character in Sr. No " & rows + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprRawmaterial"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprRawmaterial_Sheet1.Cells(rows, 1).Text = "" Then
                s = " Part A- QD:- Raw materials (Measure of Unit). "
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprRawmaterial"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next

        ' Fires only from 22 rows, after the earlier over-20 check has already reported.
        If sprRawmaterial_Sheet1.NonEmptyRowCount - 1 > 20 Then
            s = "Quantitative Detail (b)  In the case of a manufacturing concern (Raw Material ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '' Error Checking
        For rows = 0 To sprFinishedProduct_Sheet1.NonEmptyRowCount - 1
            ' The finished-product sheet gets the same checks, so a blank unit here also yields
            ' two report rows.
            If sprFinishedProduct_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Finished Product Detail (b)  In the case of a Finished Product :Please select the Unit of measurement in Sr. No " & rows + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprFinishedProduct"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If Len(sprFinishedProduct_Sheet1.Cells(rows, 0).Text) > 25 Then
                s = "Quantitative Detail (b)  In the case of a Finished Product Detail :Please enter Item Name upto 25 Character in Sr. No " & rows + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprFinishedProdut"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprFinishedProduct_Sheet1.Cells(rows, 1).Text = "" Then
                s = " Part A- QD:- Finished Product (Measure of Unit). "
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprFinishedProduct"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next

        '' Error Checking
        If sprFinishedProduct_Sheet1.NonEmptyRowCount - 1 > 20 Then
            ' The third of the "minus one" limit checks, firing from 22 finished-product rows.
            s = "Quantitative Detail (b)  In the case of a manufacturing concern (Finished products/By-products ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Raw materials and finished products must be filled together or left empty together. Rows
        ' in one sheet with none in the other are reported by one of these two checks.
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 And sprFinishedProduct_Sheet1.NonEmptyRowCount = 0 Then
            s = "Part A-QD : As par DIT Schema if RawMaterial details enter then also give Finished Product details otherwise leave Blank both sheet."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        ' The opposite case: finished products entered without raw materials.
        If sprRawmaterial_Sheet1.NonEmptyRowCount = 0 And sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
            s = "Part A-QD : As par DIT Schema if Finished Product details enter then also give RawMaterial details otherwise leave Blank both sheet."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '********************** VERIFICATION TAB *******************
        If txtFullName.Text = "" Then
            ' The Verification block checks six fields. Five are tested for emptiness and the PAN
            ' is tested for content.
            s = "Verification:- Provide Name of Authorised Person Name."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtFullName"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        If txtFatherName.Text = "" Then
            s = "Verification:- Please give the Father Name in Verification."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtFatherName"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' The fourth character of the verification PAN must be "P", ignoring case through UCase.
        ' For "ABCPX1234Z" Mid returns "P" and it passes. A blank or short PAN fails because Mid
        ' returns "".
        If txtVerificationPAN.Text = "" Or UCase(Mid(txtVerificationPAN.Text, 4, 1)) <> "P" Then
            s = "VERIFICATION : Please enter the PAN in Verification."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtVerificationPAN"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If txtCapacity.Text = "" Then
            s = "VERIFICATION : Please enter the Capacity in Verification."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtCapacity"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        If txtFormPlace.Text = "" Then
            s = "VERIFICATION : Please enter the place in Verification."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtFormPlace"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Only an empty date field is reported. The date text is not parsed here.
        If mskFormDate.Text = "" Then
            s = "VERIFICATION : Please enter the date in Verification."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "mskFormDate"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' The number typed into the bank-count box must equal the Schedule BA row count plus one.
        ' With 2 rows in the schedule the box must read 3. "3 accounts" also passes, because Val
        ' reads the leading digits.
        If Val(txtNoofBankAcc.Text) <> Val(sprSchBA_Sheet1.NonEmptyRowCount + 1) Then
            s = "The details of Bank Accounts held during the year do not match the number of bank accounts reported."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchBA"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        ' Repeats the Schedule BA row checks above with an empty control Tag, so each failing cell
        ' gets two report rows with different Tags.
        For rows = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            If Mid(sprSchBA_Sheet1.Cells(rows, 0).Text, 5, 1) <> "0" Then
                s = "Please Provide IFSC in Schedule BA Row No. " + (rows + 1).ToString
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = ""
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSchBA_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Please Provide Bank Name in Schedule BA Row No. " + (rows + 1).ToString
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = ""
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSchBA_Sheet1.Cells(rows, 2).Text = "" Then
                s = "Please Provide A/c No in Schedule BA Row No. " + (rows + 1).ToString
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = ""
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSchBA_Sheet1.Cells(rows, 3).Text = "" Then
                s = "Please Provide Bank Account Type in Schedule BA Row No. " + (rows + 1).ToString
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = ""
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '**************************** 1 Bank Account Details Validation **************
        If txtBankName.Text = "" Then
            ' Bank name and account number are required unconditionally. The IFSC and account-type
            ' checks that follow repeat the earlier ones with a longer message.
            s = "REFUND : Please enter Bank Name (Mandatory in all cases)"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtBankName"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If txtBankAcNumber.Text = "" Then
            s = "REFUND : Please enter Bank Account Number (Mandatory in all cases)"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtBankAcNumber"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If txtIFSC.Text = "" Or Len(txtIFSC.Text) <> 11 Then
            s = "REFUND : Enter 11 digit IFSC Code of Bank. (Mandatory From AY 2014-15)"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtIFSC"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If Mid(txtIFSC.Text, 5, 1) <> "0" Then
            s = "REFUND : Enter 11 digit IFSC Code of Bank with 5 character should be Zero. (Mandatory From AY 2014-15)"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtIFSC"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If cboAccType.Text = "" Then
            s = "REFUND : Tick the Type of Account Saving / Current (Mandatory in Refund cases)"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "cboAccType"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '*********** Property income Schedule HOUSE Detail Validation *****************
        For cols = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1

            ' Columns from 1 up to the last non-empty column are examined, and column 0 is
            ' skipped. A column is checked only when row 18 holds a nonzero number, so a property
            ' column with zero or blank in that row is passed over entirely.
            If Val(sprHouseProperty_Sheet1.Cells(18, cols).Text) <> 0 Then
                ' Rows 0 to 3 of a property column hold address, city, state and pincode, each
                ' reported with the column number as given.
                If sprHouseProperty_Sheet1.Cells(0, cols).Text = "" Then
                    s = "Details of Income from House Property : Please give the Address of owner in Col No. " & cols & " of Schedule HP."
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 9
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
                If sprHouseProperty_Sheet1.Cells(1, cols).Text = "" Then
                    s = "Details of Income from House Property : Please give the Town / City of owner in Col No. " & cols & " of Schedule HP."
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 9
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
                If sprHouseProperty_Sheet1.Cells(2, cols).Text = "" Then
                    s = "Details of Income from House Property : Please select the State from the given list in Col No. " & cols & " of Schedule HP."
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 9
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
                ' The property pincode needs at least six characters. More than six passes, unlike
                ' the partner pincode, which must be exactly six.
                If Len(sprHouseProperty_Sheet1.Cells(3, cols).Text) < 6 Then
                    s = "Details of Income from House Property : Please give the Pincode in Col No. " & cols & " of Schedule HP."
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 9
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
                ' A property column whose row-4 cell equals "True" counts as co-owned. It then
                ' needs at least one co-owner row that refers to it.
                If sprHouseProperty_Sheet1.Cells(4, cols).Value = "True" Then

                    Dim blnCoOwner As Boolean = False
                    ' Searches the co-owner sheet for a row whose column 0 holds this property's
                    ' column number. Exit For stops at the first match, since one is enough.
                    For k = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        ' CDbl(cols.ToString) turns the loop column into a Double for comparison
                        ' with Val of the cell. For property column 2, a co-owner row reading "2"
                        ' matches.
                        If Val(sprITR2CoOwnerProp_Sheet1.Cells(k, 0).Value) = CDbl(cols.ToString) Then
                            blnCoOwner = True
                            Exit For
                        End If
                    Next
                    ' No co-owner row referred to this property, so one finding is added per
                    ' co-owned column without co-owners.
                    If Not blnCoOwner Then
                        s = "Details of Income from House Property : if Property is Co-Owned then provide details of Coowner in Col No. " & cols & " of Schedule HP."
                        sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 9
                        sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(cntError, s)
                        cntError = cntError + 1
                    End If
                End If
                ' Every checked property must have its type chosen. Only the exact text "Let Out"
                ' triggers the tenant lookup below.
                If sprHouseProperty_Sheet1.Cells(6, cols).Text = "" Then
                    s = "Details of Income from House Property : Please select the the type of Property (Let Out/Self-Occupied/Deemed let out) in Col No. " & cols & " of Schedule HP."
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 9
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
                If sprHouseProperty_Sheet1.Cells(6, cols).Text = "Let Out" Then
                    Dim blnTenant As Boolean = False
                    ' Same lookup as for co-owners, against the tenant sheet. The first tenant row
                    ' whose column 0 equals the property column number satisfies it.
                    For k = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(sprTenantDetails_Sheet1.Cells(k, 0).Value) = CDbl(cols.ToString) Then
                            blnTenant = True
                            Exit For
                        End If
                    Next
                    If Not blnTenant Then
                        s = "Details of Income from House Property : if Property is let out then provide details of Tenant in Col No. " & cols & " of Schedule HP."
                        sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 9
                        sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(cntError, s)
                        cntError = cntError + 1
                    End If
                End If
            End If

        Next
        '********************* HP Co-Owners ***************************
        For rows = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
            ' Each co-owner row needs a nonzero share in column 3. A blank cell counts as 0 and is
            ' reported. The row number shown is zero-based.
            If Val(sprITR2CoOwnerProp_Sheet1.Cells(rows, 3).Value) = 0 Then
                s = "Details of Income from House Property : Enter Percent of Co-owner in Row No. " & rows & " of Schedule HP."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 9
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprHouseProperty"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '********************
        For rows = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            ' BP description rows must be 1 to 50 characters long. Too long and blank each add an
            ' entry, with the same message.
            If Len(sprBP1_Sheet1.Cells(rows, 0).Text) > 50 Then
                s = "SCHEDULE BP: Please enter Any Other exempt Income/Description upto 50 Character in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprBP1"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If Len(sprBP1_Sheet1.Cells(rows, 0).Text) = 0 Then
                s = "SCHEDULE BP: Please enter Any Other exempt Income/Description upto 50 Character in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprBP1"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '******************************
        '******Part A-QD Schedule BP Validation **********
        If Val(sprSchBP_Sheet1.Cells(12, 5).Value) > 0 And sprBP1_Sheet1.NonEmptyRowCount = 0 Then
            ' A positive amount in this Schedule BP cell requires at least one description row in
            ' the BP1 sheet. A zero amount with no rows passes.
            s = "Schedule BP : Please enter details in Any Other exempt Income ."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchBP"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Profit before tax in Schedule BP must equal the sum of two P&L cells, which the message
        ' names item 46 and item 53d. With 80000 and 0 the BP cell must read 80000, and both sides
        ' are printed in the message.
        If Val(sprSchBP_Sheet1.Cells(1, 5).Value) <> Val(Val(sprPLAccount_Sheet1.Cells(131, 7).Value) + Val(sprPLAccount_Sheet1.Cells(143, 7).Value)) Then
            s = "Schedule BP:Sr. No 1 Profit before Tax as per P&L a/c=" + Val(sprSchBP_Sheet1.Cells(1, 5).Value).ToString + "  should be equal to  Part A-P&L:(item 46 or item 53d)=" + Val(Val(sprPLAccount_Sheet1.Cells(131, 7).Value) + Val(sprPLAccount_Sheet1.Cells(143, 7).Value)).ToString
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprPLAccount"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If


        ' Depreciation in Schedule BP must equal the P&L depreciation cell. Both values are
        ' printed so the user can see the gap.
        If Val(sprSchBP_Sheet1.Cells(22, 5).Value) <> Val(sprPLAccount_Sheet1.Cells(130, 7).Value) Then
            s = "Schedule BP:Sr. No 11  Depreciation dedited to P&l a/c=" + Val(sprSchBP_Sheet1.Cells(22, 5).Value).ToString + "  should be equal to, Part-A P&L Account: Sr. No 45=" + Val(sprPLAccount_Sheet1.Cells(130, 7).Value).ToString
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprPLAccount"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        ' Allowable depreciation in BP must equal the Schedule DEP total cell. Its Tag names the
        ' P&L sheet rather than DEP.
        If Val(sprSchBP_Sheet1.Cells(24, 5).Value) <> Val(sprDEP_Sheet1.Cells(17, 3).Value) Then
            s = "Schedule BP:Sr. No.12(i)-Depreciation allowable u/s 32(1)(ii)=" + Val(sprSchBP_Sheet1.Cells(24, 5).Value).ToString + "  should be equal to, Schedule DEP: Sr. No 6=" + Val(sprDEP_Sheet1.Cells(17, 3).Value).ToString
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprPLAccount"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Items 14 to 18 of Schedule BP are each matched against a fixed Part-OI cell. The section
        ' in each message (36, 37, 40, 40A, 43B) shows which pair it is.
        If Val(sprSchBP_Sheet1.Cells(28, 5).Value) <> Val(sprOI_Sheet1.Cells(34, 4).Value) Then
            s = "Schedule BP:Sr. No 14-Amount Debited to P&L,to extended disallowable u/s(36)=" + Val(sprSchBP_Sheet1.Cells(28, 5).Value).ToString + "  should be equal to, Sr. No 6r of Part-OI=" + Val(sprOI_Sheet1.Cells(34, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprOI"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(29, 5).Value) <> Val(sprOI_Sheet1.Cells(49, 4).Value) Then
            s = "Schedule BP:Sr. No 15-Amount Debited to P&L,to extended disallowable u/s(37)=" + Val(sprSchBP_Sheet1.Cells(29, 5).Value).ToString + " , should be equal to, Sr. No 7j of Part-OI=" + Val(sprOI_Sheet1.Cells(49, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprOI"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(30, 5).Value) <> Val(sprOI_Sheet1.Cells(59, 4).Value) Then
            s = "Schedule BP:Sr. No 16-Amount Debited to P&L,to extended disallowable u/s(40)=" + Val(sprSchBP_Sheet1.Cells(30, 5).Value).ToString + ", should be equal to, Sr. No 8Ai of Part-OI)=" + Val(sprOI_Sheet1.Cells(59, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprOI"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(31, 5).Value) <> Val(sprOI_Sheet1.Cells(67, 4).Value) Then
            s = "Schedule BP:Sr. No 17-Amount Debited to P&L,to extended disallowable u/s(40A)=" + Val(sprSchBP_Sheet1.Cells(31, 5).Value).ToString + ", should be equal to, Sr. No 9f of Part-OI)=" + Val(sprOI_Sheet1.Cells(67, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprOI"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(32, 5).Value) <> Val(sprOI_Sheet1.Cells(83, 4).Value) Then
            s = "Schedule BP:Sr. No18-Amount Debited to P&L,to extended disallowable u/s(43B)=" + Val(sprSchBP_Sheet1.Cells(32, 5).Value).ToString + " should be equal to, Sr. No11g of Part-OI=" + Val(sprOI_Sheet1.Cells(83, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprOI"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' The two amounts disallowed in earlier years (sections 40 and 43B) are matched against
        ' their Part-OI cells, in the same form as the items above.
        If Val(sprSchBP_Sheet1.Cells(43, 5).Value) <> Val(sprOI_Sheet1.Cells(60, 4).Value) Then
            s = "Schedule BP:Point No 29-Any amount disallowed u/s 40 in any preceding previous year=" + Val(sprSchBP_Sheet1.Cells(43, 5).Value).ToString + " should be equal to, Point 8B of Part-OI)=" + Val(sprOI_Sheet1.Cells(60, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprOI"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(44, 5).Value) <> Val(sprOI_Sheet1.Cells(75, 4).Value) Then
            s = "Schedule BP:Point No 30-Any amount disallowed u/s 43B in any preceding previous year=" + Val(sprSchBP_Sheet1.Cells(44, 5).Value).ToString + " should be equal to, Point 10g of Part-OI)=" + Val(sprOI_Sheet1.Cells(75, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprOI"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '*********************** Schedule DPM Validation *****************
        For cols = 1 To sprDPM_Sheet1.Columns.Count - 1
            ' Loops over every column of the sheet, not just the filled ones, so all blocks are
            ' checked. Depreciation at full rate in row 7 with a zero base in row 3 is reported,
            ' with the depreciation amount in the message.
            If Val(sprDPM_Sheet1.Cells(7, cols).Value) > 0 And Val(sprDPM_Sheet1.Cells(3, cols).Value) = 0 Then
                s = "SCHEDULE DPM : Sr. No 10. Depreciation on 6 @ full Rate is Rs." & Val(sprDPM_Sheet1.Cells(7, cols).Value).ToString + "  and Sr.No. 6 is Zero."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 11
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprDPM"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' Half-rate depreciation in row 8 needs a nonzero base in row 6. For example, row 8 =
            ' 1500 with row 6 blank is reported.
            If Val(sprDPM_Sheet1.Cells(8, cols).Value) > 0 And Val(sprDPM_Sheet1.Cells(6, cols).Value) = 0 Then
                s = "SCHEDULE DPM : Sr. No 11. Depreciation on 9 @ half Rate is Rs." & Val(sprDPM_Sheet1.Cells(8, cols).Value).ToString + "  and Sr.No. 9 is Zero."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 11
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprDPM"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        ' Schedule DOA gets the same two rate-versus-base rules as DPM, over all its columns.
        For cols = 1 To sprDOA_Sheet1.Columns.Count - 1
            If Val(sprDOA_Sheet1.Cells(7, cols).Value) > 0 And Val(sprDOA_Sheet1.Cells(3, cols).Value) = 0 Then
                s = "SCHEDULE DOA : Sr. No 10. Depreciation on 6 @ full Rate is Rs." & Val(sprDOA_Sheet1.Cells(7, cols).Value).ToString + "  and Sr.No. 6 is Zero."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 11
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprDOA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If Val(sprDOA_Sheet1.Cells(8, cols).Value) > 0 And Val(sprDOA_Sheet1.Cells(6, cols).Value) = 0 Then
                s = "SCHEDULE DOA : Sr. No 11. Depreciation on 9 @ half Rate is Rs." & Val(sprDOA_Sheet1.Cells(8, cols).Value).ToString + "  and Sr.No. 9 is Zero."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 11
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprDOA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '************** STCG Schedule Part A - 1D Deduction Section
        If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
            ' Each deduction row under STCG item 1d needs a section selected in column 0. The row
            ' is reported one-based.
            For rows = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                If sprSTCG1_Sheet1.Cells(rows, 0).Text = "" Then
                    s = "Schedule STCG:Please select section in row " & rows + 1 & " in 1d"
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 13
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSTCG1"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
            Next
        End If
        '**************** STCG Schedule Part A - 6e Deduction Section
        If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
            ' The same rule for STCG item 6e.
            For rows = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                If sprSTCG2_Sheet1.Cells(rows, 0).Text = "" Then
                    s = "Schedule STCG:Please select section in row " & rows + 1 & " in 6e"
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 13
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSTCG2"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
            Next
        End If
        '*******************************
        '******** LTCG Schedule Part A - 1D Deduction Section
        If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
            ' The same rule for the LTCG deduction rows under item 1d.
            For rows = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                If sprDeduct1_Sheet1.Cells(rows, 0).Text = "" Then
                    s = "Schedule LTCG:Please select section in row " & rows + 1 & " in 1d"
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 14
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprDeduct1"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
            Next
        End If
        '********** LTCG Schedule Part A - 7d Deduction Section
        If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
            ' The same rule for LTCG item 7d.
            For rows = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                If sprDeduct2_Sheet1.Cells(rows, 0).Text = "" Then
                    s = "Schedule LTCG:Please select section in row " & rows + 1 & " in 7d"
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 14
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprDeduct2"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
            Next
        End If
        '*******  STCG Schedule Part A - 8e 
        For rows = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
            ' Every DTAA row must have country name, country code, article and the certification
            ' flag in columns 0 to 3. The messages carry no row number, so several failing rows
            ' read alike.
            If sprSTCG4_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Schedule STCG: Please select Country Name in Point No.9"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSTCG4"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSTCG4_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Schedule STCG: Please select Country Code in Point No.9"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSTCG4"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSTCG4_Sheet1.Cells(rows, 2).Text = "" Then
                s = "Schedule STCG: Please enter DTAAarticle in Point No.9"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSTCG4"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSTCG4_Sheet1.Cells(rows, 3).Text = "" Then
                s = "Schedule STCG: Please enter TaxRescertifiedFlag in Point No.9"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSTCG4"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '*******************************
        '*********** LTCG Schedule Part A - 9 
        For rows = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
            ' The LTCG DTAA rows have the same four required columns as the STCG table above.
            If sprDeduct9_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Schedule LTCG: Please select Country Name in Point No.9"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprDeduct9"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprDeduct9_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Schedule LTCG: Please select Country Code in Point No.9"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprDeduct9"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprDeduct9_Sheet1.Cells(rows, 2).Text = "" Then
                s = "Schedule LTCG: Please enter DTAAarticle in Point No.9"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprDeduct9"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprDeduct9_Sheet1.Cells(rows, 3).Text = "" Then
                s = "Schedule LTCG: Please enter TaxRescertifiedFlag in Point No.9"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprDeduct9"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '***************************
        '*********** Business Reorganisation Schedule Part CG2 Deduction Section
        For rows = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            ' Section, amount and date of new asset (columns 0, 1 and 3) are required per
            ' deduction row. Column 2 is not checked.
            If sprCGDeduct_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Schedule CG2: Please Select Section in deduction Info row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 15
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprCGDeduct"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprCGDeduct_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Schedule CG2: Please enter Amount of Deduction in deduction Info row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 15
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprCGDeduct"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' The date is checked for emptiness only, not with IsDate.
            If sprCGDeduct_Sheet1.Cells(rows, 3).Text = "" Then
                s = "Schedule CG2: Please enter Date of new Assets in deduction Info row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 15
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprCGDeduct"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '****************************
        '************ Schedule CFL Part A-QD Validation
        If Val(sprSetoffBfLosses_Sheet1.Cells(4, 5).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value)) Then
            ' Four checks match rows 0, 2, 3 and 4 of the accrual sheet, each summed over columns
            ' 1 to 4, against BFLA rows 4, 6, 7 and 8 in column 5. For example, quarters 100, 200,
            ' 0 and 50 sum to 350, which the BFLA cell must equal. Row 1 of the accrual sheet
            ' takes part in none of them.
            s = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG@15 " + Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value)).ToString() + "should be equal to ,Schedule BFLA -STCG@15 " + Val(sprSetoffBfLosses_Sheet1.Cells(4, 5).Value).ToString()
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSetOffCY"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' The same quarter-sum rule for the applicable-rate STCG pair.
        If Val(sprSetoffBfLosses_Sheet1.Cells(6, 5).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value)) Then
            s = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG @ App " + Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value)).ToString() + "should be equal to ,Schedule BFLA -STCG@ App " + Val(sprSetoffBfLosses_Sheet1.Cells(6, 5).Value).ToString()
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSetOffCY"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' The same rule for the LTCG pair the message labels @10.
        If Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value)) Then
            s = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 10 " + Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value)).ToString() + "should be equal to ,Schedule BFLA -LTCG@10 " + Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value).ToString()
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSetOffCY"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' The same rule for the LTCG pair labelled @20. All four pairs are checked again after the
        ' negative-value scan below, so each mismatch gives two report rows.
        If Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value)) Then
            s = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 20 " + Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value)).ToString() + "should be equal to ,Schedule BFLA -LTCG@20 " + Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value).ToString()
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSetOffCY"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '************ Schedule 10A Validation ****************
        For rows = 0 To sprSch10A_Sheet1.NonEmptyRowCount - 1
            ' A positive amount in column 1 requires the assessment year in column 0. Blank or
            ' zero amounts are skipped. The raw cell Value is compared with 0 without Val.
            If sprSch10A_Sheet1.Cells(rows, 1).Value > 0 And sprSch10A_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Schedule 10A: Please enter Assessment year in row" & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 18
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSch10A"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '*************** Schedule 10AA Validation ****************
        For rows = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            ' The same rule for the Schedule 10AA sheet.
            If sprSch10AA_Sheet1.Cells(rows, 1).Value > 0 And sprSch10AA_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Schedule 10AA: Please enter Assessment year in row" & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 18
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSch10AA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '*********************80GA validation added on 22012017*****************

        'Add Schedule 80GA Validation
        For rows = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' Every donee row must fill columns 0 to 5: name, address, city, state, the column-4
            ' detail and PAN. Each blank cell is a separate finding.
            If spr80GA_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Schedule 80G A: Enter Name of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GA_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Schedule 80G A: Enter Address of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GA_Sheet1.Cells(rows, 2).Text = "" Then
                s = "Schedule 80G A: Enter City/town/District of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GA_Sheet1.Cells(rows, 3).Text = "" Then
                s = "Schedule 80G A: Enter State of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GA_Sheet1.Cells(rows, 4).Text = "" Then
                s = "Schedule 80G A: Enter State of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GA_Sheet1.Cells(rows, 5).Text = "" Then
                s = "Schedule 80G A: Enter PAN in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' The donee PAN is compared with the verification PAN as exact text, so case and
            ' spacing matter. When both are blank they compare equal and this is reported too,
            ' alongside the blank-PAN finding.
            If txtVerificationPAN.Text = spr80GA_Sheet1.Cells(rows, 5).Text Then
                s = "Schedule 80G A: Donee PAN should not be same as Assessee PAN" & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        'Add Schedule 80GB Validation
        For rows = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            ' Schedule 80G part B gets the same six required columns and the PAN comparison as
            ' part A.
            If spr80GB_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Schedule 80G B: Enter Name of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GB_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Schedule 80G B: Enter Address of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GB_Sheet1.Cells(rows, 2).Text = "" Then
                s = "Schedule 80G B: Enter City/town/District of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GB_Sheet1.Cells(rows, 3).Text = "" Then
                s = "Schedule 80G B: Enter State of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GB_Sheet1.Cells(rows, 4).Text = "" Then
                s = "Schedule 80G B: Enter Pincode of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GB_Sheet1.Cells(rows, 5).Text = "" Then
                s = "Schedule 80G B: Enter PAN in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' Same own-PAN comparison for part B. The row number is appended directly after "PAN".
            If txtVerificationPAN.Text = spr80GB_Sheet1.Cells(rows, 5).Text Then
                s = "Schedule 80G B: Donee PAN should not be same as Assessee PAN" & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        'Add Schedule 80GC Validation
        For rows = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            ' Part C uses the same column layout and rules.
            If spr80GC_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Schedule 80G C: Enter Name of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GC_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Schedule 80G C: Enter Address of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GC_Sheet1.Cells(rows, 2).Text = "" Then
                s = "Schedule 80G C: Enter City/Town/District of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GC_Sheet1.Cells(rows, 3).Text = "" Then
                s = "Schedule 80G C: Enter State of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GC_Sheet1.Cells(rows, 4).Text = "" Then
                s = "Schedule 80G C: Enter Pincode of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GC_Sheet1.Cells(rows, 5).Text = "" Then
                s = "Schedule 80G C: Enter PAN in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If txtVerificationPAN.Text = spr80GC_Sheet1.Cells(rows, 5).Text Then
                s = "Schedule 80G C: Donee PAN should not be same as Assessee PAN" & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        'Add Schedule 80GD Validation
        For rows = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            ' Part D, the last of the four donee sheets, uses the same rules.
            If spr80GD_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Schedule 80G D: Enter Name of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GD_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Schedule 80G D: Enter Address of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GD_Sheet1.Cells(rows, 2).Text = "" Then
                s = "Schedule 80G D: Enter City/Town/District of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GD_Sheet1.Cells(rows, 3).Text = "" Then
                s = "Schedule 80G D: Enter State of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GD_Sheet1.Cells(rows, 4).Text = "" Then
                s = "Schedule 80G D: Enter Pincode of Donee in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If spr80GD_Sheet1.Cells(rows, 5).Text = "" Then
                s = "Schedule 80G D: Enter PAN in Row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' Same own-PAN comparison for part D.
            If txtVerificationPAN.Text = spr80GD_Sheet1.Cells(rows, 5).Text Then
                s = "Schedule 80G D: Donee PAN should not be same as Assessee PAN" & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "spr80GD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '**********************************
        '*********** Schedule FSI Part A-QD Validation
        For rows = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
            ' Each Schedule FSI row must name an income head in column 3. Other columns are not
            ' checked here.
            If sprITR2SchdFSI_Sheet1.Cells(rows, 3).Text = "" Then
                s = "Please select Income head in Schedule FSI Row No. " + (rows + 1).ToString
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 24
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchdFSI"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '********** Schdule FA A ********************
        If cboYNOutsideIndia.Text = "Yes" And sprSchITR2FAA_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAB_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAC_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAD_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAE_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAF_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAG_Sheet1.NonEmptyRowCount = 0 Then
            ' Answering exactly "Yes" to assets outside India requires at least one of the seven
            ' FA tables to hold data. All seven empty gives this single finding with an empty
            ' control Tag.
            s = "Please enter any one table in Schedule FA"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = ""
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Per-row checks for FA table A. Columns 1 to 7, 11 and 12 are required, and columns 8 to
        ' 10 are not checked.
        For rows = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1
            If sprSchITR2FAA_Sheet1.Cells(rows, 1).Text = "" Then
                s = "SCHEDULE FA A: Enter the Country Code in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(rows, 2).Text = "" Then
                s = "SCHEDULE FA A: Enter the Bank Name in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(rows, 3).Text = "" Then
                s = "SCHEDULE FA A: Enter the Address of Bank in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(rows, 4).Text = "" Then
                s = "SCHEDULE FA A: Enter the Name mentioned in the account in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(rows, 5).Text = "" Then
                s = "SCHEDULE FA A: Please select status from drop-down in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(rows, 6).Text = "" Then
                s = "SCHEDULE FA A: Please enter the Account 25 in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(rows, 7).Text = "" Then
                s = "SCHEDULE FA A: Please enter Account Opening Date in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' Columns 11 and 12 hold where the income is offered and its item number. Every FA
            ' table requires this pair, at columns that differ from table to table.
            If sprSchITR2FAA_Sheet1.Cells(rows, 11).Text = "" Then
                s = "SCHEDULE FA A: Please enter the schedule where offered in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(rows, 12).Text = "" Then
                s = "SCHEDULE FA A: Please enter the item number of schedule in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '*************************************
        '********** Schdule FA B ********************
        For rows = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1
            ' FA table B requires columns 1, 3 to 6, 9, 11 and 12. Columns 2, 7, 8 and 10 are left
            ' unchecked.
            If sprITR2SchFAB_Sheet1.Cells(rows, 1).Text = "" Then
                s = "SCHEDULE FA B: Enter the Country Code in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(rows, 3).Text = "" Then
                s = "SCHEDULE FA B: Please enter the Name of the Entity in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(rows, 4).Text = "" Then
                s = "SCHEDULE FA B: Please enter the Address of the Entity in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(rows, 5).Text = "" Then
                s = "SCHEDULE FA B: Please enter the nature of interest in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(rows, 6).Text = "" Then
                s = "SCHEDULE FA B: Please enter Holding Date in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(rows, 9).Text = "" Then
                s = "SCHEDULE FA B: Please enter Nature of Income in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(rows, 11).Text = "" Then
                s = "SCHEDULE FA B: Please enter the Schedule where offered in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(rows, 12).Text = "" Then
                s = "SCHEDULE FA B: Please enter Item number of schedule in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '*************************************
        '********** Schdule FA C ********************
        For rows = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1
            ' FA table C requires columns 1, 3, 4, 7, 9 and 10.
            If sprITR2SchFAC_Sheet1.Cells(rows, 1).Text = "" Then
                s = "SCHEDULE FA C: Enter the Country Code in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(rows, 3).Text = "" Then
                s = "SCHEDULE FA C: Please select Ownership from drop-down in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(rows, 4).Text = "" Then
                s = "SCHEDULE FA C: Please enter Date of acquisition in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(rows, 7).Text = "" Then
                s = "SCHEDULE FA C: Please enter the Nature of Income in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(rows, 9).Text = "" Then
                s = "SCHEDULE FA C: Please enter the Schedule where offered in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(rows, 10).Text = "" Then
                s = "SCHEDULE FA C: Please enter Item number of schedule in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '*************************************
        '********** Schdule FA D ********************
        For rows = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1
            ' FA table D adds the asset nature in column 2 to table C's set: columns 1 to 4, 7, 9
            ' and 10.
            If sprITR2SchFAD_Sheet1.Cells(rows, 1).Text = "" Then
                s = "SCHEDULE FA D: Enter the Country Code in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(rows, 2).Text = "" Then
                s = "SCHEDULE FA D: Please enter the Nature of Asset in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(rows, 3).Text = "" Then
                s = "SCHEDULE FA D: Please select Ownership from drop-down in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(rows, 4).Text = "" Then
                s = "SCHEDULE FA D: Please enter Date of acquisition in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(rows, 7).Text = "" Then
                s = "SCHEDULE FA D: Please enter the Nature of Income in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(rows, 9).Text = "" Then
                s = "SCHEDULE FA D: Please enter the Schedule where offered in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(rows, 10).Text = "" Then
                s = "SCHEDULE FA D: Please enter Item number of schedule in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '*************************************
        '********** Schdule FA E********************
        For rows = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1
            ' FA table E has no country-code check. Columns 1 to 3, 5, 8 and 9 are required.
            If sprITR2SchFAE_Sheet1.Cells(rows, 1).Text = "" Then
                s = "SCHEDULE FA E: Please enter the Address of the Institution in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(rows, 2).Text = "" Then
                s = "SCHEDULE FA E: Please enter the Name of the account holder in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(rows, 3).Text = "" Then
                s = "SCHEDULE FA E: Please enter the Account Number in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(rows, 5).Text = "" Then
                s = "SCHEDULE FA E: Please select an option from drop-down in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(rows, 8).Text = "" Then
                s = "SCHEDULE FA E: Please enter the Schedule where offered in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(rows, 9).Text = "" Then
                s = "SCHEDULE FA E: Please enter Item number of schedule in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '*************************************
        '********** Schdule FA F********************
        For rows = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1
            ' FA table F is the widest, requiring columns 1 to 11, 14 and 15. Up to 13 findings
            ' can come from one row.
            If sprITR2SchFAF_Sheet1.Cells(rows, 1).Text = "" Then
                s = "SCHEDULE FA F: Enter the Country Code in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(rows, 2).Text = "" Then
                s = "SCHEDULE FA F: Please enter the Name of the trust in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(rows, 3).Text = "" Then
                s = "SCHEDULE FA F: Please enter the address of the trust in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(rows, 4).Text = "" Then
                s = "SCHEDULE FA F: Please enter the Name of other trustees in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(rows, 5).Text = "" Then
                s = "SCHEDULE FA F: Please enter the address of other trustees in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(rows, 6).Text = "" Then
                s = "SCHEDULE FA F: Please enter the Name of Settlor in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(rows, 7).Text = "" Then
                s = "SCHEDULE FA F: Please enter the address of Settlor in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(rows, 8).Text = "" Then
                s = "SCHEDULE FA F: Please enter the Name of Beneficiaries in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(rows, 9).Text = "" Then
                s = "SCHEDULE FA F: Please enter the address of Beneficiaries in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(rows, 10).Text = "" Then
                s = "SCHEDULE FA F: Please enter the Date since position held in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(rows, 11).Text = "" Then
                s = "SCHEDULE FA F: Please select an option from drop-down in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(rows, 14).Text = "" Then
                s = "SCHEDULE FA F: Please enter the Schedule where offered in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(rows, 15).Text = "" Then
                s = "SCHEDULE FA F: Please enter Item number of schedule in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '*************************************
        '********** Schdule FA G********************
        For rows = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1
            ' FA table G requires columns 1 to 3, 5, 6, 8 and 9.
            If sprITR2SchFAG_Sheet1.Cells(rows, 1).Text = "" Then
                s = "SCHEDULE FA G: Please enter the Country Code in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(rows, 2).Text = "" Then
                s = "SCHEDULE FA G: Please enter the name of person in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(rows, 3).Text = "" Then
                s = "SCHEDULE FA G: Please enter the address of person in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(rows, 5).Text = "" Then
                s = "SCHEDULE FA G: Please enter the Nature of income in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(rows, 6).Text = "" Then
                s = "SCHEDULE FA G: PPlease select an option from drop-down in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(rows, 8).Text = "" Then
                s = "SCHEDULE FA G: Please enter the Schedule where offered in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(rows, 9).Text = "" Then
                s = "SCHEDULE FA G: Please enter Item number of schedule in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '*************************************
        '******** Schedule TI Part A-QD Validation Values ***********
        If Val(txtHPIncome.Text) <> Val(txtHPTotal.Text) And Val(txtHPTotal.Text) > 0 Then
            ' House-property income in Schedule TI is matched to the HP total only when that total
            ' is positive. A zero or negative HP total skips the check.
            s = "SCHEDULE TI : HP Income should be equal to Total of HouseProperty Income of ScheduleHP "
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtHPTotal"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Business income is matched to a Schedule BP total cell only when that cell is positive.
        If Val(txtPGFromBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(65, 5).Value) And Val(sprSchBP_Sheet1.Cells(65, 5).Value) > 0 Then
            s = "SCHEDULE TI : Bussiness Income should be equal to Total of Business Income of ScheduleBP"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtPGFromBusiness"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        ' The first branch needs both a mismatch with the BP speculative cell and a non-negative
        ' BP total. If it does not fire, including when the values match, the ElseIf compares with
        ' the set-off sheet. Example: BP total 1000, field 200, BP speculative 200, set-off 150.
        ' The first test fails on equality, then 200 differs from 150, so the "after set off"
        ' entry is added.
        If Val(txtPFFromSpeculativeBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(68, 5).Value) And Val(sprSchBP_Sheet1.Cells(65, 5).Value) >= 0 Then
            s = "SCHEDULE TI : SpeculativeBussiness Income should be equal to Total of Speculative Business Income of ScheduleBP "
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        ElseIf Val(txtPFFromSpeculativeBusiness.Text) <> Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) Then
            ' Reached whenever the first test is false. So with a non-negative BP total the field
            ' must match both the BP cell and the set-off cell to add nothing.
            s = "SCHEDULE TI : SpeculativeBussiness Income should be equal to Total of Speculative Business Income of ScheduleBP After Set Off "
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        ' Specified-business income follows the same two-step logic, using its own BP and set-off
        ' cells and gating on the same BP total.
        If Val(txtPFFromSpecifiedBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(75, 5).Value) And Val(sprSchBP_Sheet1.Cells(65, 5).Value) >= 0 Then
            s = "SCHEDULE TI : SpecifiedBussiness Income should be equal to Total of Specified Business Income of ScheduleBP "
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        ElseIf Val(txtPFFromSpecifiedBusiness.Text) <> Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) Then
            ' As with speculative income, this after-set-off comparison also runs when the first
            ' comparison matched.
            s = "SCHEDULE TI : SpecifiedBussiness Income should be equal to Total of Specified Business Income of ScheduleBP After Set Off "
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        '******** Schedule TI -Capital Gain 
        If Val(txtSTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ' The five capital-gains boxes of Schedule TI are each matched to rows 1 to 5, column
            ' 8, of the CG set-off sheet. Each mismatch is reported without the values.
            s = "SCHEDULE TI : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCG Setoff Losses"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtSTCG15Per"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        ' Second of the five capital-gains rows: the short-term figure the message labels 30
        ' percent.
        If Val(txtSTCG30Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            s = "SCHEDULE TI : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCG Setoff Losses"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtSTCG30Per"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If


        ' Third row: short-term gains at the applicable rate.
        If Val(txtSTGCAppRate.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            s = "SCHEDULE TI : STCG@Applicable Rate should be equal to Total of STCG@Applicable Income of ScheduleCG Setoff Losses"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtSTCGAppRate"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Fourth row: long-term gains, matched as the message labels them.
        If Val(txtLTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            s = "SCHEDULE TI : LTCG@10Per should be equal to Total of LTCG@10Per Income of ScheduleCG Setoff Losses"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtLTCG10Per"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        ' Fifth row: long-term gains at 20 percent.
        If Val(txtLTCG20Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            s = "SCHEDULE TI : LTCG@20Per should be equal to Total of LTCG@20Per Income of ScheduleCG Setoff Losses"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtLTCG20Per"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        '************************************
        '*********** Schedule OS Part A-QD Validation
        If Val(txtOtherIncome.Text) <> Val(txtIncomeFrmOthSrc.Text) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            ' Other-source income is matched only when the Schedule OS income is positive, as with
            ' the house-property check.
            s = "SCHEDULE TI : Other Income should be equal to OtherSource Income of ScheduleOS"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtOtherIncome"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Special-rate income must equal its Schedule OS counterpart, even when both are zero or
        ' blank (both then read 0 and pass).
        If Val(txtIncSplRate.Text) <> Val(txtIncChrgAtSpecialRate.Text) Then
            s = "SCHEDULE TI : SpecialRate InCome should be equal to IncomeChargeable at SpecialRate of ScheduleOS"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtIncSplRate"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        ' Race-horse income must equal the balance computed in Schedule OS.
        If Val(txtRaceHorseIncome.Text) <> Val(txtBalanceRaceHorseIncome.Text) Then
            s = "SCHEDULE TI : Other RaceHorse InCome should be equal to BalanceRaceHorse Income of ScheduleOS"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtRaceHorseIncome"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        '********************************
        ' *******Schedule CYLA
        If Val(txtLossesOfCurrentYear.Text) <> Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value + sprCurrYearSetoff_Sheet1.Cells(11, 3).Value + sprCurrYearSetoff_Sheet1.Cells(11, 4).Value) Then
            ' The three CYLA cells in row 11 are added as raw cell values first, and Val is
            ' applied to that sum. The BFLA check below instead applies Val to each cell before
            ' adding.
            s = "SCHEDULE TI : Lossess Of CurrentYear should be equal to Current Year Settoff of ScheduleCYLA"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtLossesOfCurrentYear"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '******* BFLA
        If Val(txtBfLossesSetOff.Text) <> Val(sprSetoffBfLosses_Sheet1.Cells(11, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 4).Value) Then
            ' Brought-forward set-off must equal the sum of BFLA row 11, columns 2 to 4. For
            ' example, 500, 0 and 250 require the box to read 750.
            s = "SCHEDULE TI : Lossess Of BroughtForward should be equal to Brought Forward Year Settoff of ScheduleBFLA"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtBfLossesSetOff"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        '***********
        ' 'Schdule SI 
        If Val(txtSchSITotalIncome.Text) <> Val(txtSchdSITotal.Text) Then
            ' The Schedule SI total in Schedule TI must equal the SI schedule's own total box.
            s = "SCHEDULE TI : SchSI ToatlIncome should be equal to Total Income of ScheduleSI"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtSchSITotalIncome"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '***********
        'Schdule 10A/10AA
        If Val(txtDeduction10A.Text) <> (Val(txtTotal10A.Text) + Val(txtTotal10AA.Text)) Then
            ' The 10A/10AA deduction must equal the two schedule totals added. 30000 and 20000
            ' require 50000 here.
            s = "SCHEDULE TI : Deduction u/s 10A/10AA should be equal to Total Income of Schedule10A/10AA"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtDeduction10A"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '***********
        'Schdule VIA
        If Val(txtDeductionChapVIA.Text) <> Val(txtTotalDeductionAllowable.Text) Then
            ' The Chapter VI-A deduction in TI must equal the allowable total exactly. The row-sum
            ' check that follows only tests that the rows are not smaller.
            s = "SCHEDULE TI : Deduction u/s Chapter VI-A should be equal to Total Income of Schedule VI-A"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtDeductionChapVIA"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Reset before summing the Chapter VI-A rows.
        TotalInterest = 0
        For rows = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            TotalInterest = TotalInterest + Val(sprDeduction_Sheet1.Cells(rows, 2).Value)
        Next
        ' Fires only when the rows sum to less than the allowable total. Rows of 50000 and 30000
        ' (80000) against 90000 are reported, and against 70000 they pass.
        If TotalInterest < Val(txtTotalDeductionAllowable.Text) Then
            s = "Schedule VI-A : Applicable Amount should be same as Total "
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 20
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtDeductionChapVIA"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '***********
        'Schdule EI
        If Val(txtAgriIncome.Text) <> Val(txtNetAgriIncome.Text) Then
            ' Agricultural income in TI must equal the net figure from the exempt-income schedule.
            s = "SCHEDULE TI : Agriculture Income should be equal to Gross Agriculture Income of ScheduleEI"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtAgriIncome"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '************

        'Schedule CFL
        If Val(txtLossesOfCrYear.Text) <> Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value + sprBfCfLosses_Sheet1.Cells(10, 3).Value + sprBfCfLosses_Sheet1.Cells(10, 4).Value + sprBfCfLosses_Sheet1.Cells(10, 5).Value + sprBfCfLosses_Sheet1.Cells(10, 6).Value + sprBfCfLosses_Sheet1.Cells(10, 7).Value + sprBfCfLosses_Sheet1.Cells(10, 8).Value) Then
            ' Carried-forward losses must equal the sum of CFL row 10, columns 2 to 8. As in the
            ' CYLA check, the raw cell values are added before Val is applied.
            s = "SCHEDULE TI : Lossess Of CarriedForward should be equal to BroughtForward CarriedForward Lossess of ScheduleCFL"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtLossesOfCrYear"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '*******************
        'Schedule AMT
        If Val(txtDeemedTot115JC.Text) <> Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) Then
            ' Deemed total income must equal a Schedule AMT cell. Both values are printed, so 0
            ' against 150000 shows both figures in the message.
            s = "SCHEDULE TI : Deemed total income u/s 115JC Rs." + Val(txtDeemedTot115JC.Text).ToString + " should be equal to Adjusted total income u/s 115JC(1) of Schedule AMT Rs." + Val(sprSCHAMT_Sheet1.Cells(6, 3).Value).ToString
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtDeemedTot115JC"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '********************
        '***************** Validation from ITR-1 & ITR-2 excel sheet ************
        If Val(txtdeemedIncome.Text) <> Val(sprSCHAMT_Sheet1.Cells(7, 3).Value) Then
            ' Deemed tax in TTI must equal the next AMT row, which the message calls tax payable.
            s = "SCHEDULE TTI : Deemed Income Should be Equal to Tax Payable u/s 115JC of Schedule AMT."
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 7
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtdeemedIncome"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        'Special Validation
        If Val(txtSplRateTax.Text) <> Val(txtSITAXTotal.Text) Then
            ' Special-rate tax must equal the Schedule SI tax total.
            s = "SCHEDULE TTI : Special Rate Tax should be equal to Tax Total of Schedule SI"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 7
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtSplRateTax"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' The 115JD credit is compared only when gross tax liability exceeds the deemed tax. Equal
        ' or lower liability skips it.
        If Val(txtGrossTaxLiability.Text) > Val(txtdeemedTax.Text) Then
            If Val(txtTaxPaid115JD.Text) <> Val(sprSchAMTC_Sheet1.Cells(13, 5).Value) Then
                s = "SCHEDULE TTI : Tax Paid u/s 115JD should be equal to Tax Credit u/s 115JD Schedule AMTC"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 7
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtTaxPaid115JD"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        End If

        '****************
        'Schedule TR  
        If Val(txtRelief90.Text) <> Val(txtTotIncDTAAppl.Text) Then
            ' Relief under section 90 must equal the DTAA-applicable total of Schedule TR.
            s = "SCHEDULE TTI : Relief90 should be equal to TotalIncome of DTAA Applicable of ScheduleTR"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtRelief90"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Relief under section 91 must equal the DTAA-not-applicable total.
        If Val(txtRelief91.Text) <> Val(txtTotIncDTANotAppl.Text) Then
            s = "SCHEDULE TTI : Relief91 should be equal to TotalIncome of DTAA Not Applicable of ScheduleTR"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 7
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtRelief91"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' Schedule TaxPayment Value Check 
        If Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalAdvanceTax.Text) Then
            ' Advance tax plus self-assessment tax must equal the payment schedule total. For
            ' example, 10000 and 2500 require 12500.
            s = "SCHEDULE TTI : AdvanceTax Paid should be equal to Toatl AdvanceTax of ScheduleTaxPayment"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 7
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtAdvTaxPaid"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '************************
        ' Schedule TDS1TDS2 
        If Val(txtTDSPaid.Text) <> Val(txtTotalTDS2.Text) + Val(txtTotalTDS3.Text) Then
            ' TDS paid must equal the two TDS schedule totals added together.
            s = "SCHEDULE TTI : TDS Paid should be equal to Toatl Amount Of TDS of ScheduleTDS16A,Schedule26QB"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 7
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtTDSPaid"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        ' TCS paid must equal the TCS schedule total.
        If Val(txtTCSPaid.Text) <> Val(txtTotalTCS.Text) Then
            s = "SCHEDULE TTI : TCS Paid should be equal to Toatl TCS of ScheduleTCS"
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 7
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "txtTCSPaid"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        '** Schedule_CG2 Validation Added on 29102017
        '** If Value is negative then through error message.
        Dim cols1 As Int16
        ' Scans every filled row and every filled column from 1 of the accrual sheet. Each
        ' negative cell is a separate finding, so two negative quarters in one row give two
        ' entries.
        For rows = 0 To sprSetOffCY_Sheet1.NonEmptyRowCount - 1
            ' cols1 starts at 1, so column 0 is never tested for a negative value.
            For cols1 = 1 To sprSetOffCY_Sheet1.NonEmptyColumnCount - 1
                If Val(sprSetOffCY_Sheet1.Cells(rows, cols1).Value) < 0 Then
                    s = "Schedule CG2 : Value should not be negative in Accrual/receipt of Capital Gain"
                    sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 15
                    sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSetOffCY"
                    WriteErrorFile(cntError, s)
                    cntError = cntError + 1
                End If
            Next
        Next
        ' End Code**************************
        '************** Capital Gain Setoff Validation
        If Val(sprSetoffBfLosses_Sheet1.Cells(4, 5).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value)) Then
            ' Same four quarter-sum checks as earlier in the method. They run again after the
            ' negative scan, and any mismatch is reported a second time.
            s = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG@15 " + Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value)).ToString() + "should be equal to ,Schedule BFLA -STCG@15 " + Val(sprSetoffBfLosses_Sheet1.Cells(4, 5).Value).ToString()
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSetOffCY"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If Val(sprSetoffBfLosses_Sheet1.Cells(6, 5).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value)) Then
            s = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG @ App " + Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value)).ToString() + "should be equal to ,Schedule BFLA -STCG@ App " + Val(sprSetoffBfLosses_Sheet1.Cells(6, 5).Value).ToString()
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSetOffCY"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        If Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value)) Then
            s = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 10 " + Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value)).ToString() + "should be equal to ,Schedule BFLA -LTCG@10 " + Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value).ToString()
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSetOffCY"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If

        If Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value)) Then
            s = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 20 " + Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value)).ToString() + " should be equal to ,Schedule BFLA -LTCG@20 " + Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value).ToString()
            sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprSetOffCY"
            WriteErrorFile(cntError, s)
            cntError = cntError + 1
        End If
        '***************************
        '************ Schedule CFL Part A-QD Validation
        For rows = 0 To 7
            ' tx is reset before each read, so a row cannot keep the previous row's text.
            tx = ""
            tx = sprBfCfLosses_Sheet1.Cells(rows, 1).Text
            ' Only the first eight rows (0 to 7) are examined, whatever the sheet holds. A
            ' positive amount in column 9 requires the date of filing in column 1.
            If Val(sprBfCfLosses_Sheet1.Cells(rows, 9).Value) > 0 And tx = "" Then
                s = "Schedule CFL:Give date of filing in row No." & rows + 1
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 18
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprBfCfLosses"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '* End Here **/
        '******************** IT Tab Validation *************
        For rows = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            ' A BSR code of fewer than 7 characters after trimming is reported, which includes
            ' blank. Eight or more characters pass this test.
            If sprAdvanceTax_Sheet1.Cells(rows, 1).Text = "" Or Len(Trim(sprAdvanceTax_Sheet1.Cells(rows, 1).Text)) < 7 Then
                s = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " & rows + 1 & " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' The deposit date must parse as a date through IsDate. Blank text fails.
            If Not IsDate(sprAdvanceTax_Sheet1.Cells(rows, 2).Text) Then
                s = "TAX PAYMENT :Please give the correct date of deposit in Row No. " & rows + 1 & " of Schedule IT. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' The challan serial number is required, checked only for emptiness.
            If sprAdvanceTax_Sheet1.Cells(rows, 3).Text = "" Then
                s = "TAX PAYMENT : Please give the Serial No. of Challan in Row No. " & rows + 1 & " of Schedule IT. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        ' TAN and deductor name are required per Form 16A row. The messages call the schedule TDS
        ' and number rows from 1.
        For rows = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            If sprTDS16A_Sheet1.Cells(rows, 0).Text = "" Then
                s = "TDS On Income (Form 16A Details) : Please give the TAN of Deductor in Row No. " & rows + 1 & " of Schedule TDS. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprTDS16A"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprTDS16A_Sheet1.Cells(rows, 1).Text = "" Then
                s = "TDS On Income (Form 16A Details) : Please give the Name of Deductor in Row No. " & rows + 1 & " of Schedule TDS. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprTDS16A"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' A certificate number of 1 to 7 characters is reported. Blank passes, and 8 or more
            ' passes. For example, "123456" is reported while "00123456" is accepted.
            If Len(sprTDS16A_Sheet1.Cells(rows, 2).Text) >= 1 And Len(sprTDS16A_Sheet1.Cells(rows, 2).Text) <= 7 Then
                s = "TDS On Income (Form 16A Details) : Please give the Certificate No 8 digit in Row No. " & rows + 1 & " of Schedule TDS. If not available Just put Double OO before the 6-digit number."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprTDS16A"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '** Below Code add on 13022017 Tab 27 TDS3 Form26QB TDS
        For rows = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            ' The Form 26QB table needs the buyer PAN and name on every row.
            If sprTDS26QB_Sheet1.Cells(rows, 0).Text = "" Then
                s = "TDS On Income (Form 26QB Details) : Please give the PAN of Buyer in Row No. " & rows + 1 & " of Schedule TDS3. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprTDS26QB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprTDS26QB_Sheet1.Cells(rows, 1).Text = "" Then
                s = "TDS On Income (Form 26QB Details) : Please give the Name of Buyer in Row No. " & rows + 1 & " of Schedule TDS3. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprTDS26QB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            ' The 26QB certificate number follows the same 1-to-7-character rule as Form 16A.
            If Len(sprTDS26QB_Sheet1.Cells(rows, 2).Text) >= 1 And Len(sprTDS26QB_Sheet1.Cells(rows, 2).Text) <= 7 Then
                s = "TDS On Income (Form 26QB Details) : Please give the Certificate No 8 digit in Row No. " & rows + 1 & " of Schedule TDS3. If not available Just put Double OO before the 6-digit number."
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprTDS26QB"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next
        '***
        For rows = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            ' TCS rows need the collector's TAN and name. The amounts are not checked here.
            If sprTCS_Sheet1.Cells(rows, 0).Text = "" Then
                s = "Schedule TCS: Please give the TAN of Collector in Row No. " & rows + 1 & " of Schedule TCS. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprTCS"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
            If sprTCS_Sheet1.Cells(rows, 1).Text = "" Then
                s = "Schedule TCS: Please give the Name of Collector in Row No. " & rows + 1 & " of Schedule TCS. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(cntError, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(cntError, 1).Tag = "sprTCS"
                WriteErrorFile(cntError, s)
                cntError = cntError + 1
            End If
        Next

        ' This combination only raises a message box. It adds no report row and so has no effect
        ' on whether the data counts as validated.
        If cboSec44ABabYesNo.Text = "Yes" And cboAccountant.Text = "No" Then
            MsgBox("You have selected option Liable to 44AB Audited but account not Audited.")
        End If
        ' The outcome rests on the report sheet's non-empty row count after all checks, not on
        ' cntError.
        If sprErrorReport_Sheet1.NonEmptyRowCount > 0 Then
            blnValidated = False
        End If
        ' A clean validation-only run confirms success and then calls ComputationDetails.
        If blnValidated = True And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ComputationDetails()
        ElseIf blnValidated = False And intButton = 1 Then
            ' An XML run with findings shows a critical message naming filePath and switches
            ' TabControl1 to tab index 26.
            MsgBox("XML file Generated in " + filePath + " but Error found During Validation.", MsgBoxStyle.Critical)
            TabControl1.SelectTab(26)
        ElseIf blnValidated = True And intButton = 1 Then
            ' A clean XML run chooses its message by whether the tax-payable box holds a positive
            ' amount. Either way it then calls SchemaValidation, ComputationDetails and possibly
            ' the acknowledgement handler.
            If Val(txtTaxPayable.Text) > 0 Then
                MsgBox("XML File is a valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & vbCrLf & "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical)
            Else
                MsgBox("Valid XML File Genarated ." & vbCrLf & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information)
            End If
            ' SchemaValidation receives the fixed string "5" and the generated file's path.
            ' ComputationDetails runs only after it has returned.
            SchemaValidation("5", filePath)
            ComputationDetails()
            ' The acknowledgement handler is called directly with Nothing for both sender and
            ' event arguments, and only while the form-level blnNonAck is False.
            If blnNonAck = False Then
                PicNonEReturnAckno_Click(Nothing, Nothing)
            End If
        Else
            ' Reached for a validation-only run with findings, or for any intButton other than 0
            ' and 1. It only switches TabControl1 to tab index 26, with no message.
            TabControl1.SelectTab(26)
        End If

    End Sub
End Class
