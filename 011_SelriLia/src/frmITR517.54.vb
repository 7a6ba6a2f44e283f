' Validates the whole return before or after an XML file is produced. The checks cover personal
' details, partner and member sheets, audit data, the profit and loss account, quantitative
' details, every schedule, and the computed tax totals. Every failing check calls WriteErrorFile
' with the current report row index i, tags that row of sprErrorReport with a numeric section code
' and the name of the related control, and then advances i, so messages appear in the order the
' checks run. After all checks, the routine looks only at whether the report sheet holds any rows,
' together with intButton, to decide what to show. In the success path it goes on to
' ComputationDetails, SchemaValidation and the acknowledgement handler.
Option Strict Off
Imports SelriLia.ITR2Variables
Imports System.Management
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.VisualBasic
Imports System.Char
Imports System.Math
Imports System.Security.Cryptography
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Xml
Imports SelriLia.BriteRexR5_2015

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intButton selects the closing behaviour. With 0 the routine only validates and reports
    ''' success. With 1, filePath is assumed to name an XML file that has already been generated,
    ''' and a clean result runs schema validation and the acknowledgement step. Any other value, or
    ''' 0 with messages present, ends by selecting tab 26 of TabControl1. The routine changes no
    ''' data on the form apart from the error report sheet and the selected tab.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal intButton As Short)

        Dim strMsg As String
        Dim i As Integer
        Dim j As Integer
        ' Dblsum serves as a running total in several places (member column 10, the P&L detail
        ' sheets, deductions, exempt income). Between the business activity loop and the 44ADA
        ' test it is also used as a 0/1 flag. Each use sets it back to 0 first, so the order of
        ' those resets matters if a block is moved.
        Dim Dblsum As Double
        Dim dblSum2 As Double
        ' blncheck starts as True and is changed only once, just before the closing branches. At
        ' that point it becomes False if the report sheet has any non-empty row. No check in
        ' between touches it directly.
        Dim blncheck As Boolean
        blncheck = True
        ' Clears the error report left by any earlier run and sets it to 50 rows, so the messages
        ' of this run start at row 0 under the counter i.
        sprErrorReport_Sheet1.ClearRange(0, 0, sprErrorReport_Sheet1.RowCount - 1, sprErrorReport_Sheet1.ColumnCount - 1, True)
        sprErrorReport_Sheet1.RowCount = 50
        ' i is the single row cursor shared by every check. Each message uses row i for
        ' WriteErrorFile and for the two Tag cells, and i is then increased by one. A block that
        ' writes a message but skips the increment would have its row overwritten by the next
        ' message.
        i = 0

        ' Only an empty PAN box is reported here; the PAN's format is not tested at this point.
        ' Column 0 of the report row gets the code 0 and column 1 gets the control name "txtPAN",
        ' the same pattern the later checks follow.
        If txtPAN.Text = "" Then
            strMsg = "PERSONAL INFORMATION :Check the PAN of Assessee."
            WriteErrorFile(i, strMsg)
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtPAN"
            i = i + 1
        End If

        ' IsDate accepts any text that converts to a date under the current culture. An unfilled
        ' or partly filled masked date therefore fails and produces the formation date message.
        If IsDate(mskDOB.Text) = False Then
            strMsg = "PERSONAL INFORMATION : Invalid Date of Formation."
            WriteErrorFile(i, strMsg)
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "mskDOB"
            i = i + 1

        End If

        ' The status checks form one If/ElseIf chain, so at most one status message appears per
        ' run. Example: Status "Firm" with an empty sub status matches the second branch, and the
        ' later Firm-specific branch is then skipped even though it would also match. A status of
        ' "Local authority" is reported only when a sub status has been chosen.
        If cboStatus.Text = "" Then
            strMsg = "PERSONAL INFORMATION : select Status of PAN."
            WriteErrorFile(i, strMsg)
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "cboStatus"
            i = i + 1

        ElseIf (cboStatus.Text = "Firm" Or cboStatus.Text = "Any other AOP/BOI") And cboSubStatus.Text = "" Then
            strMsg = "PERSONAL INFORMATION : Select Sub Status ."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "cboStatus"
            WriteErrorFile(i, strMsg)
            i = i + 1

        ElseIf (cboStatus.Text = "Local authority" Or cboStatus.Text = "Artificial juridical person") And (cboSubStatus.Text <> "") Then
            strMsg = "PERSONAL INFORMATION : Sub Status Not Required ."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "cboStatus"
            WriteErrorFile(i, strMsg)
            i = i + 1

        ElseIf cboStatus.Text = "Firm" And (cboSubStatus.Text <> "Partnership Firm") And (cboSubStatus.Text <> "Limited Liability Partnership") Then
            ' This branch is reached only when Status is "Firm" and the sub status is non-empty,
            ' because the empty case was taken by the earlier branch. Any non-empty value other
            ' than the two named partnership types produces this message.
            strMsg = "PERSONAL INFORMATION : Assessee selects 'Status' as 'Firm' and 'Sub status' is selected as other than 'Limited Liability Partnership' or 'Partnership Firm'."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "cboStatus"
            WriteErrorFile(i, strMsg)
            i = i + 1

        End If

        ' The LLPIN test runs only when the sub status text is exactly "Limited Liability
        ' Partner". It then requires the LLPIN box to contain exactly 8 characters of any kind.
        ' For example, 7 characters produce the message and 8 letters pass.
        If cboSubStatus.Text = "Limited Liability Partner" Then
            If txtLLPIN.Text = "" Or Not Len(txtLLPIN.Text) = 8 Then
                strMsg = "PERSONAL INFORMATION : Please enter 8 digit Limited Liability Partnership Identification Number (LLPIN) Issued by MCA If applicable."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtLLPIN"
                WriteErrorFile(i, strMsg)
                i = i + 1

            End If

        End If

        Dblsum = 0
        ' Walks every used row of the partner/member sheet. NonEmptyRowCount - 1 is the last
        ' index, so an empty sheet skips the loop. The Sr. No in these messages is the zero-based
        ' row index j, whereas most later messages print j + 1.
        For j = 0 To sprMemberInfo_Sheet1.NonEmptyRowCount - 1
            If sprMemberInfo_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "PartA_GEN2 (PartnerOrMemberInfo):Please give the Town / City of partner/member in Sr. No " & j & " of PartnerOrMemberInfo."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprMemberInfo_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "PartA_GEN2 (PartnerOrMemberInfo):Please give the State of partner/member in Sr. No " & j & " of PartnerOrMemberInfo."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            ' The pincode must be exactly 6 characters long. An empty cell, "12345" or "1234567"
            ' all produce the message, and no digit check is made.
            If Not Len(sprMemberInfo_Sheet1.Cells(j, 4).Text) = 6 Then
                strMsg = "PartA_GEN2 (PartnerOrMemberInfo):Please give the pincode of partner/member in Sr. No " & j & " of PartnerOrMemberInfo."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprMemberInfo_Sheet1.Cells(j, 8).Text = "" Then
                strMsg = "PartA_GEN2 (PartnerOrMemberInfo):Status of partner/member as par PAN in Sr. No " & j & " of PartnerOrMemberInfo."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                WriteErrorFile(i, strMsg)
                i = i + 1
            Else
                ' The LLPIN column (7) is required only when the member's status column (8) reads
                ' exactly "LLP". Any other non-empty status leaves column 7 unchecked.
                If sprMemberInfo_Sheet1.Cells(j, 8).Text = "LLP" And sprMemberInfo_Sheet1.Cells(j, 7).Text = "" Then
                    strMsg = "PERSONAL INFORMATION : Please enter 8 digit Limited Liability Partnership Identification Number (LLPIN) Issued by MCA."
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                    WriteErrorFile(i, strMsg)
                    i = i + 1

                End If

            End If
            ' Column 10 of each member row is added up with Val, so an empty or non-numeric cell
            ' counts as 0. Example: rows holding 40000 and 60000 give Dblsum = 100000, which the
            ' next test compares with the total remuneration box.
            Dblsum = Dblsum + Val(sprMemberInfo_Sheet1.Cells(j, 10).Value)
        Next j
        ' The compared values must match exactly as doubles. A total box of "100000" matches a sum
        ' of 40000 + 60000, but "100000.5" does not.
        If Dblsum <> Val(txtTotalRenumeration.Text) Then
            strMsg = "PERSONAL INFORMATION : Partner/Member total should be same as Sheet total."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        ' Duplicate detection compares every row with every later row. The key is the PAN in
        ' column 6 when it is filled, otherwise the name in column 0. Example: PANs X, Y, X in
        ' rows 0-2 produce one duplicate message, found when j = 0 and n = 2. Three equal PANs
        ' produce three messages: j = 0 matches n = 1 and n = 2, and j = 1 matches n = 2.
        Dim b As String = ""
        For j = 0 To sprMemberInfo_Sheet1.NonEmptyRowCount - 1
            b = sprMemberInfo_Sheet1.Cells(j, 6).Text
            If Not (b = "") Then
                Dim m, n As Short
                ' m and n are Short, so the inner loop starts at the row after j. A pair is
                ' therefore compared only once, from its earlier row.
                m = j + 1
                For n = m To sprMemberInfo_Sheet1.NonEmptyRowCount - 1
                    If b = sprMemberInfo_Sheet1.Cells(n, 6).Text Then
                        strMsg = "Partner/Member Information : Duplicate PAN found in Partner's Sheet."
                        sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                        sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                        WriteErrorFile(i, strMsg)
                        i = i + 1
                    End If
                Next

            Else
                ' When a row has no PAN, its name is compared with the names of later rows,
                ' regardless of whether those later rows have a PAN. Two rows with the same name
                ' are reported as a name duplicate only when the earlier of the two has an empty
                ' PAN.
                b = sprMemberInfo_Sheet1.Cells(j, 0).Text
                Dim m, n As Short
                m = j + 1
                For n = m To sprMemberInfo_Sheet1.NonEmptyRowCount - 1

                    If b = sprMemberInfo_Sheet1.Cells(n, 0).Text Then
                        strMsg = "Partner/Member Information : Duplicate Name found in Partner's Sheet."
                        sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                        sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                        WriteErrorFile(i, strMsg)
                        i = i + 1
                    End If

                Next


            End If


        Next

        ' The door/block check tags its row with code 1, while the neighbouring address checks use
        ' code 0. Each report row keeps the code written for it.
        If txtAddress1.Text = "" Then
            strMsg = "PERSONAL INFORMATION : Flat / Door / Block number are mandatory."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtAddress1"
            WriteErrorFile(i, strMsg)
            i = i + 1

        End If


        If txtAddress4.Text = "" Then
            strMsg = "PERSONAL INFORMATION : Area / Locality are mandatory."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtAddress4"
            WriteErrorFile(i, strMsg)
            i = i + 1

        End If

        If txtCity.Text = "" Then
            strMsg = "PERSONAL INFORMATION : Enter City / Town. Should not be left blank"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtCity"

            WriteErrorFile(i, strMsg)
            i = i + 1

        End If


        If cboCountry.Text = "" Then
            strMsg = "PERSONAL INFORMATION : Enter Country Name Should not be left blank"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "cboCountry"
            WriteErrorFile(i, strMsg)
            i = i + 1


        End If

        If cboState.Text = "" Then
            strMsg = "PERSONAL INFORMATION : Select the State from the list provided. NRI can select Other from the list."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "cboState"

            WriteErrorFile(i, strMsg)
            i = i + 1

        End If

        ' A pincode is accepted once it has at least 6 characters. Values shorter than 6,
        ' including an empty box, are reported. Longer values pass this test.
        If Len(txtPIN.Text) < 6 Then
            strMsg = "PERSONAL INFORMATION : Enter 6 digit pincode. (NRI can enter 999999)."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtPIN"

            WriteErrorFile(i, strMsg)
            i = i + 1

        End If

        If txtEmail1.Text = "" Then
            strMsg = "PERSONAL INFORMATION :Email-ID is compulsory.(Provide correct e-Mail ID)"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtEmail1"

            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        If txtMobileNo1.Text = "" Then
            strMsg = "PERSONAL INFORMATION :Enter Mobile No.(Can not be left blank)"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtMobileNo1"

            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'Validate 80G A
        For j = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' For each Chapter VI-A deduction row whose column 0 reads exactly "80G", the amount
            ' in column 2 must equal the total eligible donation box. The comparison is late-bound
            ' because Option Strict is Off. More than one "80G" row can produce more than one
            ' message.
            If sprDeduction_Sheet1.Cells(j, 0).Text = "80G" Then
                If sprDeduction_Sheet1.Cells(j, 2).Value <> Val(txtTotalElgDonation.Text) Then
                    strMsg = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprDeduction"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                End If
            End If
        Next
        'Validate FILING STATUS - Assessing Officer Details
        'txtAssDesignation
        If txtAssDesignation.Text = "" Then
            strMsg = "FILING STATUS :Enter appropriate Income Tax Ward "
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtAssDesignation"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'cboResStatus
        If cboResStatus.Text = "" Then
            strMsg = "FILING STATUS :Select Residential Status "
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "cboResStatus"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' The representative's name and address are required only when rdoYes is checked. The
        ' representative's PAN is optional: it is passed to ValidatePAN only when non-empty, and
        ' reported only if ValidatePAN returns False.
        If rdoYes.Checked Then
            'txtReprName
            If txtReprName.Text = "" Then
                strMsg = "FILING STATUS : Name of representative should not be blank."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtReprName"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            'txtReprAddress
            If txtReprAddress.Text = "" Then
                strMsg = "FILING STATUS : Address of representative should not be blank"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtReprAddress"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            'mskReprPAN
            If ValidatePAN(mskReprPAN.Text) = False And mskReprPAN.Text <> "" Then
                strMsg = "FILING STATUS : Check the PAN of Representative."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "mskReprPAN"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        End If

        'Balancesheet
        If Val(sprBalanceSheet_Sheet1.Cells(33, 7).Value) <> Val(sprBalanceSheet_Sheet1.Cells(121, 7).Value) Then
            ' The two Balance Sheet cells named in the message, (33,7) and (121,7), are compared
            ' after Val, and both values are written into the text. This message sets no Tag
            ' values on its report row.
            strMsg = "Balance Sheet: Source of Fund= " & Val(sprBalanceSheet_Sheet1.Cells(33, 7).Value).ToString & " should be equal to Total Application Of Funds= " & Val(sprBalanceSheet_Sheet1.Cells(121, 7).Value).ToString
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'Nature of Business Vs Nature of Profession Validation
        Dblsum = 0
        ' An empty business activity sheet produces a single message and skips the per-row checks.
        ' Otherwise each row needs a code of exactly 4 characters and a trade name.
        If sprBusinessActivity_Sheet1.NonEmptyRowCount = 0 Then
            strMsg = "Part A General Info : Fill the Nature of Business Details (Code, Description and Trade Name)."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprBusinessActivity"
            WriteErrorFile(i, strMsg)
            i = i + 1
        Else
            ' The error text uses j + 1 so that rows are numbered from 1 for the user, while the
            ' cells are read with the zero-based j.
            For j = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
                If Len(sprBusinessActivity_Sheet1.Cells(j, 0).Text) <> 4 Then
                    strMsg = "Part A General Info : Select proper code from list in Sr. No " & j + 1 & " of Nature of business"
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprBusinessActivity"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                End If
                If sprBusinessActivity_Sheet1.Cells(j, 1).Text = "" Then
                    strMsg = "Part A General Info : Provide the Trade Name in Sr. No " & j + 1 & " of Nature of business"
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprBusinessActivity"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                End If
                ' Dblsum is turned into a flag here. It becomes 1 as soon as any code starts with
                ' "06" and stays 0 otherwise. Any "06" prefix sets it, for example "0603". The
                ' 44ADA test just below depends on this value.
                If sprBusinessActivity_Sheet1.Cells(j, 0).Text.StartsWith("06") Then
                    Dblsum = 1
                End If
            Next
        End If
        ' The 44ADA message appears when Schedule BP cell (56,5) is positive and no business code
        ' started with "06". Example: cell 250000 with the only code "0102" leaves Dblsum 0 and
        ' reports. Adding a row with "0601" sets the flag and suppresses it.
        If Val(sprSchBP_Sheet1.Cells(56, 5).Value) > 0 And Dblsum = 0 Then
            strMsg = "NATURE OF BUSINESS: The provisions of Section 44ADA is applicable only to Professionals with nature of business codes of 0601 to 0607. "
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprBusinessActivity"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'Refund 
        If txtIFSC.Text = "" Or Len(txtIFSC.Text) <> 11 Then
            ' The refund IFSC must be exactly 11 characters. An empty box is caught by both parts
            ' of the Or, and a 10-character code by the length part.
            strMsg = "REFUND : Enter 11 digit IFSC Code of Bank. "
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtIFSC"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        ' Mid$ takes the fifth character. For text shorter than 5 characters it returns an empty
        ' string, which is not "0". So an empty IFSC produces this message as well as the length
        ' message above. An 11-character code with "0" in position 5 passes both.
        If (Mid$(txtIFSC.Text, 5, 1)) <> "0" Then
            strMsg = "REFUND : Enter 11 digit IFSC Code of Bank with 5 character should be Zero. (Mandatory From AY 2014-15)"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtIFSC"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' Every used Schedule BA row is tested on three points: IFSC position 5 must be "0", and
        ' the bank name and account number must be present. Each failing column adds its own
        ' message, with a row number starting from 1.
        For j = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            If Mid$(sprSchBA_Sheet1.Cells(j, 0).Text, 5, 1) <> "0" Then
                strMsg = "Please Provide IFSC in Schedule BA Row No. " & (j + 1).ToString
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchBA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If sprSchBA_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Please Provide Bank Name in Schedule BA Row No. " & (j + 1).ToString
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchBA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If sprSchBA_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "Please Provide A/c No in Schedule BA Row No. " & (j + 1).ToString
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchBA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next j

        'Audit Information Remain
        If cboAccountant.Text = "Yes" Then
            ' Audit dates are required only when cboAccountant reads "Yes". Both masked dates must
            ' pass IsDate, and the auditor's name, membership number, firm and PAN must be
            ' non-empty. The auditor's PAN is tested only for emptiness.
            If Not IsDate(mskFurnishingDate.Text) Then
                strMsg = "Please Provide Date of furnishing of the audit Report"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "mskFurnishingDate"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If Not IsDate(mskDateofAuditReport1.Text) Then
                strMsg = "Please Provide Date of report of the Audit"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "mskDateofAuditReport1"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If txtAuditorName.Text = "" Then
                strMsg = "Please Provide Name of Auditor"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtAuditorName"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If txtAuditorMembershipNo.Text = "" Then
                strMsg = "Please Provide Auditor Member Ship No."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtAuditorMembershipNo"

                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If txtAuditorNameProprietorshipFirm.Text = "" Then
                strMsg = "Please Provide Auditor Firm Name."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtAuditorNameProprietorshipFirm"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If mskAuditorPAN.Text = "" Then
                strMsg = "Please Provide PAN of the auditor (proprietorship/ firm)."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "mskAuditorPAN"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        ElseIf cboAccountant.Text = "No" And txtAuditorName.Text <> "" Then
            ' When the accounts are marked as not audited but an auditor name is present, the
            ' report flags the contradiction. Any cboAccountant value other than "Yes" or "No"
            ' skips both branches.
            strMsg = "AUDIT INFORMATION : You have entered Auditor Name and Account have been audited by an Accountant selected No."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "cboAccountant"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' For each listed audit section row, the section (column 0) and the date (column 1) are
        ' each required, and a message is added for each one missing. The message does not include
        ' a row number.
        For j = 0 To sprAuditSec_Sheet1.NonEmptyRowCount - 1
            If sprAuditSec_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "If liable to furnish other audit report, mention section furnishing the audit report."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprAuditSec"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprAuditSec_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "If liable to furnish other audit report, mention date furnishing the audit report."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprAuditSec"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'Schedule OS
        For j = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            ' Each used Schedule OS row with an empty country in column 0 adds one message. The
            ' message tells the user to delete rows that do not apply rather than leave them
            ' blank.
            If sprOS2_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "Please select Country Name in Schedule OS.Ifnot applicable then Right click on sheet to Delete Row."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 16
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprOS2"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next

        'Validate Partners details
        For j = 0 To sprManagingCompany_Sheet1.NonEmptyRowCount - 1
            ' Each of the first four columns of a changed-partner row is tested separately with
            ' the same text. A row missing all four values therefore adds four identical messages.
            If sprManagingCompany_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "Whether there was any change during the previous year in the partners/members of the firm/AOP/BOI Fill all details in row."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprManagingCompany"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprManagingCompany_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Whether there was any change during the previous year in the partners/members of the firm/AOP/BOI Fill all details in row."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprManagingCompany"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprManagingCompany_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "Whether there was any change during the previous year in the partners/members of the firm/AOP/BOI Fill all details in row."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprManagingCompany"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprManagingCompany_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "Whether there was any change during the previous year in the partners/members of the firm/AOP/BOI Fill all details in row."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprManagingCompany"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next

        'Validate Partners details
        For j = 0 To sprMemberInfo_Sheet1.NonEmptyRowCount - 1
            ' A second pass over the member sheet checks columns 0-4 and 8 for emptiness, with row
            ' numbers from 1. The city, state and status columns were already tested in the first
            ' member loop, so a missing value there appears twice in the report. The pincode is
            ' tested here for emptiness only, where the earlier loop required a length of 6.
            If sprMemberInfo_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "Particulars of persons who were partners/ members:- Name of the Member " & j + 1
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprMemberInfo_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Particulars of persons who were partners/ members:- Address Detail of the Member " & j + 1
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprMemberInfo_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "Particulars of persons who were partners/ members:- City of the Member " & j + 1
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprMemberInfo_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "Particulars of persons who were partners/ members:- State of the Member " & j + 1
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprMemberInfo_Sheet1.Cells(j, 4).Text = "" Then
                strMsg = "Particulars of persons who were partners/ members:- PIN Code of the Member " & j + 1
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If sprMemberInfo_Sheet1.Cells(j, 8).Text = "" Then
                strMsg = "Particulars of persons who were partners/ members:- Status of the Member " & j + 1
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 1
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprMemberInfo"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next


        'STCG on depreciable assets
        If Val(sprSTCG_Sheet1.Cells(50, 4).Value) <> Val(sprDCG_Sheet1.Cells(17, 2).Value) Then
            ' The STCG on depreciable assets in Schedule CG cell (50,4) must equal Schedule DCG
            ' cell (17,2) after Val. Empty cells count as 0, so two empty cells pass.
            strMsg = "STCG on depreciable assets at Schedule CG is different with the amount at Schedule DCG ."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 13
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSTCG"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' Adds up the amounts in column 1 of the "other operating revenues" detail sheet. The P&L
        ' line at (5,7) must equal this sum. Example: details of 1000 and 500 require (5,7) to be
        ' 1500. An empty detail sheet requires (5,7) to be 0.
        Dblsum = 0
        For j = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            Dblsum = Dblsum + Val(sprPLDetails1_Sheet1.Cells(j, 1).Value)
        Next

        If Val(sprPLAccount_Sheet1.Cells(5, 7).Value) <> Dblsum Then
            strMsg = "Profit & Loss a/c :- Provide details of Other Operation Revenues"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 3
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        For j = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            ' Each detail description must be non-empty and no longer than 50 characters. A
            ' 51-character description is reported, and so is a blank one.
            If sprPLDetails1_Sheet1.Cells(j, 0).Text = "" Or Len(sprPLDetails1_Sheet1.Cells(j, 0).Text) > 50 Then
                strMsg = "Profit & Loss a/c :- Enter Other Operation Revenues upto 50 character."

                sprErrorReport_Sheet1.Cells(i, 0).Tag = 3
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next

        ' The same reconciliation is made for "any other income": column 1 of sprPLDetails2 must
        ' add up to P&L cell (26,7).
        Dblsum = 0
        For j = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            Dblsum = Dblsum + Val(sprPLDetails2_Sheet1.Cells(j, 1).Value)
        Next

        If Val(sprPLAccount_Sheet1.Cells(26, 7).Value) <> Dblsum Then
            strMsg = "Profit & Loss a/c :-Provide details of Any other income (specify nature and amount)"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 3
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        For j = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails2_Sheet1.Cells(j, 0).Text = "" Or Len(sprPLDetails2_Sheet1.Cells(j, 0).Text) > 50 Then
                strMsg = "Profit & Loss a/c :- Any other income (specify nature and amount) upto 50 character."

                sprErrorReport_Sheet1.Cells(i, 0).Tag = 3
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next
        ' The partner remuneration line (112,7) is compared with the total remuneration box only
        ' when the P&L amount is positive. If the P&L line is 0 or blank, the partner sheet total
        ' is not checked here, although the earlier member-sum check still applies.
        If Val(sprPLAccount_Sheet1.Cells(112, 7).Value) <> Val(txtTotalRenumeration.Text) And Val(sprPLAccount_Sheet1.Cells(112, 7).Value) > 0 Then
            strMsg = "Profit & Loss A/c :-Point No 38. Salary/Remuneration to Partners Rs. " & Val(sprPLAccount_Sheet1.Cells(112, 7).Value).ToString & "  should be equal to col.(8) of Partner’s Sheet of Part A-Gen Rs. " & Val(txtTotalRenumeration.Text).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 0
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtTotalRenumeration"
            WriteErrorFile(i, strMsg)
            i = i + 1


        End If

        ' The "other expenses" detail sheet must add up to P&L cell (114,7). The per-row loop
        ' below also rejects a negative amount, one message per negative row.
        Dblsum = 0
        For j = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            Dblsum = Dblsum + Val(sprPLDetails3_Sheet1.Cells(j, 1).Value)
        Next


        If Val(sprPLAccount_Sheet1.Cells(114, 7).Value) <> Dblsum Then
            strMsg = "Profit & Loss a/c :-Provide details of Other expenses (specify nature and amount)"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 3
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        For j = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            If sprPLDetails3_Sheet1.Cells(j, 0).Text = "" Or Len(sprPLDetails3_Sheet1.Cells(j, 0).Text) > 50 Then
                strMsg = "Profit & Loss a/c :- Other expenses (specify nature and amount) upto 50 character."

                sprErrorReport_Sheet1.Cells(i, 0).Tag = 3
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If Val(sprPLDetails3_Sheet1.Cells(j, 1).Value) < 0 Then
                strMsg = "Profit & Loss a/c :- Enter only positive amount in Other expenses."

                sprErrorReport_Sheet1.Cells(i, 0).Tag = 3
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next

        ' The bad debts sheet is added up in the same loop that checks column 0. A value longer
        ' than 10 characters there is reported. After the loop, the total must equal P&L cell
        ' (116,7).
        Dblsum = 0
        For j = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            Dblsum = Dblsum + Val(sprPLDetails4_Sheet1.Cells(j, 1).Value)

            If Len(sprPLDetails4_Sheet1.Cells(j, 0).Text) > 10 Then
                strMsg = "Profit & Loss a/c :- If PAN available in case of Debts fund then Provide."

                sprErrorReport_Sheet1.Cells(i, 0).Tag = 3
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next

        If Not Val(sprPLAccount_Sheet1.Cells(116, 7).Value) = Dblsum Then
            strMsg = "Profit && Loss a/c : Please enter details in Bad debts."

            sprErrorReport_Sheet1.Cells(i, 0).Tag = 3
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'Quantitative details
        If sprGoodsTraded_Sheet1.NonEmptyRowCount > 20 Then
            ' More than 20 used rows in any of the three quantitative sheets is reported. The raw
            ' material and finished product messages here are tagged with "sprGoodsTraded" as
            ' their control name.
            strMsg = "Quantitative Detail (a)  In the case of a trading concern :Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"

            sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 20 Then
            strMsg = "Quantitative Detail (b)  In the case of a manufacturing concern (Raw Material ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"

            sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        If sprFinishedProduct_Sheet1.NonEmptyRowCount > 20 Then
            strMsg = "Quantitative Detail (b)  In the case of a manufacturing concern (Finished products/By-products ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"

            sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' Each trading row needs a unit in column 1 and an item name of at most 25 characters. A
        ' missing unit is tested twice in this loop with different texts, so such a row adds two
        ' messages.
        For j = 0 To sprGoodsTraded_Sheet1.NonEmptyRowCount - 1
            If sprGoodsTraded_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Quantitative Detail (a)  In the case of a trading concern :Please select the Unit of measurement in Sr. No " & j + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."

                sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprGoodsTraded"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If Len(sprGoodsTraded_Sheet1.Cells(j, 0).Text) > 25 Then
                strMsg = "Quantitative Detail (a)  In the case of a trading concern :Please enter Item Name upto 25 Character in Sr. No " & j + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."

                sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprGoodsTraded"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If sprGoodsTraded_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = " Part A- QD:- Trading Concern (Measure of Unit). "
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprGoodsTraded"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        ' This count test subtracts 1 before comparing, so it fires only at 22 or more used rows.
        ' Example: 21 rows trigger only the earlier "> 20" message, and 22 rows trigger both.
        If (sprGoodsTraded_Sheet1.NonEmptyRowCount - 1) > 20 Then
            strMsg = "Quantitative Detail (a)  In the case of a trading concern :Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"

            sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' The raw material loop follows the same pattern as the trading loop: the unit is required
        ' (tested twice with different texts) and the item name is limited to 25 characters. The
        ' messages are tagged "sprRawmaterial".
        For j = 0 To (sprRawmaterial_Sheet1.NonEmptyRowCount - 1)
            If sprRawmaterial_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Raw Material Detail (b)  In the case of a Raw Material Detail :Please select the Unit of measurement in Sr. No " & j + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."

                sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprRawmaterial"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If Len(sprRawmaterial_Sheet1.Cells(j, 0).Text) > 25 Then
                strMsg = "Quantitative Detail (b)  In the case of a Raw Material Detail :Please enter Item Name upto 25 Character in Sr. No " & j + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."

                sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprRawmaterial"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If sprRawmaterial_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = " Part A- QD:- Raw materials (Measure of Unit). "
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprRawmaterial"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        If (sprRawmaterial_Sheet1.NonEmptyRowCount - 1) > 20 Then
            strMsg = "Quantitative Detail (b)  In the case of a manufacturing concern (Raw Material ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"

            sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If


        ' The finished product loop repeats the same per-row checks. The item-name message is
        ' tagged "sprFinishedProdut" as written, while the unit messages use "sprFinishedProduct".
        For j = 0 To (sprFinishedProduct_Sheet1.NonEmptyRowCount - 1)
            If sprFinishedProduct_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Finished Product Detail (b)  In the case of a Finished Product :Please select the Unit of measurement in Sr. No " & j + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."

                sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprFinishedProduct"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If Len(sprFinishedProduct_Sheet1.Cells(j, 0).Text) > 25 Then
                strMsg = "Quantitative Detail (b)  In the case of a Finished Product Detail :Please enter Item Name upto 25 Character in Sr. No " & j + 1 & ". If Table is not applicable then leave the table blank no need to write 0 in amount."

                sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprFinishedProdut"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If sprFinishedProduct_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = " Part A- QD:- Finished Product (Measure of Unit). "
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprFinishedProduct"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        If (sprFinishedProduct_Sheet1.NonEmptyRowCount - 1) > 20 Then
            strMsg = "Quantitative Detail (b)  In the case of a manufacturing concern (Finished products/By-products ) : Maximum Number of Rows allowed in e-Filing as per DIT schema is 20"

            sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprGoodsTraded"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' Raw material and finished product details must be filled together or left empty
        ' together. Rows in only one of the two sheets produce one of these two messages. Both
        ' empty or both filled passes.
        If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 And sprFinishedProduct_Sheet1.NonEmptyRowCount = 0 Then
            strMsg = "Part A-QD : As par DIT Schema if RawMaterial details enter then also give Finished Product details otherwise leave Blank both sheet."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        If sprRawmaterial_Sheet1.NonEmptyRowCount = 0 And sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
            strMsg = "Part A-QD : As par DIT Schema if Finished Product details enter then also give RawMaterial details otherwise leave Blank both sheet."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 5
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprFinishedProduct"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'Verification
        If txtFullName.Text = "" Then
            ' The verification section requires the authorised person's name, father's name,
            ' capacity, place and date to be non-empty. Each missing item adds a message coded 8.
            strMsg = "Verification:- Provide Name of Authorised Person Name."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtFullName"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'txtFatherName
        If txtFatherName.Text = "" Then
            strMsg = "Verification:- Please give the Father Name in Verification."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtFatherName"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'txtVerificationPAN
        If txtVerificationPAN.Text = "" Or Not UCase(Mid(txtVerificationPAN.Text, 4, 1)) = "P" Then
            ' The verification PAN is rejected when empty or when its fourth character,
            ' upper-cased, is not "P". Example: a value whose fourth letter is "p" passes. A value
            ' whose fourth letter is "C" is reported. Text shorter than 4 characters gives Mid an
            ' empty result and is reported.
            strMsg = "VERIFICATION : Please enter the PAN in Verification."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtVerificationPAN"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'txtCapacity
        If txtCapacity.Text = "" Then
            strMsg = "VERIFICATION : Please enter the Capacity in Verification."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtCapacity"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'txtFormPlace
        If txtFormPlace.Text = "" Then
            strMsg = "VERIFICATION : Please enter the place in Verification."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtFormPlace"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'mskFormDate
        If mskFormDate.Text = "" Then
            ' The date test only checks that the text is non-empty. Unlike the audit dates, no
            ' IsDate check is made here.
            strMsg = "VERIFICATION : Please enter the date in Verification."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "mskFormDate"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' The Schedule BA row checks are run again here, this time with an empty control name in
        ' column 1. A failing row therefore appears both under "sprSchBA" earlier and here.
        For j = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            If Mid$(sprSchBA_Sheet1.Cells(j, 0).Text, 5, 1) <> "0" Then
                strMsg = "Please Provide IFSC in Schedule BA Row No. " & (j + 1).ToString
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(i, 1).Tag = ""
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If sprSchBA_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Please Provide Bank Name in Schedule BA Row No. " & (j + 1).ToString
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(i, 1).Tag = ""
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If sprSchBA_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "Please Provide A/c No in Schedule BA Row No. " & (j + 1).ToString
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
                sprErrorReport_Sheet1.Cells(i, 1).Tag = ""
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next j

        ' The refund bank name and account number are each required in every case. Each missing
        ' one adds a message coded 8.
        If txtBankName.Text = "" Then
            strMsg = "REFUND : Please enter Bank Name (Mandatory in all cases)"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtBankName"
            WriteErrorFile(i, strMsg)
            i = i + 1

        End If

        If txtBankAcNumber.Text = "" Then
            strMsg = "REFUND : Please enter Bank Account Number (Mandatory in all cases)"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtBankAcNumber"
            WriteErrorFile(i, strMsg)
            i = i + 1

        End If

        ' The IFSC length test and the fifth-character test are made a second time, with the
        ' assessment year wording in the length text. A bad refund IFSC therefore produces
        ' messages in both places.
        If txtIFSC.Text = "" Or Len(txtIFSC.Text) <> 11 Then
            strMsg = "REFUND : Enter 11 digit IFSC Code of Bank. (Mandatory From AY 2014-15)"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtIFSC"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        If (Mid$(txtIFSC.Text, 5, 1)) <> "0" Then
            strMsg = "REFUND : Enter 11 digit IFSC Code of Bank with 5 character should be Zero. (Mandatory From AY 2014-15)"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 8
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtIFSC"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'Validate Property 3
        For j = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1

            ' House property columns start at 1 and run to the last used column. A column is
            ' validated only when row 18 holds a non-zero value, so a column with 0 or a blank in
            ' row 18 is skipped entirely.
            If Val(sprHouseProperty_Sheet1.Cells(18, j).Text) <> 0 Then
                If sprHouseProperty_Sheet1.Cells(0, j).Text = "" Then
                    strMsg = "Details of Income from House Property : Please give the Address of owner in Col No. " & j & " of Schedule HP."
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 9
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                End If
                If sprHouseProperty_Sheet1.Cells(1, j).Text = "" Then
                    strMsg = "Details of Income from House Property : Please give the Town / City of owner in Col No. " & j & " of Schedule HP."
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 9
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                End If
                If sprHouseProperty_Sheet1.Cells(2, j).Text = "" Then
                    strMsg = "Details of Income from House Property : Please select the State from the given list in Col No. " & j & " of Schedule HP."
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 9
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                End If
                ' Like the main address, the property pincode is rejected only when shorter than 6
                ' characters.
                If Len(sprHouseProperty_Sheet1.Cells(3, j).Text) < 6 Then
                    strMsg = "Details of Income from House Property : Please give the Pincode in Col No. " & j & " of Schedule HP."
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 9
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                End If
                ' The co-owned flag in row 4 is compared with the string "True" through late
                ' binding, since Option Strict is Off. When it matches, the co-owner sheet must
                ' contain a row whose column 0 holds this property's column number.
                If sprHouseProperty_Sheet1.Cells(4, j).Value = "True" Then
                    Dim blnFound As Boolean = False
                    For x As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        ' Val turns the co-owner's property number into a Double, and the
                        ' comparison with j.ToString converts the string back to a number.
                        ' Example: a co-owner row holding "2" matches property column 2, and Exit
                        ' For stops at the first match.
                        If Val(sprITR2CoOwnerProp_Sheet1.Cells(x, 0).Value) = j.ToString Then
                            blnFound = True
                            Exit For
                        End If
                    Next
                    If blnFound = False Then
                        strMsg = "Details of Income from House Property : if Property is Co-Owned then provide details of Coowner in Col No. " & j & " of Schedule HP."
                        sprErrorReport_Sheet1.Cells(i, 0).Tag = 9
                        sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(i, strMsg)
                        i = i + 1
                    End If
                End If
                ' The property type in row 6 is required. When it reads exactly "Let Out", at
                ' least one tenant row whose column 0 equals the property column number must
                ' exist, found the same way as for co-owners.
                If sprHouseProperty_Sheet1.Cells(6, j).Text = "" Then
                    strMsg = "Details of Income from House Property : Please select the the type of Property (Let Out/Self-Occupied/Deemed let out) in Col No. " & j & " of Schedule HP."
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 9
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                ElseIf sprHouseProperty_Sheet1.Cells(6, j).Text = "Let Out" Then
                    Dim blnFound As Boolean = False
                    For x As Int16 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(sprTenantDetails_Sheet1.Cells(x, 0).Value) = j.ToString Then
                            blnFound = True
                            Exit For
                        End If
                    Next
                    If blnFound = False Then
                        strMsg = "Details of Income from House Property : if Property is let out then provide details of Tenant in Col No. " & j & " of Schedule HP."
                        sprErrorReport_Sheet1.Cells(i, 0).Tag = 9
                        sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(i, strMsg)
                        i = i + 1
                    End If
                End If
            End If
        Next

        ' Every co-owner row needs a non-zero share percentage in column 3. Empty or non-numeric
        ' text counts as 0 under Val. The row number printed here is zero-based.
        For j = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
            If Val(sprITR2CoOwnerProp_Sheet1.Cells(j, 3).Value) = 0 Then
                strMsg = "Details of Income from House Property : Enter Percent of Co-owner in Row No. " & j & " of Schedule HP."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 9
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprHouseProperty"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'Business Income
        For j = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            ' Each exempt income description in sprBP1 is reported if longer than 50 characters or
            ' empty. Both cases use the same text, so a row fails at most one of the two tests.
            If Len(sprBP1_Sheet1.Cells(j, 0).Text) > 50 Then
                strMsg = "SCHEDULE BP: Please enter Any Other exempt Income/Description upto 50 Character in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprBP1"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If Len(sprBP1_Sheet1.Cells(j, 0).Text) = 0 Then
                strMsg = "SCHEDULE BP: Please enter Any Other exempt Income/Description upto 50 Character in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprBP1"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next
        ' A positive amount in Schedule BP cell (13,5) requires at least one row in the exempt
        ' income detail sheet. An empty detail sheet with a zero amount passes.
        If Val(sprSchBP_Sheet1.Cells(13, 5).Value) > 0 And sprBP1_Sheet1.NonEmptyRowCount = 0 Then
            strMsg = "Schedule BP : Please enter details in Any Other exempt Income ."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchBP"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' The profit before tax in Schedule BP (1,5) must equal the sum of P&L cells (132,7) and
        ' (150,7). Example: 80000 and 0 require BP (1,5) to be 80000.
        If Val(sprSchBP_Sheet1.Cells(1, 5).Value) <> Val(Val(sprPLAccount_Sheet1.Cells(132, 7).Value) + Val(sprPLAccount_Sheet1.Cells(150, 7).Value)) Then
            strMsg = "Schedule BP:Sr. No 1 Profit before Tax as per P&L a/c=" & Val(sprSchBP_Sheet1.Cells(1, 5).Value).ToString & "  should be equal to  Part A-P&L:(item 46 or item 53d)=" & Val(Val(sprPLAccount_Sheet1.Cells(132, 7).Value) + Val(sprPLAccount_Sheet1.Cells(150, 7).Value)).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' The depreciation debited to P&L, BP (24,5), must equal P&L (131,7), and the depreciation
        ' allowable, BP (26,5), must equal Schedule DEP (17,3). Both values are shown in each
        ' message.
        If Val(sprSchBP_Sheet1.Cells(24, 5).Value) <> Val(sprPLAccount_Sheet1.Cells(131, 7).Value) Then
            strMsg = "Schedule BP:Sr. No 11  Depreciation dedited to P&l a/c=" & Val(sprSchBP_Sheet1.Cells(24, 5).Value).ToString & "  should be equal to, Part-A P&L Account: Sr. No 45=" & Val(sprPLAccount_Sheet1.Cells(131, 7).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        If Val(sprSchBP_Sheet1.Cells(26, 5).Value) <> Val(sprDEP_Sheet1.Cells(17, 3).Value) Then
            strMsg = "Schedule BP:Sr. No.12(i)-Depreciation allowable u/s 32(1)(ii)=" & Val(sprSchBP_Sheet1.Cells(26, 5).Value).ToString & "  should be equal to, Schedule DEP: Sr. No 6=" & Val(sprDEP_Sheet1.Cells(17, 3).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' BP rows 30 to 34 are each matched against one Part OI total in column 4 (rows 34, 49,
        ' 60, 68 and 85). Each mismatch adds its own message with both values.
        If Val(sprSchBP_Sheet1.Cells(30, 5).Value) <> Val(sprOI_Sheet1.Cells(34, 4).Value) Then
            strMsg = "Schedule BP:Sr. No 14-Amount Debited to P&L,to extended disallowable u/s(36)=" & Val(sprSchBP_Sheet1.Cells(30, 5).Value).ToString & "  should be equal to, Sr. No 6r of Part-OI=" & Val(sprOI_Sheet1.Cells(34, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprOI"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If


        If Val(sprSchBP_Sheet1.Cells(31, 5).Value) <> Val(sprOI_Sheet1.Cells(49, 4).Value) Then
            strMsg = "Schedule BP:Sr. No 15-Amount Debited to P&L,to extended disallowable u/s(37)=" & Val(sprSchBP_Sheet1.Cells(31, 5).Value).ToString & " , should be equal to, Sr. No 7j of Part-OI=" & Val(sprOI_Sheet1.Cells(49, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprOI"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If


        If Val(sprSchBP_Sheet1.Cells(32, 5).Value) <> Val(sprOI_Sheet1.Cells(60, 4).Value) Then
            ' The value printed for Part OI comes from row 58, while the comparison above uses row
            ' 60. When those two cells differ, the amount shown in the message is not the one that
            ' was compared.
            strMsg = "Schedule BP:Sr. No 16-Amount Debited to P&L,to extended disallowable u/s(40)=" & Val(sprSchBP_Sheet1.Cells(32, 5).Value).ToString & ", should be equal to, Sr. No 8Ai of Part-OI)=" & Val(sprOI_Sheet1.Cells(58, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprOI"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(33, 5).Value) <> Val(sprOI_Sheet1.Cells(68, 4).Value) Then
            strMsg = "Schedule BP:Sr. No 17-Amount Debited to P&L,to extended disallowable u/s(40A)=" & Val(sprSchBP_Sheet1.Cells(33, 5).Value).ToString & ", should be equal to, Sr. No 9f of Part-OI)=" & Val(sprOI_Sheet1.Cells(68, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprOI"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        If Val(sprSchBP_Sheet1.Cells(34, 5).Value) <> Val(sprOI_Sheet1.Cells(85, 4).Value) Then
            strMsg = "Schedule BP:Sr. No18-Amount Debited to P&L,to extended disallowable u/s(43B)=" & Val(sprSchBP_Sheet1.Cells(34, 5).Value).ToString & " should be equal to, Sr. No11g of Part-OI=" & Val(sprOI_Sheet1.Cells(85, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprOI"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' The amounts disallowed in earlier years, BP (45,5) and (46,5), are matched with Part OI
        ' (61,4) and (76,4).
        If Val(sprSchBP_Sheet1.Cells(45, 5).Value) <> Val(sprOI_Sheet1.Cells(61, 4).Value) Then
            strMsg = "Schedule BP:Point No 29-Any amount disallowed u/s 40 in any preceding previous year=" & Val(sprSchBP_Sheet1.Cells(45, 5).Value).ToString & " should be equal to, Point 8B of Part-OI)=" & Val(sprOI_Sheet1.Cells(61, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprOI"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        If Val(sprSchBP_Sheet1.Cells(46, 5).Value) <> Val(sprOI_Sheet1.Cells(76, 4).Value) Then
            strMsg = "Schedule BP:Point No 30-Any amount disallowed u/s 43B in any preceding previous year=" & Val(sprSchBP_Sheet1.Cells(46, 5).Value).ToString & " should be equal to, Point 10g of Part-OI)=" & Val(sprOI_Sheet1.Cells(76, 4).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 10
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprOI"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If


        'Depriciation
        For j = 1 To sprDPM_Sheet1.Columns.Count - 1
            ' For every column of the plant and machinery depreciation sheet (all columns, not
            ' just used ones), full-rate depreciation in row 7 requires a non-zero value in row 3.
            ' Half-rate depreciation in row 8 requires a non-zero value in row 6. Example: row 7 =
            ' 1500 with row 3 = 0 is reported.
            If Val(sprDPM_Sheet1.Cells(7, j).Value) > 0 And Val(sprDPM_Sheet1.Cells(3, j).Value) = 0 Then
                strMsg = "SCHEDULE DPM : Sr. No 10. Depreciation on 6 @ full Rate is Rs." & Val(sprDPM_Sheet1.Cells(7, j).Value).ToString & "  and Sr.No. 6 is Zero."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 11
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprDPM"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If Val(sprDPM_Sheet1.Cells(8, j).Value) > 0 And Val(sprDPM_Sheet1.Cells(6, j).Value) = 0 Then
                strMsg = "SCHEDULE DPM : Sr. No 11. Depreciation on 9 @ half Rate is Rs." & Val(sprDPM_Sheet1.Cells(8, j).Value).ToString & "  and Sr.No. 9 is Zero."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 11
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprDPM"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'Depriciation other Asset
        For j = 1 To sprDOA_Sheet1.Columns.Count - 1
            ' The other-asset depreciation sheet is tested with the same row pairs and rules, and
            ' its messages are tagged "sprDOA".
            If Val(sprDOA_Sheet1.Cells(7, j).Value) > 0 And Val(sprDOA_Sheet1.Cells(3, j).Value) = 0 Then
                strMsg = "SCHEDULE DOA : Sr. No 10. Depreciation on 6 @ full Rate is Rs." & Val(sprDOA_Sheet1.Cells(7, j).Value).ToString & "  and Sr.No. 6 is Zero."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 11
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprDOA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If Val(sprDOA_Sheet1.Cells(8, j).Value) > 0 And Val(sprDOA_Sheet1.Cells(6, j).Value) = 0 Then
                strMsg = "SCHEDULE DOA : Sr. No 11. Depreciation on 9 @ half Rate is Rs." & Val(sprDOA_Sheet1.Cells(8, j).Value).ToString & "  and Sr.No. 9 is Zero."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 11
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprDOA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'Schedule STCG
        If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
            ' Each used STCG deduction row (sheets 1 and 2) needs a section in column 0. The outer
            ' NonEmptyRowCount > 0 guard has the same effect as the empty loop range.
            For j = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                If sprSTCG1_Sheet1.Cells(j, 0).Text = "" Then
                    strMsg = "Schedule STCG:Please select section in row " & (j + 1) & " in 1d"
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 13
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSTCG1"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                End If
            Next
        End If

        If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
            For j = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                If sprSTCG2_Sheet1.Cells(j, 0).Text = "" Then
                    strMsg = "Schedule STCG:Please select section in row " & (j + 1) & " in 6e"
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 13
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSTCG2"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                End If
            Next
        End If
        'LTCG
        If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
            ' The LTCG deduction sheets follow the same rule, with messages coded 14 and pointing
            ' to items 1d and 7d.
            For j = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                If sprDeduct1_Sheet1.Cells(j, 0).Text = "" Then
                    strMsg = "Schedule LTCG:Please select section in row " & (j + 1) & " in 1d"
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 14
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprDeduct1"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                End If
            Next
        End If

        If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
            For j = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                If sprDeduct2_Sheet1.Cells(j, 0).Text = "" Then
                    strMsg = "Schedule LTCG:Please select section in row " & (j + 1) & " in 7d"
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 14
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprDeduct2"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                End If
            Next

        End If

        ' Each DTAA row in the STCG sheet needs all four of country name, country code, DTAA
        ' article and the certification flag. Each missing field adds one message without a row
        ' number.
        For j = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
            If sprSTCG4_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "Schedule STCG: Please select Country Name in Point No.9"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSTCG4"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprSTCG4_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Schedule STCG: Please select Country Code in Point No.9"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSTCG4"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprSTCG4_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "Schedule STCG: Please enter DTAAarticle in Point No.9"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSTCG4"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprSTCG4_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "Schedule STCG: Please enter TaxRescertifiedFlag in Point No.9"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSTCG4"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next

        'Schedule LTCg
        For j = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
            ' The LTCG DTAA rows are checked the same way, and their messages reuse code 13.
            If sprDeduct9_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "Schedule LTCG: Please select Country Name in Point No.9"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprDeduct9"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprDeduct9_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Schedule LTCG: Please select Country Code in Point No.9"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprDeduct9"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprDeduct9_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "Schedule LTCG: Please enter DTAAarticle in Point No.9"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprDeduct9"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprDeduct9_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "Schedule LTCG: Please enter TaxRescertifiedFlag in Point No.9"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 13
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprDeduct9"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next


        'Capital Gain
        For j = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            ' Each capital gains deduction row needs a section (column 0), an amount (column 1)
            ' and a date for the new asset (column 3). Column 2 is not checked.
            If sprCGDeduct_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "Schedule CG2: Please Select Section in deduction Info row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 15
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprCGDeduct"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprCGDeduct_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Schedule CG2: Please enter Amount of Deduction in deduction Info row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 15
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprCGDeduct"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If sprCGDeduct_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "Schedule CG2: Please enter Date of new Assets in deduction Info row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 15
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprCGDeduct"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next

        'Capital Gain SetOff
        If Not Val(sprSetoffBfLosses_Sheet1.Cells(4, 5).Value) = Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 5).Value)) Then
            ' Each accrual row of Schedule CG is added across columns 1-5 and compared with the
            ' matching BFLA cell in column 5. The row pairs are 0 with 4, 2 with 6, 3 with 7 and 4
            ' with 8. Example: row 0 holding 100, 0, 50, 0, 0 totals 150, which must equal BFLA
            ' (4,5).
            strMsg = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG@15 " & Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 5).Value)).ToString & "should be equal to ,Schedule BFLA -STCG@15 " & Val(sprSetoffBfLosses_Sheet1.Cells(4, 5).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSetOffCY"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        If Not Val(sprSetoffBfLosses_Sheet1.Cells(6, 5).Value) = Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 5).Value)) Then
            strMsg = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG @ App " & Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 5).Value)).ToString & "should be equal to ,Schedule BFLA -STCG@ App " & Val(sprSetoffBfLosses_Sheet1.Cells(6, 5).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSetOffCY"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        If Not Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value) = Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 5).Value)) Then
            strMsg = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 10 " & Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 5).Value)).ToString & "should be equal to ,Schedule BFLA -LTCG@10 " & Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSetOffCY"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        If Not Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value) = Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 5).Value)) Then
            strMsg = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 20 " & Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 5).Value)).ToString & "should be equal to ,Schedule BFLA -LTCG@20 " & Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSetOffCY"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'Schedule 10A
        For j = 0 To sprSch10A_Sheet1.NonEmptyRowCount - 1
            ' A Schedule 10A row with a positive amount in column 1 needs an assessment year in
            ' column 0. The test is late-bound on the raw cell value, because Option Strict is
            ' Off.
            If (sprSch10A_Sheet1.Cells(j, 1).Value > 0 And sprSch10A_Sheet1.Cells(j, 0).Text = "") Then
                strMsg = "Schedule 10A: Please enter Assessment year in row" & j + 1
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 18
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSch10A"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next
        'Schedule 10AA
        For j = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            If (sprSch10AA_Sheet1.Cells(j, 1).Value > 0 And sprSch10AA_Sheet1.Cells(j, 0).Text = "") Then
                strMsg = "Schedule 10AA: Please enter Assessment year in row" & j + 1
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 18
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSch10AA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'Schedule 80G A
        For j = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' Every used 80G row, in each of the four donation sheets A-D, needs name, address,
            ' city, state, pincode and PAN in columns 0-5. Each missing column adds its own
            ' message.
            If spr80GA_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "Schedule 80G A: Enter Name of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If spr80GA_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Schedule 80G A: Enter Address of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GA_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "Schedule 80G A: Enter City/town/District of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GA_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "Schedule 80G A: Enter State of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GA_Sheet1.Cells(j, 4).Text = "" Then
                strMsg = "Schedule 80G A: Enter Pincode of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GA_Sheet1.Cells(j, 5).Text = "" Then
                strMsg = "Schedule 80G A: Enter PAN in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            ' The donee PAN is compared with the verification PAN text. If both are empty they are
            ' equal, so a donee row without a PAN gets both the "Enter PAN" message and this one.
            ' In the message the row number is joined straight after "PAN", with no space.
            If spr80GA_Sheet1.Cells(j, 5).Text = txtVerificationPAN.Text Then
                strMsg = "Schedule 80G A: Donee PAN should not be same as Assessee PAN" & (j + 1).ToString
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next

        'Schedule 80G B
        For j = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            ' Schedule 80G B repeats the six required-field checks and the check that the PAN
            ' differs from the assessee's, with messages tagged "spr80GB".
            If spr80GB_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "Schedule 80G B: Enter Name of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If spr80GB_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Schedule 80G B: Enter Address of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GB_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "Schedule 80G B: Enter City/town/District of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GB_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "Schedule 80G B: Enter State of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GB_Sheet1.Cells(j, 4).Text = "" Then
                strMsg = "Schedule 80G B: Enter Pincode of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GB_Sheet1.Cells(j, 5).Text = "" Then
                strMsg = "Schedule 80G B: Enter PAN in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If spr80GB_Sheet1.Cells(j, 5).Text = txtVerificationPAN.Text Then
                strMsg = "Schedule 80G B: Donee PAN should not be same as Assessee PAN" & (j + 1).ToString
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next


        'Schedule 80G C
        For j = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            ' Schedule 80G C follows the same pattern, with messages tagged "spr80GC".
            If spr80GC_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "Schedule 80G C: Enter Name of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If spr80GC_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Schedule 80G C: Enter Address of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GC_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "Schedule 80G C: Enter City/Town/District of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GC_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "Schedule 80G C: Enter State of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GC_Sheet1.Cells(j, 4).Text = "" Then
                strMsg = "Schedule 80G C: Enter Pincode of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GC_Sheet1.Cells(j, 5).Text = "" Then
                strMsg = "Schedule 80G C: Enter PAN in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If spr80GC_Sheet1.Cells(j, 5).Text = txtVerificationPAN.Text Then
                strMsg = "Schedule 80G C: Donee PAN should not be same as Assessee PAN" & (j + 1).ToString
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If


        Next


        'Schedule 80G D
        For j = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            ' Schedule 80G D follows the same pattern, with messages tagged "spr80GD".
            If spr80GD_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "Schedule 80G D: Enter Name of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If spr80GD_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Schedule 80G D: Enter Address of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GD_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "Schedule 80G D: Enter City/Town/District of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GD_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "Schedule 80G D: Enter State of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GD_Sheet1.Cells(j, 4).Text = "" Then
                strMsg = "Schedule 80G D: Enter Pincode of Donee in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If spr80GD_Sheet1.Cells(j, 5).Text = "" Then
                strMsg = "Schedule 80G D: Enter PAN in Row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If spr80GD_Sheet1.Cells(j, 5).Text = txtVerificationPAN.Text Then
                strMsg = "Schedule 80G D: Donee PAN should not be same as Assessee PAN" & (j + 1).ToString
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 19
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "spr80GD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'Schedule FSI
        For j = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
            ' Each Schedule FSI row needs an income head in column 3. Other columns of the sheet
            ' are not checked here.
            If sprITR2SchdFSI_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "Please select Income head in Schedule FSI Row No. " & (j + 1).ToString
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 24
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchdFSI"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'Schedule FA
        'Condition Check
        If cboYNOutsideIndia.Text = "Yes" And (sprSchITR2FAA_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAB_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAC_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAD_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAE_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAF_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAG_Sheet1.NonEmptyRowCount = 0) Then
            ' When cboYNOutsideIndia reads "Yes", at least one of the seven foreign asset tables
            ' (A to G) must have a used row. Otherwise a single message with an empty control name
            ' is added.
            strMsg = "Please enter any one table in Schedule FA"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
            sprErrorReport_Sheet1.Cells(i, 1).Tag = ""
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'SchITR2FAA
        For j = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1
            ' Table A requires columns 1-7, 11 and 12 in each used row. Columns 8-10 are not
            ' checked. Each missing column adds its own message.
            If sprSchITR2FAA_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "SCHEDULE FA A: Enter the Country Code in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "SCHEDULE FA A: Enter the Bank Name in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "SCHEDULE FA A: Enter the Address of Bank in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(j, 4).Text = "" Then
                strMsg = "SCHEDULE FA A: Enter the Name mentioned in the account in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(j, 5).Text = "" Then
                strMsg = "SCHEDULE FA A: Please select status from drop-down in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(j, 6).Text = "" Then
                strMsg = "SCHEDULE FA A: Please enter the Account 25 in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(j, 7).Text = "" Then
                strMsg = "SCHEDULE FA A: Please enter Account Opening Date in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(j, 11).Text = "" Then
                strMsg = "SCHEDULE FA A: Please enter the schedule where offered in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(j, 12).Text = "" Then
                strMsg = "SCHEDULE FA A: Please enter the item number of schedule in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSchITR2FAA"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next

        'SchITR2FAB
        For j = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1
            ' Table B requires columns 1, 3-6, 9, 11 and 12. The required columns differ between
            ' tables, so a change in one table's layout needs a matching change in its own block.
            If sprITR2SchFAB_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "SCHEDULE FA B: Enter the Country Code in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "SCHEDULE FA B: Please enter the Name of the Entity in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(j, 4).Text = "" Then
                strMsg = "SCHEDULE FA B: Please enter the Address of the Entity in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(j, 5).Text = "" Then
                strMsg = "SCHEDULE FA B: Please enter the nature of interest in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(j, 6).Text = "" Then
                strMsg = "SCHEDULE FA B: Please enter Holding Date in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(j, 9).Text = "" Then
                strMsg = "SCHEDULE FA B: Please enter Nature of Income in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(j, 11).Text = "" Then
                strMsg = "SCHEDULE FA B: Please enter the Schedule where offered in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(j, 12).Text = "" Then
                strMsg = "SCHEDULE FA B: Please enter Item number of schedule in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'SchITR2FAC
        For j = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1
            ' Table C requires columns 1, 3, 4, 7, 9 and 10.
            If sprITR2SchFAC_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "SCHEDULE FA C: Enter the Country Code in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "SCHEDULE FA C: Please select Ownership from drop-down in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(j, 4).Text = "" Then
                strMsg = "SCHEDULE FA C: Please enter Date of acquisition in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(j, 7).Text = "" Then
                strMsg = "SCHEDULE FA C: Please enter the Nature of Income in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(j, 9).Text = "" Then
                strMsg = "SCHEDULE FA C: Please enter the Schedule where offered in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(j, 10).Text = "" Then
                strMsg = "SCHEDULE FA C: Please enter Item number of schedule in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAC"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'SchITR2FAD
        For j = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1
            ' Table D requires columns 1-4, 7, 9 and 10.
            If sprITR2SchFAD_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "SCHEDULE FA D: Enter the Country Code in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "SCHEDULE FA D: Please enter the Nature of Asset in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "SCHEDULE FA D: Please select Ownership from drop-down in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(j, 4).Text = "" Then
                strMsg = "SCHEDULE FA D: Please enter Date of acquisition in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(j, 7).Text = "" Then
                strMsg = "SCHEDULE FA D: Please enter the Nature of Income in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(j, 9).Text = "" Then
                strMsg = "SCHEDULE FA D: Please enter the Schedule where offered in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(j, 10).Text = "" Then
                strMsg = "SCHEDULE FA D: Please enter Item number of schedule in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'SchITR2FAE
        For j = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1
            ' Table E requires columns 1-3, 5, 8 and 9. It has no country code check in column 1.
            If sprITR2SchFAE_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "SCHEDULE FA E: Please enter the Address of the Institution in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "SCHEDULE FA E: Please enter the Name of the account holder in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "SCHEDULE FA E: Please enter the Account Number in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(j, 5).Text = "" Then
                strMsg = "SCHEDULE FA E: Please select an option from drop-down in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(j, 8).Text = "" Then
                strMsg = "SCHEDULE FA E: Please enter the Schedule where offered in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(j, 9).Text = "" Then
                strMsg = "SCHEDULE FA E: Please enter Item number of schedule in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAE"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'SchITR2FAF
        For j = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1
            ' Table F requires columns 1-11, 14 and 15, which makes it the widest set among the
            ' foreign asset tables.
            If sprITR2SchFAF_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "SCHEDULE FA F: Enter the Country Code in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "SCHEDULE FA F: Please enter the Name of the trust in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "SCHEDULE FA F: Please enter the address of the trust in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(j, 4).Text = "" Then
                strMsg = "SCHEDULE FA F: Please enter the Name of other trustees in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(j, 5).Text = "" Then
                strMsg = "SCHEDULE FA F: Please enter the address of other trustees in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(j, 6).Text = "" Then
                strMsg = "SCHEDULE FA F: Please enter the Name of Settlor in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(j, 7).Text = "" Then
                strMsg = "SCHEDULE FA F: Please enter the address of Settlor in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(j, 8).Text = "" Then
                strMsg = "SCHEDULE FA F: Please enter the Name of Beneficiaries in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(j, 9).Text = "" Then
                strMsg = "SCHEDULE FA F: Please enter the address of Beneficiaries in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(j, 10).Text = "" Then
                strMsg = "SCHEDULE FA F: Please enter the Date since position held in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(j, 11).Text = "" Then
                strMsg = "SCHEDULE FA F: Please select an option from drop-down in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(j, 14).Text = "" Then
                strMsg = "SCHEDULE FA F: Please enter the Schedule where offered in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(j, 15).Text = "" Then
                strMsg = "SCHEDULE FA F: Please enter Item number of schedule in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAF"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'SchITR2FAG
        For j = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1
            ' Table G requires columns 1-3, 5, 6, 8 and 9.
            If sprITR2SchFAG_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "SCHEDULE FA G: Please enter the Country Code in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

            If sprITR2SchFAG_Sheet1.Cells(j, 2).Text = "" Then
                strMsg = "SCHEDULE FA G: Please enter the name of person in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "SCHEDULE FA G: Please enter the address of person in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(j, 5).Text = "" Then
                strMsg = "SCHEDULE FA G: Please enter the Nature of income in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(j, 6).Text = "" Then
                strMsg = "SCHEDULE FA G: PPlease select an option from drop-down in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(j, 8).Text = "" Then
                strMsg = "SCHEDULE FA G: Please enter the Schedule where offered in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(j, 9).Text = "" Then
                strMsg = "SCHEDULE FA G: Please enter Item number of schedule in row No." & (j + 1)
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 25
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprITR2SchFAG"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        ' When 44ADA is used (BP (56,5) > 0), the gross professional receipts must be present in
        ' the P&L. The test is P&L (7,7) plus (147,7). Example: both 0 or blank gives a sum of 0
        ' and a message.
        If Val(sprSchBP_Sheet1.Cells(56, 5).Value) > 0 And (Val(sprPLAccount_Sheet1.Cells(7, 7).Value) + Val(sprPLAccount_Sheet1.Cells(147, 7).Value)) = 0 Then
            strMsg = "Schedule BP: you have opted sec 44ADA in schedule BP but amount of Gross Receipt of Prefession in Profit & Loss a/c not filled."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 3

            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprPLAccount"

            WriteErrorFile(i, strMsg)
            i = i + 1
        End If


        'SchdTotal
        'HPIncome
        If (Val(txtHPIncome.Text) <> Val(txtHPTotal.Text)) And Val(txtHPTotal.Text) > 0 Then
            ' The house property total in Schedule TI is checked against the HP total only when
            ' the latter is positive. A zero or negative HP total skips this check.
            strMsg = "SCHEDULE TI : HP Income should be equal to Total of HouseProperty Income of ScheduleHP "
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtHPTotal"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'PGFromBusiness
        If (Val(txtPGFromBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(68, 5).Value)) And Val(sprSchBP_Sheet1.Cells(68, 5).Value) > 0 Then
            ' The business income in TI must equal BP (68,5), but only when BP (68,5) is positive.
            ' A business loss is not compared here.
            strMsg = "SCHEDULE TI : Bussiness Income should be equal to Total of Business Income of ScheduleBP"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtPGFromBusiness"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'PFFromSpeculativeBusiness
        If (Val(txtPFFromSpeculativeBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(73, 5).Value)) And Val(sprSchBP_Sheet1.Cells(73, 5).Value) > 0 And Val(sprSchBP_Sheet1.Cells(68, 5).Value) >= 0 Then
            ' Which speculative business figure is compared depends on the sign of BP (68,5). If
            ' it is zero or more, TI is compared with BP (73,5), and only when that is positive.
            ' If it is negative, TI is compared with the set-off sheet cell (4,4).
            strMsg = "SCHEDULE TI : Speculative Bussiness Income should be equal to Total of Speculative Business Income of ScheduleBP "
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(i, strMsg)
            i = i + 1
        ElseIf (Val(txtPFFromSpeculativeBusiness.Text) <> Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)) And Val(sprSchBP_Sheet1.Cells(68, 5).Value) < 0 Then
            strMsg = "SCHEDULE TI : Speculative Bussiness Income should be equal to Total of Speculative Business Income of ScheduleBP After Set Off "
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtPFFromSpeculativeBusiness"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'PFFromSpecifiedBusiness
        If (Val(txtPFFromSpecifiedBusiness.Text) <> Val(sprSchBP_Sheet1.Cells(78, 5).Value)) And Val(sprSchBP_Sheet1.Cells(68, 5).Value) >= 0 Then
            ' When BP (68,5) is zero or more, the specified business income in TI must equal BP
            ' (78,5). This includes the case where both are 0.
            strMsg = "SCHEDULE TI : Specified Bussiness Income should be equal to Total of Specified Business Income of ScheduleBP "
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(i, strMsg)
            i = i + 1
        ElseIf (Val(txtPFFromSpecifiedBusiness.Text) <> Val(sprBPSetOff_Sheet1.Cells(5, 4).Value)) And Val(sprSchBP_Sheet1.Cells(68, 5).Value) > 0 Then
            strMsg = "SCHEDULE TI : Specified Bussiness Income should be equal to Total of Specified Business Income of Schedule BP After Set Off "
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtPFFromSpecifiedBusiness"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'STCG15Per
        If (Val(txtSTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)) Then
            ' Each capital gains line of TI is compared with column 8 of the CG set-off sheet:
            ' rows 1, 2 and 3 for the short-term rates and rows 4 and 5 for the long-term rates.
            ' These are checked even when the values are 0.
            strMsg = "SCHEDULE TI : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCG Setoff Losses"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtSTCG15Per"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'STCG30Per
        If (Val(txtSTCG30Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)) Then
            strMsg = "SCHEDULE TI : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCG Setoff Losses"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtSTCG30Per"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'STGCAppRate
        If (Val(txtSTGCAppRate.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)) Then
            strMsg = "SCHEDULE TI : STCG@Applicable Rate should be equal to Total of STCG@Applicable Income of ScheduleCG Setoff Losses"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtSTCGAppRate"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'LTCG15Per
        If (Val(txtLTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)) Then
            strMsg = "SCHEDULE TI : LTCG@10Per should be equal to Total of LTCG@10Per Income of ScheduleCG Setoff Losses"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtLTCG10Per"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'LTCG20Per
        If (Val(txtLTCG20Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)) Then
            strMsg = "SCHEDULE TI : LTCG@20Per should be equal to Total of LTCG@20Per Income of ScheduleCG Setoff Losses"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtLTCG20Per"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'OtherIncome
        If (Val(txtOtherIncome.Text) <> Val(txtIncomeFrmOthSrc.Text)) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            ' The other-sources income is reconciled only when the Schedule OS total is positive.
            ' The special-rate income and race horse income below are always compared.
            strMsg = "SCHEDULE TI : Other Income should be equal to OtherSource Income of ScheduleOS"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtOtherIncome"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'Special Rate Inncome
        If Val(txtIncSplRate.Text) <> Val(txtIncChrgAtSpecialRate.Text) Then
            strMsg = "SCHEDULE TI : SpecialRate InCome should be equal to IncomeChargeable at SpecialRate of ScheduleOS"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtIncSplRate"
            WriteErrorFile(i, strMsg)
            i = i + 1

        End If
        'RaceHorseInncome
        If (Val(txtRaceHorseIncome.Text) <> Val(txtBalanceRaceHorseIncome.Text)) Then
            strMsg = "SCHEDULE TI : Other RaceHorse InCome should be equal to BalanceRaceHorse Income of ScheduleOS"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtRaceHorseIncome"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'LossesOfCurrentYear
        If (Val(txtLossesOfCurrentYear.Text) <> Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value + sprCurrYearSetoff_Sheet1.Cells(11, 3).Value + sprCurrYearSetoff_Sheet1.Cells(11, 4).Value)) Then
            ' The current-year loss set-off must equal columns 2-4 of row 11 of the CYLA sheet.
            ' The three raw cell values are added before Val is applied, whereas the next check
            ' applies Val to each BFLA cell separately.
            strMsg = "SCHEDULE TI : Lossess Of CurrentYear should be equal to Current Year Settoff of ScheduleCYLA"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtLossesOfCurrentYear"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'txtBfLossesSetOff
        If (Val(txtBfLossesSetOff.Text) <> Val(sprSetoffBfLosses_Sheet1.Cells(11, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 4).Value)) Then
            ' The brought-forward loss set-off in TI must equal the Val-converted sum of BFLA row
            ' 11, columns 2-4.
            strMsg = "SCHEDULE TI : Lossess Of BroughtForward should be equal to Brought Forward Year Settoff of ScheduleBFLA"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtBfLossesSetOff"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'ToatlIncome
        If (Val(txtSchSITotalIncome.Text) <> Val(txtSchdSITotal.Text)) Then
            strMsg = "SCHEDULE TI : SchSI ToatlIncome should be equal to Total Income of ScheduleSI"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtSchSITotalIncome"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'Deduction 10A/10AA
        If (Val(txtDeduction10A.Text) <> Val(txtTotal10A.Text) + Val(txtTotal10AA.Text)) Then
            ' The 10A/10AA deduction in TI must equal the two schedule totals added together.
            ' Example: 10A total 30000 and 10AA total 0 require a TI value of 30000.
            strMsg = "SCHEDULE TI : Deduction u/s 10A/10AA should be equal to Total Income of Schedule10A/10AA"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtDeduction10A"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'DeductionChaptVIAAllowable
        If (Val(txtDeductionChapVIA.Text) <> Val(txtTotalDeductionAllowable.Text)) Then
            strMsg = "SCHEDULE TI : Deduction u/s Chapter VI-A should be equal to Total Income of Schedule VI-A"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtDeductionChapVIA"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        ' Adds up column 2 of the Chapter VI-A deduction sheet. A message appears only when this
        ' sum is less than the allowable total. Example: 50000 + 20000 = 70000 against 80000
        ' allowable is reported, while against 60000 allowable it is not.
        Dblsum = 0
        For j = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            Dblsum = Dblsum + Val(sprDeduction_Sheet1.Cells(j, 2).Value)
        Next
        If Dblsum < Val(txtTotalDeductionAllowable.Text) Then
            strMsg = "Schedule VI-A : Applicable Amount should be same as Total "
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 20
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtDeductionChapVIA"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'AGRICULTUREINCOM
        If (Val(txtAgriIncome.Text) <> Val(txtNetAgriIncome.Text)) Then
            strMsg = "SCHEDULE TI : Agriculture Income should be equal to Gross Agriculture Income of ScheduleEI"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtAgriIncome"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'LossesOfCrYear
        If (Val(txtLossesOfCrYear.Text) <> Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value + sprBfCfLosses_Sheet1.Cells(10, 3).Value + sprBfCfLosses_Sheet1.Cells(10, 4).Value + sprBfCfLosses_Sheet1.Cells(10, 5).Value + sprBfCfLosses_Sheet1.Cells(10, 6).Value + sprBfCfLosses_Sheet1.Cells(10, 7).Value + sprBfCfLosses_Sheet1.Cells(10, 8).Value)) Then
            ' The carried-forward losses in TI are compared with the raw sum of CFL row 10,
            ' columns 2-8, converted with Val after adding.
            strMsg = "SCHEDULE TI : Lossess Of CarriedForward should be equal to BroughtForward CarriedForward Lossess of ScheduleCFL"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtLossesOfCrYear"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'ScheduleDeemed Section
        If (Val(txtDeemedTot115JC.Text) <> Val(sprSCHAMT_Sheet1.Cells(6, 3).Value)) Then
            ' The deemed total income and the deemed tax are each matched with one Schedule AMT
            ' cell, (6,3) and (7,3). The first message includes both amounts.
            strMsg = "SCHEDULE TI : Deemed total income u/s 115JC Rs." & Val(txtDeemedTot115JC.Text).ToString & " should be equal to Adjusted total income u/s 115JC(1) of Schedule AMT Rs." & Val(sprSCHAMT_Sheet1.Cells(6, 3).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtDeemedTot115JC"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'txtdeemedIncome
        If (Val(txtdeemedIncome.Text) <> Val(sprSCHAMT_Sheet1.Cells(7, 3).Value)) Then
            strMsg = "SCHEDULE TTI : Deemed Income Should be Equal to Tax Payable u/s 115JC of Schedule AMT."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 7
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtdeemedIncome"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'SpecialRateTax
        If (Val(txtSplRateTax.Text) <> Val(txtSITAXTotal.Text)) Then
            strMsg = "SCHEDULE TTI : Special Rate Tax should be equal to Tax Total of Schedule SI"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 7
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtSplRateTax"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'Tax Paid u/s 115JD
        If Val(txtGrossTaxLiability.Text) > Val(txtdeemedTax.Text) Then
            ' The 115JD credit is reconciled with Schedule AMTC (14,5) only when the gross tax
            ' liability exceeds the deemed tax. Otherwise this check is skipped.
            If (Val(txtTaxPaid115JD.Text) <> Val(sprSchAMTC_Sheet1.Cells(14, 5).Value)) Then
                strMsg = "SCHEDULE TTI : Tax Paid u/s 115JD should be equal to Tax Credit u/s 115JD Schedule AMTC"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 7
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtTaxPaid115JD"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        End If
        'Relief90
        If (Val(txtRelief90.Text) <> Val(txtTotIncDTAAppl.Text)) Then
            strMsg = "SCHEDULE TTI : Relief90 should be equal to TotalIncome of DTAA Applicable of ScheduleTR"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 6
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtRelief90"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'Relief91
        If (Val(txtRelief91.Text) <> Val(txtTotIncDTANotAppl.Text)) Then
            strMsg = "SCHEDULE TTI : Relief91 should be equal to TotalIncome of DTAA Not Applicable of ScheduleTR"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 7
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtRelief91"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'AdvanceTaxPaid
        If Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalAdvanceTax.Text) Then

            ' The advance tax in TTI is the sum of the advance tax and self-assessment tax boxes,
            ' and it must equal the payment schedule total. Example: 10000 + 5000 requires a total
            ' of 15000.
            strMsg = "SCHEDULE TTI : AdvanceTax Paid should be equal to Toatl AdvanceTax of ScheduleTaxPayment"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 7
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtAdvTaxPaid"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'TDSPaid
        If (Val(txtTDSPaid.Text) <> Val(txtTotalTDS2.Text) + Val(txtTotalTDS3.Text)) Then
            ' The TDS paid must equal the Form 16A total plus the 26QB total. TCS is compared with
            ' its own schedule total on its own.
            strMsg = "SCHEDULE TTI : TDS Paid should be equal to Toatl Amount Of TDS of ScheduleTDS16A,Schedule26QB"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 7

            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtTDSPaid"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If
        'TCSPaid
        If (Val(txtTCSPaid.Text) <> Val(txtTotalTCS.Text)) Then
            strMsg = "SCHEDULE TTI : TCS Paid should be equal to Toatl TCS of ScheduleTCS"
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 7
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "txtTCSPaid"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        ' Scans the used area of the CG accrual sheet from column 1, skipping column 0. Each
        ' negative cell adds its own identical message, so two negative cells add two rows.
        For j = 0 To sprSetOffCY_Sheet1.NonEmptyRowCount - 1
            For K As Int16 = 1 To sprSetOffCY_Sheet1.NonEmptyColumnCount - 1
                If Val(sprSetOffCY_Sheet1.Cells(j, K).Value) < 0 Then
                    strMsg = "Schedule CG2 : Value should not be negative in Accrual/receipt of Capital Gain"
                    sprErrorReport_Sheet1.Cells(i, 0).Tag = 15
                    sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSetOffCY"
                    WriteErrorFile(i, strMsg)
                    i = i + 1
                End If
            Next
        Next

        ' The four accrual-versus-BFLA totals are checked again in the same way. A mismatch
        ' therefore appears twice in the report, once from each block.
        If Not Val(sprSetoffBfLosses_Sheet1.Cells(4, 5).Value) = Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 5).Value)) Then
            strMsg = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG@15 " & Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 5).Value)).ToString & "should be equal to ,Schedule BFLA -STCG@15 " & Val(sprSetoffBfLosses_Sheet1.Cells(4, 5).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSetOffCY"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        If Not Val(sprSetoffBfLosses_Sheet1.Cells(6, 5).Value) = Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 5).Value)) Then
            strMsg = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG @ App " & Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 5).Value)).ToString & "should be equal to ,Schedule BFLA -STCG@ App " & Val(sprSetoffBfLosses_Sheet1.Cells(6, 5).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSetOffCY"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        If Not Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value) = Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 5).Value)) Then
            strMsg = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 10 " & Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 5).Value)).ToString & "should be equal to ,Schedule BFLA -LTCG@10 " & Val(sprSetoffBfLosses_Sheet1.Cells(7, 5).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSetOffCY"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        If Not Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value) = Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 5).Value)) Then
            strMsg = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 20 " & Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 5).Value)).ToString & " should be equal to ,Schedule BFLA -LTCG@20 " & Val(sprSetoffBfLosses_Sheet1.Cells(8, 5).Value).ToString
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 15
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprSetOffCY"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If

        'Schedule CFL
        j = 0
        ' The CFL loop has a fixed range. The Do/Loop Until j > 7 body runs for rows 0-7 only,
        ' whatever the number of used rows. Any row with a positive amount in column 9 needs a
        ' filing date in column 1.
        Do
            Dim str As String = ""
            str = sprBfCfLosses_Sheet1.Cells(j, 1).Text
            If Val(sprBfCfLosses_Sheet1.Cells(j, 9).Value) > 0 And str = "" Then
                strMsg = "Schedule CFL:Give date of filing in row No." & (j + 1).ToString
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 18
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprBfCfLosses"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If


            ' j is advanced by hand because this is a Do loop. Without the increment the loop
            ' would never reach j > 7.
            j = j + 1
        Loop Until j > 7

        'Schedule IT
        For j = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            ' The BSR code is required and must be at least 7 characters after trimming. Example:
            ' " 12345 " trims to 5 and is reported, while a 7-character code passes. Longer codes
            ' are not rejected.
            If sprAdvanceTax_Sheet1.Cells(j, 1).Text = "" Or Len(Trim(sprAdvanceTax_Sheet1.Cells(j, 1).Text)) < 7 Then
                strMsg = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " & (j + 1) & " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            ' The deposit date of each tax payment row must pass IsDate, and the challan serial
            ' must be present.
            If Not IsDate(sprAdvanceTax_Sheet1.Cells(j, 2).Text) Then
                strMsg = "TAX PAYMENT :Please give the correct date of deposit in Row No. " & (j + 1) & " of Schedule IT. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprAdvanceTax_Sheet1.Cells(j, 3).Text = "" Then
                strMsg = "TAX PAYMENT : Please give the Serial No. of Challan in Row No. " & (j + 1) & " of Schedule IT. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next


        For j = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            If sprTDS16A_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "TDS On Income (Form 16A Details) : Please give the TAN of Deductor in Row No. " & (j + 1) & " of Schedule TDS. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprTDS16A"

                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprTDS16A_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "TDS On Income (Form 16A Details) : Please give the Name of Deductor in Row No. " & (j + 1) & " of Schedule TDS. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprTDS16A"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            ' A Form 16A certificate number of 1-7 characters is reported. An empty value or one
            ' of 8 or more characters passes this check. Example: "123456" is reported, "00123456"
            ' passes.
            If Len(sprTDS16A_Sheet1.Cells(j, 2).Text) >= 1 And Len(sprTDS16A_Sheet1.Cells(j, 2).Text) <= 7 Then
                strMsg = "TDS On Income (Form 16A Details) : Please give the Certificate No 8 digit in Row No. " & (j + 1) & " of Schedule TDS. If not available Just put Double OO before the 6-digit number."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprTDS16A"

                WriteErrorFile(i, strMsg)
                i = i + 1
            End If

        Next

        'TDS26QB
        For j = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            If sprTDS26QB_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "TDS On Income (Form 26QB Details) : Please give the PAN of Buyer in Row No. " & (j + 1) & " of Schedule TDS3. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprTDS26QB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprTDS26QB_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "TDS On Income (Form 26QB Details) : Please give the Name of Buyer in Row No. " & (j + 1) & " of Schedule TDS3. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprTDS26QB"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            ' Form 26QB rows apply the same certificate length window, after checking that the
            ' buyer's PAN and name are present.
            If Len(sprTDS26QB_Sheet1.Cells(j, 2).Text) >= 1 And Len(sprTDS26QB_Sheet1.Cells(j, 2).Text) <= 7 Then
                strMsg = "TDS On Income (Form 26QB Details) : Please give the Certificate No 8 digit in Row No. " & (j + 1) & " of Schedule TDS3. If not available Just put Double OO before the 6-digit number."
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprTDS26QB"

                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next


        ' Each TCS row needs the collector's TAN and name. Amounts are not tested here.
        For j = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            If sprTCS_Sheet1.Cells(j, 0).Text = "" Then
                strMsg = "Schedule TCS: Please give the TAN of Collector in Row No. " & (j + 1) & " of Schedule TCS. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprTCS"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            If sprTCS_Sheet1.Cells(j, 1).Text = "" Then
                strMsg = "Schedule TCS: Please give the Name of Collector in Row No. " & (j + 1) & " of Schedule TCS. If not applicable leave the Table blank no need to give zero"
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 23
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprTCS"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
        Next

        'Schedule EI
        Dblsum = 0
        For j = 0 To sprExempt_Sheet1.NonEmptyRowCount - 1
            ' .Text.Length is used directly on the cell text. Descriptions longer than 75
            ' characters are reported, with a row number from 1.
            If sprExempt_Sheet1.Cells(j, 0).Text.Length > 75 Then
                strMsg = "Schedule EI: Please give Description upto 75 Character in Row No. " & (j + 1) & ""
                sprErrorReport_Sheet1.Cells(i, 0).Tag = 22
                sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprExempt"
                WriteErrorFile(i, strMsg)
                i = i + 1
            End If
            ' Column 1 amounts are added up in the same loop. After the loop the total must equal
            ' txtOtherExemptIncome exactly.
            Dblsum = Dblsum + Val(sprExempt_Sheet1.Cells(j, 1).Value)

        Next
        If Not (Val(txtOtherExemptIncome.Text) = Dblsum) Then
            strMsg = "Schedule EI: Total of Description should be same as Total desplay."
            sprErrorReport_Sheet1.Cells(i, 0).Tag = 22
            sprErrorReport_Sheet1.Cells(i, 1).Tag = "sprExempt"
            WriteErrorFile(i, strMsg)
            i = i + 1
        End If


        ' This warning is shown in a message box only. It adds no report row, so it does not
        ' change blncheck or the outcome chosen below.
        If cboSec44ABabYesNo.Text = "Yes" And cboAccountant.Text = "No" Then
            MsgBox("You have selected option Liable to 44AB Audited but account not Audited.")
        End If

        ' The final result depends only on whether any report row is non-empty. Every check above
        ' affects the outcome through the report sheet, not through blncheck.
        If sprErrorReport_Sheet1.NonEmptyRowCount > 0 Then blncheck = False
        ' A clean result with intButton 0 confirms the validation and calls ComputationDetails,
        ' then leaves the routine.
        If blncheck = True And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ComputationDetails()
            Exit Sub
        ElseIf blncheck = False And intButton = 1 Then
            ' With intButton 1 and messages present, the user is told the file at filePath was
            ' written but failed validation, and tab 26 is selected.
            MsgBox("XML file Generated in " & filePath & " but Error found During Validation.", MsgBoxStyle.Critical)
            TabControl1.SelectTab(26)
            Exit Sub
        ElseIf blncheck = True And intButton = 1 Then
            ' With intButton 1 and no messages, a positive tax payable gets a critical reminder
            ' about the payment details. Otherwise an information box recommends checking the
            ' return.
            If Val(txtTaxPayable.Text) > 0 Then
                MsgBox("XML File is a valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & ControlChars.NewLine & "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical)
            Else
                MsgBox("Valid XML File Genarated ." & ControlChars.NewLine & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information)
            End If
            ' After a clean run on a generated file, schema validation is run on filePath with the
            ' argument "5", and ComputationDetails follows. The acknowledgement click handler is
            ' then called with Nothing for sender and event args, unless blnNonAck is set.
            SchemaValidation("5", filePath)
            ComputationDetails()
            If Not blnNonAck Then PicNonEReturnAckno_Click(Nothing, Nothing)
        Else
            ' This branch covers intButton 0 with messages present and any intButton value other
            ' than 0 or 1. It selects tab 26 in every such case.
            TabControl1.SelectTab(26)
            Exit Sub
        End If


    End Sub

End Class
