''' <summary>
''' Runs a fixed sequence of completeness checks over the current assessee's return data and lists
''' each failure as a row in the sprValidation grid, with a category tag beside each message.
''' CheckValidationError reads shared values (dtAssessee, strAssesseeStatus, intAssesseeNo, strAY,
''' dtIncomeHead, dtTaxDetails, blnNewTaxRegime), queries tables through Connect, and reads controls
''' on frmTaxDetail, frmIncomeHead and frmAssesseeIndex. Every failure goes through WriteErrorFile,
''' which writes at the running row counter. The checks run on load and again from the refresh
''' picture, which also pushes the error count and colour back to frmTaxDetail and sets
''' blnErrorFound. Double-clicking a row uses its tag to open the form where the data can be
''' corrected.
''' </summary>
Public Class frmErrorValidationMsg
    ''' <summary>
    ''' On load the three panels are passed to TextBackColor first, and then the grid is filled
    ''' once. Only the refresh handler updates the count label on frmTaxDetail.
    ''' </summary>
    Private Sub frmErrorValidationMsg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call TextBackColor(Panel1)
        Call TextBackColor(Panel2)
        Call TextBackColor(pnlValidationmsg)
        Call CheckValidationError()
    End Sub


    ''' <summary>
    ''' Builds the full error list from scratch on each call. intRowNum is the next grid row to
    ''' write and goes up by one after each message, so messages appear in check order with no gaps,
    ''' starting at row 0. Lookups such as dtAssessee.Rows(0) need at least one row. If a lookup or
    ''' query throws, the Catch below logs and reports the exception and skips the remaining checks.
    ''' </summary>
    Public Sub CheckValidationError()

        Try
            Dim i As Integer
            Dim strText As String
            Dim intRowNum As Integer = 0

            Dim dtTDS As DataTable
            Dim VDAAmt As Double

            Dim dtAdvTax As DataTable
            Dim dtFor10IEA As DataTable


            ' Setting the row count to 0 drops every row from the previous run, and the 20 that
            ' follows supplies blank rows. Blank rows hold no text, so NonEmptyRowCount in the
            ' refresh handler counts only written messages.
            sprValidation_Sheet1.RowCount = 0
            sprValidation_Sheet1.RowCount = 20

            'Genral Infomation Phase
            If dtAssessee.Rows(0)("PAN").ToString = "" Then
                ' Each assessee field is converted with ToString before it is compared with empty
                ' text, so a DBNull value counts as missing just like blank text. All these checks
                ' are tagged GenInfo, which the double-click handler maps to frmAssesseeIndex.
                strText = "Assessee Details-Please fill PAN no."
                Call WriteErrorFile(intRowNum, strText, "GenInfo")
                intRowNum = intRowNum + 1
            End If

            If dtAssessee.Rows(0)("LastName").ToString = "" Then
                strText = "Assessee Details-Please fill last name."
                Call WriteErrorFile(intRowNum, strText, "GenInfo")
                intRowNum = intRowNum + 1
            End If

            If dtAssessee.Rows(0)("status").ToString = "" Then
                strText = "Assessee Details-Please fill Status."
                Call WriteErrorFile(intRowNum, strText, "GenInfo")
                intRowNum = intRowNum + 1
            End If


            If dtAssessee.Rows(0)("DOB").ToString = "" Then
                strText = "Assessee Details-Please fill DOB."
                Call WriteErrorFile(intRowNum, strText, "GenInfo")
                intRowNum = intRowNum + 1
            End If

            If dtAssessee.Rows(0)("PAFlat").ToString = "" Then
                strText = "Assessee Details-Please fill Flat/Block No."
                Call WriteErrorFile(intRowNum, strText, "GenInfo")
                intRowNum = intRowNum + 1
            End If

            If dtAssessee.Rows(0)("PATown").ToString = "" Then
                strText = "Assessee Details-Please fill Town/City."
                Call WriteErrorFile(intRowNum, strText, "GenInfo")
                intRowNum = intRowNum + 1
            End If

            If dtAssessee.Rows(0)("PAArea").ToString = "" Then
                strText = "Assessee Details-Please fill Area/Locality."
                Call WriteErrorFile(intRowNum, strText, "GenInfo")
                intRowNum = intRowNum + 1
            End If


            If dtAssessee.Rows(0)("PAPin").ToString = "" Then
                strText = "Assessee Details-Please fill PIN No.."
                Call WriteErrorFile(intRowNum, strText, "GenInfo")
                intRowNum = intRowNum + 1
            End If


            If dtAssessee.Rows(0)("PAState").ToString = "" Then
                strText = "Assessee Details-Please Select State."
                Call WriteErrorFile(intRowNum, strText, "GenInfo")
                intRowNum = intRowNum + 1
            End If

            If dtAssessee.Rows(0)("PAMobileNo").ToString = "" Then
                strText = "Assessee Details-Please fill Mobile no."
                Call WriteErrorFile(intRowNum, strText, "GenInfo")
                intRowNum = intRowNum + 1
            End If

            If dtAssessee.Rows(0)("eFileMail").ToString = "" Then
                strText = "Assessee Details-Please fill Email ID."
                Call WriteErrorFile(intRowNum, strText, "GenInfo")
                intRowNum = intRowNum + 1
            End If

            ' AuthPAN is required only for statuses other than Individual. An individual with an
            ' empty AuthPAN gets no message.
            If strAssesseeStatus <> "Individual" Then


                If dtAssessee.Rows(0)("AuthPAN").ToString = "" Then
                    strText = "Assessee Details-Please fill Verification Details."
                    Call WriteErrorFile(intRowNum, strText, "GenInfo")
                    intRowNum = intRowNum + 1
                End If
            End If

            ' Bank rows are read for the assessee only, with no AY filter. No rows at all gives
            ' one message. Otherwise each row is checked on its own and its messages carry the
            ' one-based row number, so a second bank row with an empty name reports row no.2.
            strSql = "select IFSCCode,BankName,AccountNumber,AccountType from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
            Dim dtBank As DataTable = Connect.GetTable(strSql)
            If dtBank.Rows.Count = 0 Then
                strText = "Assessee Details-Please fill Bank Details."
                Call WriteErrorFile(intRowNum, strText, "GenInfo")
                intRowNum = intRowNum + 1
            ElseIf dtBank.Rows.Count > 0 Then
                For i = 0 To dtBank.Rows.Count - 1
                    ' The IFSC fails when it is empty or its length is anything but 11. A
                    ' 10-character code and a 12-character code both produce the message, and an
                    ' empty code has length 0, so it fails on both tests.
                    If dtBank.Rows(i)("IFSCCode").ToString = "" Or Not Len(dtBank.Rows(i)("IFSCCode").ToString) = 11 Then
                        strText = "Assessee Details-Please fill IFSC Code in Bank Details at row no." & (i + 1).ToString
                        Call WriteErrorFile(intRowNum, strText, "GenInfo")
                        intRowNum = intRowNum + 1
                    End If
                    If dtBank.Rows(i)("BankName").ToString = "" Then
                        strText = "Assessee Details-Please fill Bank name in Bank Details at row no." & (i + 1).ToString
                        Call WriteErrorFile(intRowNum, strText, "GenInfo")
                        intRowNum = intRowNum + 1
                    End If
                    If dtBank.Rows(i)("AccountNumber").ToString = "" Then
                        strText = "Assessee Details-Please fill Account No in Bank Details at row no." & (i + 1).ToString
                        Call WriteErrorFile(intRowNum, strText, "GenInfo")
                        intRowNum = intRowNum + 1
                    End If
                    If dtBank.Rows(i)("AccountType").ToString = "" Then
                        strText = "Assessee Details-Please fill Account Type in Bank Details at row no." & (i + 1).ToString
                        Call WriteErrorFile(intRowNum, strText, "GenInfo")
                        intRowNum = intRowNum + 1
                    End If

                Next
            End If

            'Sub Residence status
            If strAssesseeStatus = "Individual" Then

                ' Residential status is required only for individuals and must exist for the
                ' current AY. Any row for that assessee and year satisfies the check, whatever its
                ' contents.
                strSql = "Select * from Ass_ResidentStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim dtStatus As DataTable = Connect.GetTable(strSql)
                If dtStatus.Rows.Count = 0 Then
                    strText = "Sub Residence Status-Please fill Residence status"
                    Call WriteErrorFile(intRowNum, strText, "ResStatus")
                    intRowNum = intRowNum + 1
                End If
            End If

            ' strAY is compared as text. Every year is written as four digits, a hyphen and two
            ' digits, so character order matches year order: for example "2025-26" >= "2021-22"
            ' because the fourth character 5 sorts after 1. The whole Form 10IEA/10IFA block below
            ' runs only from 2021-22 onward.
            If (strAY >= "2021-22") Then
                strSql = "select CurrentAYStatus from Form10IEDetls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim dtForm10IE As DataTable = Connect.GetTable(strSql)
                ' blnOldregimeSelectForBPiE becomes True when the Form10IEDetls row for this year
                ' holds any of the three listed CurrentAYStatus values. A missing row or any other
                ' value leaves it False. It is consulted only in the co-operative check near the
                ' end of this block.
                Dim blnOldregimeSelectForBPiE As Boolean = False
                If dtForm10IE.Rows.Count > 0 Then
                    Select Case dtForm10IE.Rows(0)("CurrentAYStatus").ToString
                        Case "Optingnow"
                            blnOldregimeSelectForBPiE = True
                        Case "Continuetoopt"
                            blnOldregimeSelectForBPiE = True
                        Case "Optout"
                            blnOldregimeSelectForBPiE = True
                    End Select
                End If

                ' The first Form10IEADetls row, if there is one, fills the flags and
                ' acknowledgement numbers declared below. Each flag starts False and each
                ' acknowledgement number starts empty. With no row, none of the 10IEA checks
                ' inside the block below are reached.
                strSql = "select * from Form10IEADetls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                dtFor10IEA = Connect.GetTable(strSql)
                Dim strAckNo10IEA As String = ""
                Dim BlnOutnewtaxAOldregimeYes As Boolean = False
                Dim BlnOutnewtaxAOldregimeNo As Boolean = False
                Dim strAckNo10IEA1 As String = ""
                Dim blnBPIncome As Boolean = False
                Dim BlnOutnewtaxAIIANewregimeYes As Boolean = False
                Dim strAckNoAIIA As String = ""
                Dim BlnOutnewtaxBIOldregimeYes As Boolean = False
                Dim strAckNo10IEA2 As String = ""
                Dim BlnOutnewtaxBINewregimeYes As Boolean = False
                Dim strAckNo10IEA3 As String = ""
                Dim strReturnType As String = frmTaxDetail.cboReturn.Text
                ' blnBPIncome is True only when Val of the BP column in the first dtIncomeHead row
                ' is exactly 1. A value such as 2, or a blank, leaves it False.
                If dtIncomeHead.Rows.Count > 0 Then
                    If Val(dtIncomeHead.Rows(0)("BP").ToString) = 1 Then
                        blnBPIncome = True
                    End If
                End If
                If dtFor10IEA.Rows.Count > 0 Then
                    ' From 2026-27 each of the four OutnewtaxRegime115BAC columns drives its own
                    ' flag and its own acknowledgement number, and only the exact text "Yes"
                    ' counts.
                    If (strAY >= "2026-27") Then
                        If dtFor10IEA.Rows(0)("OutnewtaxRegime115BAC").ToString = "Yes" Then
                            BlnOutnewtaxAOldregimeYes = True
                            strAckNo10IEA = dtFor10IEA.Rows(0)("Form10IEAAckno").ToString
                        End If
                        If dtFor10IEA.Rows(0)("OutnewtaxRegime115BAC1").ToString = "Yes" Then
                            BlnOutnewtaxAIIANewregimeYes = True
                            strAckNoAIIA = dtFor10IEA.Rows(0)("Form10IEAAckno1").ToString
                        End If
                        If dtFor10IEA.Rows(0)("OutnewtaxRegime115BAC2").ToString = "Yes" Then
                            BlnOutnewtaxBIOldregimeYes = True
                            strAckNo10IEA2 = dtFor10IEA.Rows(0)("Form10IEAAckno2").ToString
                        End If
                        If dtFor10IEA.Rows(0)("OutnewtaxRegime115BAC3").ToString = "Yes" Then
                            BlnOutnewtaxBINewregimeYes = True
                            strAckNo10IEA3 = dtFor10IEA.Rows(0)("Form10IEAAckno3").ToString
                        End If
                    Else
                        ' Before 2026-27 the columns carry different answers. The first column
                        ' needs the exact text "Yes-within the due date", and the second sets the
                        ' No flag when it reads "No". The third and fourth fold into the same
                        ' old-regime flag. Each later "Yes" overwrites strAckNo10IEA, so if both
                        ' the third and fourth columns read "Yes", it ends up holding
                        ' Form10IEAAckno3.
                        If dtFor10IEA.Rows(0)("OutnewtaxRegime115BAC").ToString = "Yes-within the due date" Then
                            BlnOutnewtaxAOldregimeYes = True
                            strAckNo10IEA = dtFor10IEA.Rows(0)("Form10IEAAckno").ToString
                        End If
                        If dtFor10IEA.Rows(0)("OutnewtaxRegime115BAC1").ToString = "No" Then
                            BlnOutnewtaxAOldregimeNo = True
                            strAckNo10IEA1 = dtFor10IEA.Rows(0)("Form10IEAAckno1").ToString
                        End If
                        If dtFor10IEA.Rows(0)("OutnewtaxRegime115BAC2").ToString = "Yes" Then
                            BlnOutnewtaxAOldregimeYes = True
                            strAckNo10IEA = dtFor10IEA.Rows(0)("Form10IEAAckno2").ToString
                        End If
                        If dtFor10IEA.Rows(0)("OutnewtaxRegime115BAC3").ToString = "Yes" Then
                            BlnOutnewtaxAOldregimeYes = True
                            strAckNo10IEA = dtFor10IEA.Rows(0)("Form10IEAAckno3").ToString
                        End If
                    End If

                    ' The regime checks below apply only when the status text contains none of
                    ' Firm, Co-operative or Trust and does not end with Company. For example a
                    ' status of "Individual" passes, while any status ending in Company is
                    ' excluded.
                    If Not strAssesseeStatus.Contains("Firm") And Not strAssesseeStatus.Contains("Co-operative") And
                        Not strAssesseeStatus.EndsWith("Company") And Not strAssesseeStatus.Contains("Trust") Then
                        ' Both date boxes must parse as dates before either is converted with
                        ' CDate. A return date later than the due date, from 2024-25 on and with
                        ' the old regime chosen, gives the message.
                        If IsDate(frmTaxDetail.mskDueDate.Text) And IsDate(frmTaxDetail.mskReturnDate.Text) Then
                            If CDate(frmTaxDetail.mskReturnDate.Text) > CDate(frmTaxDetail.mskDueDate.Text) Then
                                If strAY >= "2024-25" And blnNewTaxRegime = False Then
                                    strText = "old tax regime is not aplicable after ITR due date.ignore if 10IEA form fill within dua date"
                                    Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                    intRowNum = intRowNum + 1
                                End If
                            End If
                        End If

                        ' The requirements in this block apply only when business income is marked
                        ' in dtIncomeHead.
                        If blnBPIncome = True Then
                            If dtFor10IEA.Rows.Count = 0 Then
                                strText = "Please select Yes/No option in Form 10IEA Details."
                                Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                intRowNum = intRowNum + 1
                            End If

                            ' Under the 2026-27 rules the ElseIf chain reports at most one missing
                            ' acknowledgement number, tested in the order A, A ii (a), A ii b(i),
                            ' B i. For example, if the A and B i answers are both Yes with empty
                            ' numbers, only the A message appears until that number is filled.
                            If (strAY >= "2026-27") Then
                                If BlnOutnewtaxAOldregimeYes = True And strAckNo10IEA = "" Then
                                    strText = " Form 10IEA-(A) Please fill form 10IEA details for opt Old tax regime"
                                    Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                    intRowNum = intRowNum + 1
                                ElseIf BlnOutnewtaxAIIANewregimeYes = True And strAckNoAIIA = "" Then
                                    strText = "Form 10IEA-(A) ii (a) Please fill form 10IEA Ack no.for opt New tax regime"
                                    Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                    intRowNum = intRowNum + 1
                                ElseIf BlnOutnewtaxBIOldregimeYes = True And strAckNo10IEA2 = "" Then
                                    strText = "Form 10IEA-(A) ii b(i) Please fill form 10IEA Ack no.for opt New tax regime"
                                    Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                    intRowNum = intRowNum + 1
                                ElseIf BlnOutnewtaxBINewregimeYes = True And strAckNo10IEA3 = "" Then
                                    strText = "Form 10IEA-(B) i  Please fill form 10IEA Ack no.for opt Old tax regime"
                                    Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                    intRowNum = intRowNum + 1
                                End If
                                ' With the old regime chosen (blnNewTaxRegime False), a Yes under
                                ' A ii (a) or A ii b(i) is reported. If neither of those holds,
                                ' the B i message appears when both the A flag and the B i flag
                                ' are False.
                                If blnNewTaxRegime = False Then
                                    If BlnOutnewtaxAIIANewregimeYes = True Then
                                        strText = "Form 10IEA-(A) ii (a) You have Selected New tax regime"
                                        Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                        intRowNum = intRowNum + 1
                                    ElseIf BlnOutnewtaxBIOldregimeYes = True Then
                                        strText = "Form 10IEA-(A) ii (bi) You have Selected New tax regime "
                                        Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                        intRowNum = intRowNum + 1
                                    ElseIf BlnOutnewtaxAOldregimeYes = False And BlnOutnewtaxBINewregimeYes = False Then
                                        strText = "Form 10IEA-(B) i  You have Selected New tax regime"
                                        Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                        intRowNum = intRowNum + 1
                                    End If
                                End If
                                ' With the new regime chosen, an A answer without A ii (a) or A ii
                                ' b(i) is reported, and a B i Yes without an A Yes is reported.
                                ' The first condition needs the A flag True and the second needs
                                ' it False, so at most one message comes from here.
                                If blnNewTaxRegime = True Then
                                    If BlnOutnewtaxAOldregimeYes = True And BlnOutnewtaxBIOldregimeYes = False And BlnOutnewtaxAIIANewregimeYes = False Then
                                        strText = "Form 10IEA-(A) ii (bi) You have Selected old tax regime "
                                        Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                        intRowNum = intRowNum + 1
                                    End If
                                    If BlnOutnewtaxAOldregimeYes = False And BlnOutnewtaxBINewregimeYes = True Then
                                        strText = "Form 10IEA-(B) i  You have Selected old tax regime"
                                        Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                        intRowNum = intRowNum + 1
                                    End If
                                End If
                            ElseIf (strAY >= "2025-26") Then
                                ' For 2025-26, with the old regime chosen, both branches write the
                                ' same message whenever strAckNo10IEA is empty, so the
                                ' acknowledgement number itself is what must be filled.
                                If Not blnNewTaxRegime Then
                                    If BlnOutnewtaxAOldregimeYes = True And strAckNo10IEA = "" Then
                                        strText = "Please fill form 10IEA details for old tax regime"
                                        Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                        intRowNum = intRowNum + 1
                                    Else
                                        If strAckNo10IEA = "" Then
                                            strText = "Please fill form 10IEA details for old tax regime"
                                            Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                            intRowNum = intRowNum + 1
                                        End If
                                    End If
                                End If

                                ' With the new regime chosen for 2025-26, an old-regime Yes needs
                                ' Form10IEAAckno1 filled. The wording depends on the No flag from
                                ' the second column: when it is False the message asks for the
                                ' form details, and when it is True it asks for the
                                ' acknowledgement number.
                                If blnNewTaxRegime = True Then
                                    If BlnOutnewtaxAOldregimeYes = True And BlnOutnewtaxAOldregimeNo = False And strAckNo10IEA1 = "" Then
                                        strText = "Please fill form 10IEA details for Re-entering in New tax regime"
                                        Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                        intRowNum = intRowNum + 1
                                    ElseIf BlnOutnewtaxAOldregimeYes = True And BlnOutnewtaxAOldregimeNo = True And strAckNo10IEA1 = "" Then
                                        strText = "Please fill form 10IEA Ack no.for Re-entering in New tax regime"
                                        Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                        intRowNum = intRowNum + 1
                                    ElseIf BlnOutnewtaxAOldregimeYes = True And strAckNo10IEA1 = "" Then
                                        strText = "Please fill form 10IEA Ack no.for Re-entering in New tax regime"
                                        Call WriteErrorFile(intRowNum, strText, "Form10IEA")
                                        intRowNum = intRowNum + 1
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                '----------------------10IFA form validation
                strSql = "select Form10IFAAckno from Form10IFADetls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                ' The 10IFA acknowledgement number comes from the first Form10IFADetls row for the
                ' year and stays empty when there is none. It is consulted only in the
                ' co-operative checks below.
                Dim dtForm10IFA As DataTable = Connect.GetTable(strSql)
                Dim strform10ifaack As String = ""
                If dtForm10IFA.Rows.Count > 0 Then
                    strform10ifaack = dtForm10IFA.Rows(0)("Form10IFAAckno").ToString
                End If

                If strAssesseeStatus.Contains("Co-operative") Then
                    ' These checks apply to co-operatives with both dates valid. A late return
                    ' with the new regime chosen gives a 10IFA message. The ElseIf belongs to the
                    ' late-return test, so the txtDOB checks run only for a return on or before
                    ' the due date, and they are skipped when txtDOB is not a date.
                    If IsDate(frmTaxDetail.mskDueDate.Text) And IsDate(frmTaxDetail.mskReturnDate.Text) Then
                        If CDate(frmTaxDetail.mskReturnDate.Text) > CDate(frmTaxDetail.mskDueDate.Text) Then
                            If blnNewTaxRegime = True Then
                                strText = "New tax regime is not aplicable after ITR due date."
                                Call WriteErrorFile(intRowNum, strText, "Form10IFA")
                                intRowNum = intRowNum + 1
                            End If
                        ElseIf IsDate(frmAssesseeIndex.txtDOB.Text) Then
                            ' A txtDOB on or after 01/04/2023 needs the 10IFA acknowledgement
                            ' number under the new regime. An earlier date gets the 10IF message
                            ' instead, unless blnOldregimeSelectForBPiE was set from Form10IEDetls
                            ' above.
                            If CDate(frmAssesseeIndex.txtDOB.Text) >= CDate("01/04/2023") Then
                                If blnNewTaxRegime = True And strform10ifaack = "" Then
                                    strText = " Please fill form 10IFA details for New tax regime u/s 115BAE a new manufacturing co-operative society set up on or after 01.04.2023"
                                    Call WriteErrorFile(intRowNum, strText, "Form10IFA")
                                    intRowNum = intRowNum + 1
                                End If
                            Else
                                If blnNewTaxRegime = True And blnOldregimeSelectForBPiE = False Then
                                    strText = "Please fill form 10IF details for New tax regime u/s 115BAD"
                                    Call WriteErrorFile(intRowNum, strText, "Form10IF")
                                    intRowNum = intRowNum + 1
                                End If

                            End If
                        End If
                    End If
                End If

            End If

            '-----------------below common validation for others----------------

            'Income from Business or Profession phase
            If frmIncomeHead.chkBP.Checked = True Then

                ' Business-head checks run only while chkBP on frmIncomeHead is ticked, and they
                ' use the first BussYesNoDtls row for the year. With no row the yes/no questions
                ' are not checked, but the audit check further down still runs.
                strSql = "Select * from BussYesNoDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim dtBP As DataTable = Connect.GetTable(strSql)
                If dtBP.Rows.Count > 0 Then
                    If dtBP.Rows(0)("DeemedSecApp").ToString = "No" And dtBP.Rows(0)("Exceed1Crore").ToString = "" Then
                        strText = "Business Head-Select Whether during the year Total sales/turnover/gross receipts of business exceeds Rs. 1 crores but does not exceed Rs. 10 crores?"
                        Call WriteErrorFile(intRowNum, strText, "BP")
                        intRowNum = intRowNum + 1
                    End If

                    ' When Exceed1Crore is Yes, the message appears only if both AgregateReceive
                    ' and AgregateExp are empty; filling either one clears it.
                    If dtBP.Rows(0)("Exceed1Crore").ToString = "Yes" And dtBP.Rows(0)("AgregateReceive").ToString = "" And dtBP.Rows(0)("AgregateExp").ToString = "" Then
                        strText = "Business Head-If  Whether during the year Total sales/turnover/gross receipts of business exceeds Rs. 1 crores but does not exceed Rs. 10 crores? is 'Yes' then select respective option"
                        Call WriteErrorFile(intRowNum, strText, "BP")
                        intRowNum = intRowNum + 1
                    End If

                    ' For a company whose PreAYYN holds anything but NA or blank, the message
                    ' needs PreAY, Ackno and AckDate all to be empty. Filling any one of them
                    ' suppresses it.
                    If strAssesseeStatus.EndsWith("Company") Then
                        If Not (dtBP.Rows(0)("PreAYYN").ToString = "NA" Or dtBP.Rows(0)("PreAYYN").ToString = "") Then
                            If dtBP.Rows(0)("PreAY").ToString = "" And dtBP.Rows(0)("Ackno").ToString = "" And dtBP.Rows(0)("AckDate").ToString = "" Then
                                strText = "Business Head-if you opted section 115BA/115BAA/115BAB any previous year? then fill AY,AckNo and Date of filing"
                                Call WriteErrorFile(intRowNum, strText, "BP")
                                intRowNum = intRowNum + 1
                            End If
                        End If
                    End If

                End If
                ' AuditSection and AuditorPAN are read from separate tables for the same assessee
                ' and year, and the two are combined only in the test below.
                strSql = "SELECT AuditSection " &
                             "FROM BusinessProfessionDetails " &
                             "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                Dim dtBussinessType As DataTable = Connect.GetTable(strSql)


                strSql = "Select AuditorPAN from BussOtherInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim dtAudiPAN As DataTable = Connect.GetTable(strSql)

                Dim strAudio, strAudPAN As String
                strAudio = ""
                strAudPAN = ""

                ' Each loop overwrites its variable, so only the last row's value survives. With
                ' no rows both values stay empty, and because the test below needs AuditSection to
                ' be exactly 44AB, no rows means no message.
                If dtBussinessType.Rows.Count > 0 Then
                    For i = 0 To dtBussinessType.Rows.Count - 1
                        strAudio = dtBussinessType.Rows(i)("AuditSection").ToString
                    Next
                End If

                If dtAudiPAN.Rows.Count > 0 Then
                    For i = 0 To dtAudiPAN.Rows.Count - 1
                        strAudPAN = dtAudiPAN.Rows(i)("AuditorPAN").ToString
                    Next
                End If

                If strAudio = "44AB" And strAudPAN = "" Then
                    strText = "Business Head-Please fill Auditor Details(Not required for income from Firm/AOP/BOI)"
                    Call WriteErrorFile(intRowNum, strText, "BP")
                    intRowNum = intRowNum + 1
                End If
            End If
            'partner details check with verifictaion if ITR-5
            If frmTaxDetail.cboReturn.Text = "ITR-5" Then
                ' For ITR-5 the member PANs come from BussPartner for firms and from
                ' AOPIncomeAllocation for statuses starting with AOP or BOI. Only the row count is
                ' tested: no partner or member rows at all gives the message, and the PANs
                ' themselves are not compared here.
                If strAssesseeStatus.Contains("Firm") Then
                    strSql = "SELECT PartnerPAN " &
                                "FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' order by SrNo"
                ElseIf strAssesseeStatus.StartsWith("AOP") Or strAssesseeStatus.StartsWith("BOI") Then
                    strSql = "Select PartnerPAN from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
                End If

                Dim dtBP As DataTable = Connect.GetTable(strSql)

                If dtBP.Rows.Count = 0 Then
                    strText = "Business Head-PAN Mentioned in Verification should be Match with PAN mentioned in Partner/Member Details."
                    Call WriteErrorFile(intRowNum, strText, "BP")
                    intRowNum = intRowNum + 1
                End If
            End If

            ' Capital Gain phase
            strSql = "Select Sum(SalePrice) As VDA from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and AssetType='Virtual Digital Asset'"
            ' The total VDA sale price for the year is used below only to see whether any VDA sale
            ' was entered. A zero total is treated as no VDA entry.
            VDAAmt = Val(Connect.GetSqlvalue(strSql, Nothing))
            ' Both TDS summaries leave out rows whose TDSfor is filled. The first groups the 194S
            ' sections; the second groups all TDS rows by Description. Each 194S group is tested
            ' separately, so two distinct 194S sections with no VDA sale give the message twice.
            strSql = "Select Sum(Amountpaid) As AmountPaid,Section from TDSDetails where Section like '194S%' And AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' AND (TDSfor='' or TDSfor is Null) Group By Section"
            dtTDS = Connect.GetTable(strSql)
            strSql = "Select Sum(Amountpaid) As AmountPaid,Description from TDSDetails where TDSTCS='TDS' and AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' AND (TDSfor='' or TDSfor is Null) Group By Description"
            Dim dtDescription As DataTable = Connect.GetTable(strSql)
            If dtTDS.Rows.Count > 0 Then
                For i = 0 To dtTDS.Rows.Count - 1
                    If dtTDS.Rows(i)("Section").ToString.StartsWith("194S") Then
                        If VDAAmt = 0 Then
                            strText = "TDS deducted u/s 194S(VDA) in 26AS but VDA details not fill in capital gain."
                            Call WriteErrorFile(intRowNum, strText, "CG")
                            intRowNum = intRowNum + 1
                        End If
                    End If

                Next
            End If

            ' When any TDS description group exists but dtIncomeHead has no row, the income head
            ' is requested once. The per-head checks below need that row, so they are skipped in
            ' this case.
            If dtDescription.Rows.Count > 0 Then
                If dtIncomeHead.Rows.Count = 0 Then
                    strText = "Please Select Income Head in computation If TDS deducted in 26AS."
                    Call WriteErrorFile(intRowNum, strText, "IncHead")
                    intRowNum = intRowNum + 1
                End If
            End If

            ' Each description group yields at most one message, chosen by the first prefix that
            ' matches. A blank description is tagged 26AS and the others IncHead. A head counts as
            ' selected when Val of its dtIncomeHead column is nonzero.
            If dtDescription.Rows.Count > 0 And dtIncomeHead.Rows.Count > 0 Then
                For i = 0 To dtDescription.Rows.Count - 1
                    If dtDescription.Rows(i)("Description").ToString = "" Then
                        strText = "Please Select Income head in 26AS if TDS deducted"
                        Call WriteErrorFile(intRowNum, strText, "26AS")
                        intRowNum = intRowNum + 1
                    ElseIf dtDescription.Rows(i)("Description").ToString.StartsWith("from Salary") And Val(dtIncomeHead.Rows(0)("Sal").ToString) = 0 Then
                        strText = "Please Select Salary Income head If TDS deducted from Salary in 26AS."
                        Call WriteErrorFile(intRowNum, strText, "IncHead")
                        intRowNum = intRowNum + 1
                    ElseIf dtDescription.Rows(i)("Description").ToString.StartsWith("from House Property") And Val(dtIncomeHead.Rows(0)("HP").ToString) = 0 Then
                        strText = "Please Select  House Property Income head If TDS deducted from  House Property in 26AS."
                        Call WriteErrorFile(intRowNum, strText, "IncHead")
                        intRowNum = intRowNum + 1
                    ElseIf dtDescription.Rows(i)("Description").ToString.StartsWith("from Business / Profession") And Val(dtIncomeHead.Rows(0)("BP").ToString) = 0 Then
                        strText = "Please Select Business / Profession Income head If TDS deducted from Business / Profession in 26AS."
                        Call WriteErrorFile(intRowNum, strText, "IncHead")
                        intRowNum = intRowNum + 1
                    ElseIf dtDescription.Rows(i)("Description").ToString.StartsWith("from Capital Gain") And Val(dtIncomeHead.Rows(0)("CG").ToString) = 0 Then
                        strText = "Please Select Capital Gain Income head If TDS deducted from Capital Gain in 26AS."
                        Call WriteErrorFile(intRowNum, strText, "IncHead")
                        intRowNum = intRowNum + 1
                    ElseIf dtDescription.Rows(i)("Description").ToString.StartsWith("from Other Sources") And Val(dtIncomeHead.Rows(0)("OS").ToString) = 0 Then
                        strText = "Please Select Other source Income head If TDS deducted from Other Sources in 26AS."
                        Call WriteErrorFile(intRowNum, strText, "IncHead")
                        intRowNum = intRowNum + 1
                    End If


                Next
            End If
            ' The same description groups are now checked against amounts in the first
            ' dtTaxDetails row. Each head's amounts are added, and only a total of exactly 0
            ' triggers the message. For business, BussIncome, SpeculationProfit and
            ' SpecifiedProfit all at 0 give the message, while 1000 in any one of them clears it.
            ' Rent u/s 194IB uses the house property amount. Property sales u/s 194IA use the
            ' capital gain amounts, which also include frmTaxDetail.dblVDA.
            If dtDescription.Rows.Count > 0 And dtTaxDetails.Rows.Count > 0 Then
                For i = 0 To dtDescription.Rows.Count - 1
                    If dtDescription.Rows(i)("Description").ToString.StartsWith("from Salary") And Val(dtTaxDetails.Rows(0)("SalIncome").ToString) = 0 Then
                        strText = "Please enter salary in Salary Income head If TDS deducted from Salary in 26AS."
                        Call WriteErrorFile(intRowNum, strText, "Salary")
                        intRowNum = intRowNum + 1
                    ElseIf dtDescription.Rows(i)("Description").ToString.StartsWith("from House Property") And Val(dtTaxDetails.Rows(0)("HPIncome").ToString) = 0 Then
                        strText = "Please enter HP income in House Property Income head If TDS deducted from  House Property in 26AS."
                        Call WriteErrorFile(intRowNum, strText, "HP")
                        intRowNum = intRowNum + 1
                    ElseIf dtDescription.Rows(i)("Description").ToString.StartsWith("Rent Paid by Ind/HUF u/s 194IB") And Val(dtTaxDetails.Rows(0)("HPIncome").ToString) = 0 Then
                        strText = "Please enter HP income in House Property Income head If TDS deducted from  House Property in 26AS."
                        Call WriteErrorFile(intRowNum, strText, "HP")
                        intRowNum = intRowNum + 1
                    ElseIf dtDescription.Rows(i)("Description").ToString.StartsWith("from Business / Profession") And Val(dtTaxDetails.Rows(0)("BussIncome").ToString) + Val(dtTaxDetails.Rows(0)("SpeculationProfit").ToString) + Val(dtTaxDetails.Rows(0)("SpecifiedProfit").ToString) = 0 Then
                        strText = "Please enter BP income in Business / Profession Income head If TDS deducted from Business / Profession in 26AS."
                        Call WriteErrorFile(intRowNum, strText, "BP")
                        intRowNum = intRowNum + 1
                    ElseIf dtDescription.Rows(i)("Description").ToString.StartsWith("from Capital Gain") And Val(dtTaxDetails.Rows(0)("STCG111A").ToString) + Val(dtTaxDetails.Rows(0)("STCG30").ToString) + Val(dtTaxDetails.Rows(0)("STCGOther").ToString) + Val(dtTaxDetails.Rows(0)("LTCG10").ToString) + Val(dtTaxDetails.Rows(0)("LTCG20").ToString) + Val(dtTaxDetails.Rows(0)("STCG20").ToString) + Val(dtTaxDetails.Rows(0)("LTCG125").ToString) + Val(frmTaxDetail.dblVDA) = 0 Then
                        strText = "Please enter capital gain income in Capital Gain Income head If TDS deducted from Capital Gain in 26AS."
                        Call WriteErrorFile(intRowNum, strText, "CG")
                        intRowNum = intRowNum + 1
                    ElseIf dtDescription.Rows(i)("Description").ToString.StartsWith("Sales of Immovable Property u/s 194IA") And Val(dtTaxDetails.Rows(0)("STCG111A").ToString) + Val(dtTaxDetails.Rows(0)("STCG30").ToString) + Val(dtTaxDetails.Rows(0)("STCGOther").ToString) + Val(dtTaxDetails.Rows(0)("LTCG10").ToString) + Val(dtTaxDetails.Rows(0)("LTCG20").ToString) + Val(dtTaxDetails.Rows(0)("STCG20").ToString) + Val(dtTaxDetails.Rows(0)("LTCG125").ToString) + Val(frmTaxDetail.dblVDA) = 0 Then
                        strText = "Please enter capital gain income in Capital Gain Income head If TDS deducted from Capital Gain in 26AS."
                        Call WriteErrorFile(intRowNum, strText, "CG")
                        intRowNum = intRowNum + 1
                    ElseIf dtDescription.Rows(i)("Description").ToString.StartsWith("from Other Sources") And Val(dtTaxDetails.Rows(0)("CasualIncome").ToString) + Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString) + Val(dtTaxDetails.Rows(0)("OthIncome").ToString) + Val(dtTaxDetails.Rows(0)("RaceHorsesProfit").ToString) = 0 Then
                        strText = "Please enter OS income in Other source Income head If TDS deducted from Other Sources in 26AS."
                        Call WriteErrorFile(intRowNum, strText, "OS")
                        intRowNum = intRowNum + 1
                    End If
                Next
            End If

            '----------------CY losses can not be carry forword after Due Date

            strSql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'and LossAY='" & strAY & "' order by RowId"
            ' Current-year losses are the BfLosses rows whose LossAY equals the AY. Only the first
            ' row by RowId is used; its sixteen loss columns are read through Val, so blanks count
            ' as 0, and then summed.
            Dim dtBFLoss As DataTable = Connect.GetTable(strSql)

            Dim TotalLoss As Double = 0
            If dtBFLoss.Rows.Count > 0 Then
                Dim HPLoss As Double = Val(dtBFLoss.Rows(0)("HPLoss").ToString)
                Dim SpeculationLoss As Double = Val(dtBFLoss.Rows(0)("SpeculationLoss").ToString)
                Dim BussLoss As Double = Val(dtBFLoss.Rows(0)("BussLoss").ToString)
                Dim DepreciationLoss As Double = Val(dtBFLoss.Rows(0)("DepreciationLoss").ToString)
                Dim BussAllowanceLoss As Double = Val(dtBFLoss.Rows(0)("BussAllowanceLoss").ToString)
                Dim STCG15 As Double = Val(dtBFLoss.Rows(0)("STCG15").ToString)
                Dim STCG30 As Double = Val(dtBFLoss.Rows(0)("STCG30").ToString)
                Dim STCGOther As Double = Val(dtBFLoss.Rows(0)("STCGOther").ToString)
                Dim LTCG10 As Double = Val(dtBFLoss.Rows(0)("LTCG10").ToString)
                Dim LTCG20 As Double = Val(dtBFLoss.Rows(0)("LTCG20").ToString)
                Dim RaceHorseLoss As Double = Val(dtBFLoss.Rows(0)("RaceHorseLoss").ToString)
                Dim SpecifiedLoss As Double = Val(dtBFLoss.Rows(0)("SpecifiedLoss").ToString)
                Dim STCGPTI As Double = Val(dtBFLoss.Rows(0)("STCGPTI").ToString)
                Dim LTCGPTI As Double = Val(dtBFLoss.Rows(0)("LTCGPTI").ToString)
                Dim stcg20 As Double = Val(dtBFLoss.Rows(0)("STCG20").ToString)
                Dim ltcg125 As Double = Val(dtBFLoss.Rows(0)("LTCG125").ToString)
                TotalLoss = HPLoss + SpeculationLoss + BussLoss + DepreciationLoss + BussAllowanceLoss + STCG15 + STCG30 + STCGOther + LTCG10 + LTCG20 + RaceHorseLoss + SpecifiedLoss + STCGPTI + LTCGPTI + stcg20 + ltcg125

            End If
            ' A positive total with a return date after the due date gives the message. For
            ' example, HPLoss 50000 with every other column blank totals 50000 and triggers it on
            ' a late return. With no rows TotalLoss stays 0 and nothing is reported. Date text
            ' that does not parse skips the check.
            If IsDate(frmTaxDetail.mskDueDate.Text) And IsDate(frmTaxDetail.mskReturnDate.Text) Then
                If TotalLoss > 0 And CDate(frmTaxDetail.mskReturnDate.Text) > CDate(frmTaxDetail.mskDueDate.Text) Then
                    strText = "Deduction-Current Year Losses can not be Carried Forword after return filing due date."
                    Call WriteErrorFile(intRowNum, strText, "Deduction")
                    intRowNum = intRowNum + 1
                End If
            End If

            'Tax Payable Phase
            'Tax Paid Before SA
            For i = 0 To frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                ' Rows of the tax-paid-before-SA sheet on frmTaxDetail are read directly. Column 1
                ' must be a 7-character BSR code, column 2 a date, and column 3 a challan serial
                ' that Val reads as nonzero. Each row can add up to three messages, and the
                ' messages do not carry the row number.
                If frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(i, 1).Text = "" Or Not Len(frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(i, 1).Value) = 7 Then
                    strText = "Tax Paid Before SA -Please fill valid 7 digit BSR code."
                    Call WriteErrorFile(intRowNum, strText, "TaxDetails")
                    intRowNum = intRowNum + 1
                End If

                If Not IsDate(frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) Then
                    strText = "Tax Paid Before SA-Please fill Date of Payment"
                    Call WriteErrorFile(intRowNum, strText, "TaxDetails")
                    intRowNum = intRowNum + 1
                End If

                If frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(i, 3).Text = "" Or Val(frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(i, 3).Value) = 0 Then
                    strText = "Tax Paid Before SA-Please fill challan Sr.No"
                    Call WriteErrorFile(intRowNum, strText, "TaxDetails")
                    intRowNum = intRowNum + 1
                End If
            Next

            'Self ASssessment
            For i = 0 To frmTaxDetail.sprSATax_Sheet1.NonEmptyRowCount - 1
                ' The self-assessment sheet gets the same three column checks as the sheet above,
                ' with "SA Tax" at the start of its messages.
                If frmTaxDetail.sprSATax_Sheet1.Cells(i, 1).Text = "" Or Not Len(frmTaxDetail.sprSATax_Sheet1.Cells(i, 1).Value) = 7 Then
                    strText = "SA Tax -Please fill valid 7 digit BSR code."
                    Call WriteErrorFile(intRowNum, strText, "TaxDetails")
                    intRowNum = intRowNum + 1
                End If

                If Not IsDate(frmTaxDetail.sprSATax_Sheet1.Cells(i, 2).Text) Then
                    strText = "SA Tax-Please fill Date of Payment"
                    Call WriteErrorFile(intRowNum, strText, "TaxDetails")
                    intRowNum = intRowNum + 1
                End If

                If frmTaxDetail.sprSATax_Sheet1.Cells(i, 3).Text = "" Or Val(frmTaxDetail.sprSATax_Sheet1.Cells(i, 3).Value) = 0 Then
                    strText = "SA Tax-Please fill challan Sr.No"
                    Call WriteErrorFile(intRowNum, strText, "TaxDetails")
                    intRowNum = intRowNum + 1
                End If
            Next
            'Adv Tax
            strSql = "Select * FROM AdvTaxDetails WHERE " &
                        "AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"

            ' Advance tax rows come from AdvTaxDetails rather than a grid but follow the same
            ' rules: a BSRCode of exactly 7 characters, a ChallanDate that IsDate accepts, and a
            ' ChallanNo that Val reads as nonzero. For example, a ChallanNo of 00000 fails.
            dtAdvTax = New DataTable
            dtAdvTax = Connect.GetTable(strSql)
            If dtAdvTax.Rows.Count > 0 Then
                For i = 0 To dtAdvTax.Rows.Count - 1
                    If dtAdvTax.Rows(i)("BSRCode").ToString = "" Or Not Len(dtAdvTax.Rows(i)("BSRCode").ToString) = 7 Then
                        strText = "Advance Tax-Please fill valid 7 digit BSR code."
                        Call WriteErrorFile(intRowNum, strText, "TaxDetails")
                        intRowNum = intRowNum + 1
                    End If

                    If Not IsDate(dtAdvTax.Rows(i)("ChallanDate").ToString) Then
                        strText = "Advance Tax-Please fill Date of Payment"
                        Call WriteErrorFile(intRowNum, strText, "TaxDetails")
                        intRowNum = intRowNum + 1
                    End If

                    If dtAdvTax.Rows(i)("ChallanNo").ToString = "" Or Val(dtAdvTax.Rows(i)("ChallanNo").ToString) = 0 Then
                        strText = "Advance Tax-Please fill challan Sr.No"
                        Call WriteErrorFile(intRowNum, strText, "TaxDetails")
                        intRowNum = intRowNum + 1
                    End If
                Next
            End If

            ' Any positive value in txtTaxOrRefund on frmTaxDetail is reported unless chkITRU on
            ' frmIncomeHead is ticked. A zero or negative value passes.
            If Val(frmTaxDetail.txtTaxOrRefund.Text) > 0 And frmIncomeHead.chkITRU.Checked = False Then
                strText = "Tax Details-Tax Payable amount is more than '0'Please Pay Tax Before filing the return."
                Call WriteErrorFile(intRowNum, strText, "TaxDetails")
                intRowNum = intRowNum + 1
            End If

        Catch ex As Exception
            ' Any exception ends the remaining checks. Rows written before it stay in the grid and
            ' are still counted by the refresh handler.
            ClsError.LogException("frmErrorValidationMsg - CheckValidationError()", ex)
            ClsError.ReportException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes one message and its tag at the given row, with the row index taken from the caller's
    ''' counter. CheckValidationError resets the count to 20 before any call here, so the count is
    ''' never below 20 and every call adds one row. For example, three messages leave 23 rows, with
    ''' rows 0 to 2 filled and the rest blank.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String, ByVal strForm As String)
        If Not sprValidation_Sheet1.RowCount < 20 Then
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
        sprValidation_Sheet1.Cells(IntRowNum, 1).Text = strForm
        sprValidation_Sheet1.Rows(IntRowNum).Height = 35
    End Sub

    ''' <summary>
    ''' Sends a double-clicked row, by the tag in its column 1, to the form that holds the data it
    ''' reports. Most tags close frmTaxDetail before showing the target. 26AS opens frmTDSDetails
    ''' without closing it, and TaxDetails shows frmTaxDetail itself. Blank rows and unrecognised
    ''' tags do nothing. Form10IEA and Form10IFA share frm10IEAReport, while Form10IF opens
    ''' frm10IEReport.
    ''' </summary>
    Private Sub sprValidation_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellDoubleClick
        If sprValidation_Sheet1.Cells(e.Row, 1).Text = "GenInfo" Then
            frmTaxDetail.Close()
            frmAssesseeIndex.Show()
            frmAssesseeIndex.BringToFront()
        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "ResStatus" Then
            frmTaxDetail.Close()
            frmResStatus.Show()
            frmResStatus.BringToFront()
        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "Form10IEA" Or sprValidation_Sheet1.Cells(e.Row, 1).Text = "Form10IFA" Then
            frmTaxDetail.Close()
            frm10IEAReport.Show()
            frm10IEAReport.BringToFront()
        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "Form10IF" Then
            frmTaxDetail.Close()
            frm10IEReport.Show()
            frm10IEReport.BringToFront()
        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "BP" Then
            frmTaxDetail.Close()
            frmBusiness.Show()
            frmBusiness.BringToFront()
        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "Form10IF" Then
            frmTaxDetail.Close()
            frm10IEReport.Show()
            frm10IEReport.BringToFront()
        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "26AS" Then
            frmTDSDetails.Show()
            frmTDSDetails.BringToFront()
        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "IncHead" Then
            frmTaxDetail.Close()
            frmIncomeHead.Show()
            frmIncomeHead.BringToFront()
        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "Salary" Then
            frmTaxDetail.Close()
            frmSalary.Show()
            frmSalary.BringToFront()
        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "HP" Then
            frmTaxDetail.Close()
            frmHouseProperty.Show()
            frmHouseProperty.BringToFront()
        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "CG" Then
            frmTaxDetail.Close()
            ' The capital gain form is picked by the same text comparison of strAY, testing the
            ' newest threshold first. For example, "2024-25" fails the 2026-27 and 2025-26 tests
            ' and opens frmCapitalGain, while any year before 2021-22 opens frmCapitalGain19.
            If strAY >= "2026-27" Then
                frmCapitalGain26.Show()
                frmCapitalGain26.BringToFront()
            ElseIf strAY >= "2025-26" Then
                frmCapitalGain25.Show()
                frmCapitalGain25.BringToFront()
            ElseIf strAY >= "2021-22" Then
                frmCapitalGain.Show()
                frmCapitalGain.BringToFront()
            Else
                frmCapitalGain19.Show()
                frmCapitalGain19.BringToFront()
            End If

        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "OS" Then
            frmTaxDetail.Close()
            frmOtherSource.Show()
            frmOtherSource.BringToFront()
        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "Deduction" Then
            frmTaxDetail.Close()
            frmDeduction.Show()
            frmDeduction.BringToFront()
        ElseIf sprValidation_Sheet1.Cells(e.Row, 1).Text = "TaxDetails" Then
            ' The three payment checks all use the TaxDetails tag. frmTaxDetail is shown rather
            ' than closed here, because the two payment sheets are on that form.
            frmTaxDetail.Show()
            frmTaxDetail.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Reruns every check, counts the message rows with NonEmptyRowCount, sets blnErrorFound and
    ''' updates the label on frmTaxDetail. Zero rows show green with (0); otherwise the label turns
    ''' red with the count, so three messages show Error Found (3).
    ''' </summary>
    Sub PicReferesh_Click(sender As Object, e As EventArgs) Handles PicReferesh.Click
        Call CheckValidationError()
        If sprValidation_Sheet1.NonEmptyRowCount = 0 Then
            blnErrorFound = False
            frmTaxDetail.lblvalidationerror.ForeColor = Color.Green
            frmTaxDetail.lblvalidationerror.Text = "Error Found" & " " & "(0)"
        Else
            blnErrorFound = True
            frmTaxDetail.lblvalidationerror.ForeColor = Color.Red
            frmTaxDetail.lblvalidationerror.Text = "Error Found" & " " & "(" & sprValidation_Sheet1.NonEmptyRowCount.ToString & ")"
        End If
    End Sub


End Class
