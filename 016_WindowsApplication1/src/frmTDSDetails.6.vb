' Reads a caret-separated Form 26AS text export, turns its tax-deducted and tax-collected parts
' into rows for the TDS grid, and writes tax-paid and GST rows to the database.
' Import26ASDataTable splits the file into lines and walks them once with one shared index. Each
' part heading picks a Select Case branch, which scans that part's own data lines and hands the
' index back just before the next heading, so the parts must appear in the file's order. Deduction
' rows collect in DTRead, are merged by TAN, section and date into DTOutput and bound to
' sprTDS_Sheet1. Salary rows held apart in AdvDatatable are then written below them before
' CalculateTDS runs. Advance and self-assessment tax go to PopulateAdvance, frmTaxDetail or the
' TaxPaidbeforeSelfAssessment table, and refunds go to cls26AStoIncHead.
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects the full path of a .txt export; the file text is then read into strFileName itself,
    ''' which from that point holds the contents, not the path. Any runtime error, such as a date
    ''' CDate cannot parse, jumps to Err_Handler, is logged and ends the import with the grid
    ''' holding whatever was written so far.
    ''' </summary>
    Private Sub Import26ASDataTable(ByVal strFileName As String)

        ' Set only when the user agrees to import Part C, and gates whether that part's lines are
        ' parsed at all.
        Dim bImportTaxPaid As Boolean
        Dim k As Int64

        On Error GoTo Err_Handler
        ' Setting RowCount to 0 first drops every existing row, so the grid restarts from 20 blank
        ' rows even before the file is checked.
        sprTDS_Sheet1.RowCount = 0
        sprTDS_Sheet1.RowCount = 20
        Dim iRowCount As Int64 = 0
        Dim strNewTan As String
        Dim strArr() As String
        ' Holds section 192 salary rows when chkSalTDS is unchecked; they skip the grouping below
        ' and are written straight into grid rows at the end. Col4 keeps the section, and Col9 to
        ' Col11 keep amount paid, tax deducted and tax deposited, matching grid columns 4, 9, 10
        ' and 11.
        Dim AdvDatatable As New DataTable
        ' Becomes True once a salary row has been written, so each later change of TAN moves to a
        ' new grid row instead of overwriting the first one.
        Dim bPartAlreadyEntered As Boolean = False

        AdvDatatable.Columns.Add("DedName", GetType(String))
        AdvDatatable.Columns.Add("DedTan", GetType(String))
        AdvDatatable.Columns.Add("Col4", GetType(System.Double))
        AdvDatatable.Columns.Add("Col9", GetType(System.Double))
        AdvDatatable.Columns.Add("Col10", GetType(System.Double))
        AdvDatatable.Columns.Add("Col11", GetType(System.Double))

        ' DTRead and DTOutput are both filled from this query, so they share the TDSDetails column
        ' layout. DTRead gathers one row per 26AS transaction, and DTOutput gets the merged rows
        ' bound to the grid.
        StrSql = "select Description,TDSTCS,DeductorName,DeductorTAN,Section,TransactionDate,CertificateNo,DeductedYear,AmountBroughtfd,AmountPaid,TaxDeducted,AmountClaimed,AmountCarryfd,TDSSpouse,SpouseAmount,SpousePAN" &
        " from TDSDetails where AssesseeNo=-1"

        Dim DTRead As DataTable = Connect.GetTable(StrSql)
        Dim DTOutput As DataTable = Connect.GetTable(StrSql)
        Dim DecDescrow As DataRow
        Dim objExcel As System.IO.StreamReader
        objExcel = New System.IO.StreamReader((strFileName))
        ' Only the extension is checked, in all upper or all lower case; a mixed case such as .Txt
        ' is reported as invalid.
        If strFileName.EndsWith(".TXT") Or strFileName.EndsWith(".txt") Then
            strFileName = objExcel.ReadToEnd()
            objExcel.Close()
        Else
            MsgBox("Invalid File")
            Exit Sub
        End If

        Dim iCol As Int64 = 0
        Dim i As Int64
        Dim j As Int64
        Dim k1 As Int64
        Dim strTokens() As String
        Dim strTokens2() As String
        Dim NewRow As DataRow
        Dim NewRow1 As DataRow
        Dim objItmRst As cls26AStoIncHead
        Dim TDSTableB14 As DataTable
        Dim iLineNo As Int16
        Dim strDeleteQuery2 As String

        ' The comparison starts at the second character, so the text must be one leading character
        ' followed by "Form 26AS". Text shorter than ten characters raises an error and goes to
        ' Err_Handler rather than showing the message.
        If strFileName.Substring(1, 9) = "Form 26AS" Then

            ' Lines are split on line feed only, so a carriage return stays on each line. The
            ' String.Trim calls used for heading checks drop it, while the direct comparisons with
            ' an empty string do not.
            strArr = strFileName.Split(New Char() {ControlChars.Lf})
            ' k1 is the shared cursor. Each part's branch moves it forward, and setting it one
            ' line before the next heading lets this loop's Next land on that heading so the
            ' matching branch is chosen.
            For k1 = 0 To strArr.Length - 1

                ' The fourth line is taken as the assessee line. Field 1 is compared with the PAN
                ' of the loaded assessee, and a mismatch only shows a message while the import
                ' carries on.
                If k1 = 3 Then 'Read PAN
                    Dim strPan() As String = strArr(k1).Split(New Char() {"^"c})
                    If strPan.Length > 4 Then
                        If dtAssessee.Rows(0).Item("PAN").ToString <> Trim(strPan(1)) Then
                            ShowErrorMessage("Assessee PAN - " & dtAssessee.Rows(0).Item("PAN").ToString & " is different with 26AS file(TDS Detail) Name and PAN - " & strPan(1).ToString & " Name- " & strPan(5))
                        End If
                    End If
                End If

                If strArr(k1) = "" Then
                Else
                    ' Carets and surrounding whitespace are removed before matching, so a heading
                    ' matches whatever its field layout; lines matching no case are passed over.
                    Select Case strArr(k1).Replace("^", "").Trim
                        Case "PART A - Details of Tax Deducted at Source"

                            k = 0
                            iRowCount = 0

                            ' Skips the heading and the line after it to reach the first deductor
                            ' line.
                            k1 = k1 + 2
                            For i = k1 To strArr.Length - 1
                                If strArr(i) = "" Then
                                Else
                                    ' Reaching the next part's heading ends this part: k1 goes one
                                    ' line back so the outer Next lands on the heading, and Exit
                                    ' Select leaves the inner loops as well.
                                    If strArr(i).Replace("^", "").Trim = "PART A1 - Details of Tax Deducted at Source for 15G / 15H" Then
                                        k1 = i - 1
                                        Exit Select
                                    End If
                                    strTokens = strArr(i).Split(New Char() {"^"c})
                                    ' A deductor summary line has more than five fields, with the
                                    ' name in field 1 and the TAN in field 2; its transaction
                                    ' lines start two lines below and run until a blank line.
                                    If strTokens.Length > 5 Then 'for new sec 17(3) deductor
                                        For j = i + 2 To strArr.Length - 1
                                            If strArr(j).Trim = "" Then
                                                Exit For
                                            Else
                                                strTokens2 = strArr(j).Split(New Char() {"^"c})
                                                ' Only lines of exactly 11 fields count as
                                                ' transactions: section in field 2, date in 3,
                                                ' amount paid in 7, tax deducted in 8 and tax
                                                ' deposited in 9. Other lines, such as column
                                                ' headers, are passed over.
                                                If strTokens2.Length = 11 Then
                                                    ' Section 192 salary rows go to AdvDatatable when
                                                    ' chkSalTDS is unchecked, and into DTRead as "from
                                                    ' Salary" rows when it is checked.
                                                    If strTokens2(2) = "192" Then
                                                        If chkSalTDS.Checked = False Then

                                                            AdvDatatable.Rows.Add(strTokens(1), strTokens(2), strTokens2(2), strTokens2(7), strTokens2(8), strTokens2(9))
                                                        Else
                                                            DecDescrow = DTRead.NewRow
                                                            DecDescrow("Description") = "from Salary"
                                                            DecDescrow("TDSTCS") = "TDS"
                                                            DecDescrow("DeductorName") = strTokens(1)
                                                            DecDescrow("DeductorTAN") = strTokens(2)
                                                            DecDescrow("TransactionDate") = Format(CDate(strTokens2(3)), "dd/MM/yyyy")
                                                            DecDescrow("Section") = strTokens2(2)
                                                            DecDescrow("AmountPaid") = strTokens2(7)
                                                            ' Val reads the leading number and Math.Round rounds
                                                            ' half to even, so "1500.50" gives 1500 and
                                                            ' "1501.50" gives 1502.
                                                            DecDescrow("TaxDeducted") = Math.Round(Val((strTokens2(8))))
                                                            DecDescrow("AmountClaimed") = Math.Round(Val((strTokens2(9))))
                                                            DTRead.Rows.Add(DecDescrow)
                                                        End If
                                                    Else
                                                        DecDescrow = DTRead.NewRow
                                                        DecDescrow("Description") = SectionCodeDesc((strTokens2(2)))
                                                        DecDescrow("TDSTCS") = "TDS"
                                                        DecDescrow("DeductorName") = strTokens(1)
                                                        DecDescrow("DeductorTAN") = strTokens(2)
                                                        DecDescrow("Section") = strTokens2(2)
                                                        DecDescrow("AmountPaid") = strTokens2(7)
                                                        DecDescrow("TaxDeducted") = Math.Round(Val((strTokens2(8))))
                                                        DecDescrow("AmountClaimed") = Math.Round(Val((strTokens2(9))))
                                                        ' DeductedYear is the first four characters of
                                                        ' strFinancialYear for each non-salary row.
                                                        DecDescrow("DeductedYear") = Strings.Left(strFinancialYear, 4)
                                                        ' An empty date field leaves TransactionDate unset
                                                        ' here, while the salary branch above always
                                                        ' converts the date.
                                                        If (strTokens2(3)) <> "" Then
                                                            DecDescrow("TransactionDate") = Format(CDate(strTokens2(3)), "dd/MM/yyyy")
                                                        End If


                                                        DTRead.Rows.Add(DecDescrow)
                                                    End If
                                                End If
                                            End If
                                        Next
                                        ' Resumes the scan at the blank line that ended the
                                        ' transactions; Next then moves on to the following
                                        ' deductor line.
                                        i = j
                                    End If
                                End If
                            Next
                            ' If no later heading was found, i ends past the last line, and
                            ' copying it into k1 ends the outer loop too.
                            k1 = i
                        Case "PART A1 - Details of Tax Deducted at Source for 15G / 15H"
                            ' Same layout as Part A, except that a deductor line needs more than
                            ' nine fields and a transaction line exactly ten. Amount paid, tax
                            ' deducted and tax deposited sit one field earlier, in fields 6, 7 and
                            ' 8.
                            k1 = k1 + 2
                            iRowCount = 0
                            For i = k1 To strArr.Length - 1
                                If strArr(i) = "" Then
                                Else
                                    ' Either wording of the Part A2 heading ends this part,
                                    ' matching the two headings accepted by the Part A2 branch
                                    ' below.
                                    If strArr(i).Replace("^", "").Trim = "PART A2 - Details of Tax Deducted at Source on Sale of Immovable Property u/s 194IA/ TDS on Rent of Property u/s 194IB (For Seller/Landlord of Property)" Then
                                        k1 = i - 1
                                        Exit Select
                                    ElseIf strArr(i).Replace("^", "").Trim = "PART A2 - Details of Tax Deducted at Source on Sale of Immovable Property u/s 194IA/ TDS on Rent of Property u/s 194IB / TDS on payment to resident contractors and professionals u/s 194M (For Seller/Landlord of Property/Payee of resident contractors and professionals)" Then
                                        k1 = i - 1
                                        Exit Select
                                    End If
                                    strTokens = strArr(i).Split(New Char() {"^"c})
                                    If strTokens.Length > 9 Then
                                        For j = i + 2 To strArr.Length - 1
                                            If strArr(j).Trim = "" Then
                                                Exit For
                                            Else
                                                strTokens2 = strArr(j).Split(New Char() {"^"c})
                                                If strTokens2.Length = 10 Then
                                                    DecDescrow = DTRead.NewRow
                                                    DecDescrow("Description") = SectionCodeDesc((strTokens2(2)))
                                                    DecDescrow("TDSTCS") = "TDS"
                                                    DecDescrow("DeductorName") = strTokens(1)
                                                    DecDescrow("DeductorTAN") = strTokens(2)
                                                    DecDescrow("Section") = strTokens2(2)
                                                    DecDescrow("TransactionDate") = Format(CDate(strTokens2(3)), "dd/MM/yyyy")
                                                    DecDescrow("AmountPaid") = strTokens2(6)
                                                    DecDescrow("TaxDeducted") = Math.Round(Val((strTokens2(7))))
                                                    DecDescrow("AmountClaimed") = Math.Round(Val((strTokens2(8))))
                                                    DecDescrow("DeductedYear") = Strings.Left(strFinancialYear, 4)
                                                    DTRead.Rows.Add(DecDescrow)
                                                End If
                                            End If
                                        Next
                                        i = j
                                    End If

                                End If
                            Next
                            k1 = i
                        ' Covers both wordings of the Part A2 heading; every row taken here is
                        ' recorded as section 194IA with a fixed description.
                        Case "PART A2 - Details of Tax Deducted at Source on Sale of Immovable Property u/s 194IA/ TDS on Rent of Property u/s 194IB (For Seller/Landlord of Property)",
                        "PART A2 - Details of Tax Deducted at Source on Sale of Immovable Property u/s 194IA/ TDS on Rent of Property u/s 194IB / TDS on payment to resident contractors and professionals u/s 194M (For Seller/Landlord of Property/Payee of resident contractors and professionals)"
                            k = 0
                            k1 = k1 + 2
                            iRowCount = 0
                            For i = k1 To strArr.Length - 1
                                If strArr(i) = "" Then
                                Else
                                    If strArr(i).Replace("^", "").Trim = "PART B - Details of Tax Collected at Source" Then
                                        k1 = i - 1
                                        Exit Select
                                    End If
                                    strTokens = strArr(i).Split(New Char() {"^"c})
                                    If strTokens.Length > 5 Then
                                        ' Unlike the other parts, this scan starts on the deductor
                                        ' line itself and stops at the first blank line.
                                        For j = i To strArr.Length - 1
                                            If strArr(j) = "" Then
                                                Exit For
                                            Else
                                                ' When the certificate table's column header line is
                                                ' found, the next line is read at once; if it has
                                                ' eight fields, its third field goes into strNewTan.
                                                If strArr(j).Trim = "^Sr. No.^TDS Certificate Number^Date of Deposit^Status of Booking^Date of Booking^Demand Payment^TDS Deposited(Rs.)" Then
                                                    j = j + 1
                                                    strTokens2 = strArr(j).Split(New Char() {"^"c})
                                                    If strTokens2.Length = 8 Then
                                                        strNewTan = strTokens2(2)
                                                    End If
                                                Else
                                                    ' The Part B heading can also turn up inside this
                                                    ' scan, and it ends the part the same way as the
                                                    ' outer check.
                                                    If strArr(j).Replace("^", "").Trim = "PART B - Details of Tax Collected at Source" Then
                                                        k1 = j - 1
                                                        Exit Select
                                                    End If
                                                    strTokens2 = strArr(j).Split(New Char() {"^"c})
                                                    ' A seven-field line is one transaction: name in
                                                    ' field 2, TAN in 3, date in 4 and amount in 5,
                                                    ' while field 6 fills both TaxDeducted and
                                                    ' AmountClaimed.
                                                    If strTokens2.Length = 7 Then
                                                        DecDescrow = DTRead.NewRow
                                                        DecDescrow("Description") = "Sales of Immovable Property u/s 194IA"
                                                        DecDescrow("TDSTCS") = "TDS"
                                                        DecDescrow("DeductorName") = strTokens2(2)
                                                        DecDescrow("DeductorTAN") = strTokens2(3)
                                                        DecDescrow("Section") = "194IA"
                                                        DecDescrow("TransactionDate") = Format(CDate(strTokens2(4)), "dd/MM/yyyy")
                                                        DecDescrow("DeductedYear") = Strings.Left(strFinancialYear, 4)
                                                        DecDescrow("AmountPaid") = strTokens2(5)
                                                        DecDescrow("TaxDeducted") = Math.Round(Val((strTokens2(6))))
                                                        DecDescrow("AmountClaimed") = Math.Round(Val((strTokens2(6))))
                                                        DTRead.Rows.Add(DecDescrow)
                                                    End If
                                                End If
                                            End If
                                        Next

                                        i = j
                                    End If

                                End If
                            Next
                            k1 = i

                        Case "PART B - Details of Tax Collected at Source"
                            k = 0
                            ' Part B is tax collected: transaction lines start right after the
                            ' collector line, need exactly 11 fields as in Part A, and are marked
                            ' "TCS".
                            k1 = k1 + 2
                            iRowCount = 0
                            For i = k1 To strArr.Length - 1
                                If strArr(i) = "" Then
                                Else
                                    If strArr(i).Replace("^", "").Trim = "PART C - Details of Tax Paid (other than TDS or TCS)" Then
                                        k1 = i - 1
                                        Exit Select
                                    End If
                                    strTokens = strArr(i).Split(New Char() {"^"c})
                                    If strTokens.Length > 5 Then
                                        For j = i + 1 To strArr.Length - 1
                                            If strArr(j) = "" Then
                                                Exit For
                                            Else
                                                strTokens2 = strArr(j).Split(New Char() {"^"c})
                                                If strTokens2.Length = 11 Then
                                                    DecDescrow = DTRead.NewRow
                                                    DecDescrow("Description") = SectionCodeDesc((strTokens2(2)))
                                                    DecDescrow("TDSTCS") = "TCS"
                                                    DecDescrow("DeductorName") = strTokens(1)
                                                    DecDescrow("DeductorTAN") = strTokens(2)
                                                    DecDescrow("Section") = strTokens2(2)
                                                    DecDescrow("AmountPaid") = strTokens2(7)
                                                    DecDescrow("TaxDeducted") = Math.Round(Val((strTokens2(8))))
                                                    DecDescrow("AmountClaimed") = Math.Round(Val((strTokens2(9))))
                                                    DecDescrow("DeductedYear") = Strings.Left(strFinancialYear, 4)
                                                    DecDescrow("TransactionDate") = Format(CDate(strTokens2(3)), "dd/MM/yyyy")
                                                    DTRead.Rows.Add(DecDescrow)
                                                End If
                                            End If
                                        Next
                                        i = j
                                    End If

                                End If
                            Next
                            k1 = i
                        Case "PART C - Details of Tax Paid (other than TDS or TCS)"
                            k1 = k1 + 2
                            ' Answering Yes first deletes this assessee's advance tax,
                            ' self-assessment tax and tax-paid-before-self-assessment rows for
                            ' strAY, so a repeat import replaces them. Answering No leaves
                            ' bImportTaxPaid False, so the part is not parsed and the outer loop
                            ' steps over its lines until the Part D heading.
                            If ShowDialogMSG("Do you want to Import Advance Tax And SA Tax Details.?") = Windows.Forms.DialogResult.Yes Then
                                bImportTaxPaid = True
                                StrSql = "DELETE  From AdvTaxDetails WHERE Assesseeno = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                                Connect.RunSql(StrSql)
                                StrSql = "DELETE FROM SATax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                                Connect.RunSql(StrSql)
                                StrSql = "DELETE FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                                Connect.RunSql(StrSql)
                            End If

                            If bImportTaxPaid = True Then
                                iCol = 0
                                iRowCount = 0
                                ' Scans from two lines below the heading. Each non-blank line up
                                ' to the Part D heading must have at least three fields, because
                                ' field 2 is read without a length check.
                                For i = k1 To strArr.Length - 1
                                    If strArr(i) = "" Then
                                    Else
                                        If strArr(i).Replace("^", "").Trim = "PART D - Details of Paid Refund" Then
                                            k1 = i - 1
                                            Exit Select
                                        End If
                                        strTokens2 = strArr(i).Split(New Char() {"^"c})
                                        ' Field 2 picks the kind of payment. A value of 100 goes
                                        ' to PopulateAdvance with fields 11 (as a date), 9, 12 and
                                        ' 10. Values 300 and 400 are recorded as tax paid before
                                        ' self-assessment, and any other value is ignored.
                                        If strTokens2(2) = "100" Then
                                            PopulateAdvance(CDate(Format(CDate(strTokens2(11)), "dd/MM/yyyy")), strTokens2(9), strTokens2(12), strTokens2(10))
                                        ElseIf strTokens2(2) = "300" Or strTokens2(2) = "400" Then
                                            ' When frmTaxDetail is open, the values go into row
                                            ' iCol of its grid (column 1 BSR code, 2 date, 3
                                            ' challan number, 4 amount), and then its change
                                            ' handler is invoked with Nothing arguments. Otherwise
                                            ' the same values are inserted into
                                            ' TaxPaidbeforeSelfAssessment, with backslashes and
                                            ' single quotes doubled in the text fields.
                                            If frmTaxDetail.Visible = True Then
                                                frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iCol, 1).Text = strTokens2(10)
                                                frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iCol, 2).Value = Format(CDate(strTokens2(11)), "dd/MM/yyyy")
                                                frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iCol, 3).Value = strTokens2(12)
                                                frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iCol, 4).Value = strTokens2(9)
                                                frmTaxDetail.sprTaxPaidBeforeSA_Change(Nothing, Nothing)
                                            Else
                                                StrSql = "Insert into TaxPaidbeforeSelfAssessment (AssesseeNo,AY,BSRCode,DateOfPayment,ChallanSrNo,Amount)values(" & intAssesseeNo.ToString & ",'" & strAY.ToString & "','" & strTokens2(10).ToString.Replace("\", "\\").Replace("'", "''") & "','" & Format(CDate(strTokens2(11)), "") & "','" & strTokens2(12).ToString.Replace("\", "\\").Replace("'", "''") & "'," & Val((strTokens2(9))).ToString & ")"
                                                Connect.RunSql(StrSql)
                                            End If
                                            ' iCol counts only the 300 and 400 rows, so each such
                                            ' row takes the next grid row in frmTaxDetail.
                                            iCol = iCol + 1


                                        End If
                                    End If
                                Next
                                k1 = i
                            End If
                        Case "PART D - Details of Paid Refund"
                            iRowCount = 0
                            ' Part D starts on its own heading line. Only lines with more than
                            ' four fields whose field 1 reads as the number 4 are passed to a new
                            ' cls26AStoIncHead, with fields 5 and 6 as numbers and field 7 as a
                            ' date.
                            For i = k1 To strArr.Length - 1
                                If strArr(i) = "" Then
                                Else
                                    If strArr(i).Replace("^", "").Trim = "PART E - Details of SFT Transaction" Then
                                        k1 = i - 1
                                        Exit Select
                                    End If
                                    strTokens2 = strArr(i).Split(New Char() {"^"c})
                                    If strTokens2.Length > 4 Then
                                        If Val((strTokens2(1))) = 4 Then
                                            objItmRst = New cls26AStoIncHead
                                            objItmRst.FillTaxRefundRegister(Trim(strTokens2(1)), Val((strTokens2(5))), Val((strTokens2(6))), Format(CDate(strTokens2(7)), "dd/MM/yyyy"), "")
                                        End If
                                    End If
                                End If
                            Next
                            k1 = i

                        ' The Part E and Part F headings are matched, but nothing is imported; the
                        ' outer loop simply moves over their lines.
                        Case "PART E - Details of SFT Transaction"


                        Case "PART F - Details of Tax Deducted at Source on Sale of Immovable Property u/s 194IA/ TDS on Rent of Property u/s 194IB /TDS on payment to resident contractors and professionals u/s 194M (For Buyer/Tenant of Property /Payer of resident contractors and professionals)"

                        Case "PART H - Details of Turnover as per GSTR-3B"
                            ' Parsed GST rows collect in TDSTableB14, which is built from this
                            ' query; DTInsert is filled from the same query.
                            StrSql = "select * from GSTDetails where AssesseeNo=-1"
                            TDSTableB14 = Connect.GetTable(StrSql)
                            Dim DTInsert As DataTable = Connect.GetTable(StrSql)

                            k1 = k1 + 2
                            iLineNo = 0
                            For i = k1 To strArr.Length - 1
                                ' The "No Transactions Present" line ends the part at once, before
                                ' the confirmation below, so nothing is asked or written.
                                If strArr(i) = "^^^*********** No Transactions Present **********^" Then Exit Select
                                If strArr(i) = "" Then
                                ElseIf strArr(i).Replace("^", "").Trim = "^PART F - Details of Tax Deducted at Source on Sale of Immovable Property u/s 194IA/ TDS on Rent of Property u/s 194IB /TDS on payment to resident contractors and professionals u/s 194M (For Buyer/Tenant of Property /Payer of resident contractors and professionals)" Then
                                    k1 = i - 1
                                    Exit Select
                                Else
                                    ' Each other non-blank line is one GST return: GSTIN in field
                                    ' 1, ARN in 2, filing date in 3, return period in 4, taxable
                                    ' turnover in 5 and GST amount in 6. RowNo numbers the rows
                                    ' from 0 in file order.
                                    strTokens2 = strArr(i).Split(New Char() {"^"c})
                                    NewRow1 = TDSTableB14.NewRow
                                    NewRow1("AssesseeNo") = intAssesseeNo.ToString
                                    NewRow1("AY") = strAY.ToString
                                    NewRow1("RowNo") = iLineNo.ToString

                                    NewRow1("GSTINNo") = strTokens2(1)
                                    NewRow1("ARN") = strTokens2(2)
                                    NewRow1("Dateoffiling") = Format(CDate(strTokens2(3)), "dd/MM/yyyy")
                                    NewRow1("ReturnPeriod") = strTokens2(4)
                                    NewRow1("TaxableTurnover") = Val(strTokens2(5))
                                    NewRow1("GSTAmt") = Val(strTokens2(6))
                                    TDSTableB14.Rows.Add(NewRow1)
                                    iLineNo = iLineNo + 1

                                End If
                            Next
                            k1 = i
                            ' On Yes, this assessee's existing GST rows for strAY are deleted and
                            ' the new rows are written through UpdateDataSet with the same query,
                            ' so the GST list is replaced rather than added to.
                            If TDSTableB14.Rows.Count > 0 Then
                                If ShowDialogMSG("Do you want to Import GST details also.") = Windows.Forms.DialogResult.Yes Then
                                    strDeleteQuery2 = "Delete from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                                    Connect.RunSql(strDeleteQuery2)
                                    Connect.UpdateDataSet(StrSql, TDSTableB14)
                                End If
                            End If

                    End Select
                End If
            Next
            Dim Customers As DataTable
            Dim findTan As String
            Dim foundRows As DataRow
            ' Taking distinct values of name, TAN, section, date and year gives one row per group;
            ' the filter below then matches on TAN, section and date only.
            Customers = DTRead.DefaultView.ToTable(True, "DeductorName", "DeductorTAN", "Section", "TransactionDate", "DeductedYear")

            For k = 0 To Customers.Rows.Count - 1
                foundRows = Customers.Rows((k))
                ' Example: two DTRead rows with the same TAN, section and date and TaxDeducted of
                ' 1000 and 500 become one output row with TaxDeducted 1500. Text columns such as
                ' Description come from the first matching row.
                findTan = "DeductorTAN =" & "'" & foundRows("DeductorTAN").ToString & "' And Section =" & "'" & foundRows("Section").ToString & "' And TransactionDate=" & "'" & foundRows("TransactionDate").ToString & "'"
                NewRow = DTOutput.NewRow
                NewRow("Description") = DTRead.Select(findTan)(0)("Description")
                NewRow("TDSTCS") = DTRead.Select(findTan)(0)("TDSTCS")
                NewRow("DeductorName") = foundRows("DeductorName")
                NewRow("DeductorTAN") = foundRows("DeductorTAN")
                NewRow("Section") = foundRows("Section")
                NewRow("TransactionDate") = foundRows("TransactionDate")
                NewRow("CertificateNo") = DTRead.Select(findTan)(0)("CertificateNo")
                NewRow("DeductedYear") = foundRows("DeductedYear")
                NewRow("AmountBroughtfd") = DTRead.Select(findTan)(0)("CertificateNo")
                ' Compute adds up the named column over every DTRead row matching findTan.
                NewRow("AmountPaid") = DTRead.Compute("Sum(AmountPaid)", findTan)
                NewRow("TaxDeducted") = DTRead.Compute("Sum(TaxDeducted)", findTan)
                NewRow("AmountClaimed") = DTRead.Compute("Sum(TaxDeducted)", findTan)
                NewRow("AmountCarryfd") = DTRead.Select(findTan)(0)("AmountCarryfd")
                DTOutput.Rows.Add(NewRow)
            Next

            ' With both turned off, binding does not change the sheet's cell types or column
            ' widths.
            sprTDS_Sheet1.DataAutoCellTypes = False
            sprTDS_Sheet1.DataAutoSizeColumns = False
            If DTOutput.Rows.Count > 0 Then
                ' Binding maps the 13 output columns to grid columns 0 to 12 by name; with no
                ' output rows, the grid is left with a single empty row instead.
                sprTDS_Sheet1.DataSource = DTOutput
                sprTDS_Sheet1.BindDataColumn(0, "Description")
                sprTDS_Sheet1.BindDataColumn(1, "TDSTCS")
                sprTDS_Sheet1.BindDataColumn(2, "DeductorName")
                sprTDS_Sheet1.BindDataColumn(3, "DeductorTAN")
                sprTDS_Sheet1.BindDataColumn(4, "Section")
                sprTDS_Sheet1.BindDataColumn(5, "TransactionDate")
                sprTDS_Sheet1.BindDataColumn(6, "CertificateNo")
                sprTDS_Sheet1.BindDataColumn(7, "DeductedYear")
                sprTDS_Sheet1.BindDataColumn(8, "AmountBroughtfd")
                sprTDS_Sheet1.BindDataColumn(9, "AmountPaid")
                sprTDS_Sheet1.BindDataColumn(10, "TaxDeducted")
                sprTDS_Sheet1.BindDataColumn(11, "AmountClaimed")
                sprTDS_Sheet1.BindDataColumn(12, "AmountCarryfd")
            Else
                sprTDS_Sheet1.RowCount = 0
                sprTDS_Sheet1.RowCount += 1
            End If

        Else
            MsgBox("Invalid File")
        End If
        DTOutput.Dispose()
        DTRead.Dispose()
        Dim currentone As String = ""
        Dim intInsertRowIdx As Int64
        ' Salary rows start at the first row after the filled ones; a row is added when that index
        ' is at or past the last row, so there is room to write.
        intInsertRowIdx = sprTDS_Sheet1.NonEmptyRowCount
        If intInsertRowIdx >= sprTDS_Sheet1.RowCount - 1 Then
            sprTDS_Sheet1.RowCount += 1
        End If

        ' Consecutive salary entries with the same TAN are added into one grid row, and a
        ' different TAN opens the next row. Example: TAN X with tax 3000, X with 2000, then Y
        ' gives two rows, X with 5000 and Y; a later X after Y starts yet another row.
        For iRowDTTDS As Int16 = 0 To AdvDatatable.Rows.Count - 1
            currentone = AdvDatatable.Rows(iRowDTTDS).Item("DedTan").ToString

            If sprTDS_Sheet1.Cells(intInsertRowIdx, 3).Text = currentone Then

                ' The cell's current value and the new amount are both read with Val, and their
                ' sum is written back as text.
                sprTDS_Sheet1.Cells(intInsertRowIdx, 9).Text = Val(sprTDS_Sheet1.Cells(intInsertRowIdx, 9).Value) + Val(AdvDatatable.Rows(iRowDTTDS).Item("Col9").ToString)
                sprTDS_Sheet1.Cells(intInsertRowIdx, 10).Text = Val(sprTDS_Sheet1.Cells(intInsertRowIdx, 10).Value) + Val(AdvDatatable.Rows(iRowDTTDS).Item("Col10").ToString)
                sprTDS_Sheet1.Cells(intInsertRowIdx, 11).Text = Val(sprTDS_Sheet1.Cells(intInsertRowIdx, 11).Value) + Val(AdvDatatable.Rows(iRowDTTDS).Item("Col11").ToString)

                bPartAlreadyEntered = True
            Else
                ' The first salary entry is written at the starting row itself; each later new TAN
                ' moves down one row and adds a grid row.
                If bPartAlreadyEntered = True Then
                    intInsertRowIdx = intInsertRowIdx + 1
                    sprTDS_Sheet1.RowCount += 1
                End If


                sprTDS_Sheet1.Cells(intInsertRowIdx, 0).Text = "from Salary"
                sprTDS_Sheet1.Cells(intInsertRowIdx, 1).Text = "TDS"
                sprTDS_Sheet1.Cells(intInsertRowIdx, 2).Text = AdvDatatable.Rows(iRowDTTDS).Item("DedName").ToString
                sprTDS_Sheet1.Cells(intInsertRowIdx, 3).Text = AdvDatatable.Rows(iRowDTTDS).Item("DedTan").ToString
                sprTDS_Sheet1.Cells(intInsertRowIdx, 4).Text = AdvDatatable.Rows(iRowDTTDS).Item("Col4").ToString
                sprTDS_Sheet1.Cells(intInsertRowIdx, 9).Text = AdvDatatable.Rows(iRowDTTDS).Item("Col9").ToString
                sprTDS_Sheet1.Cells(intInsertRowIdx, 10).Text = AdvDatatable.Rows(iRowDTTDS).Item("Col10").ToString
                sprTDS_Sheet1.Cells(intInsertRowIdx, 11).Text = AdvDatatable.Rows(iRowDTTDS).Item("Col11").ToString
                bPartAlreadyEntered = True
            End If
        Next
        AdvDatatable.Dispose()
        ' CalculateTDS runs only after both the bound rows and the salary rows are in the grid.
        CalculateTDS()
        ' Normal completion jumps past the handler.
        GoTo Outnow
' Logs the failure under the name Import26AS, reports it and resumes at Outnow; the tables created
' so far are not disposed on this path.
Err_Handler:
        ClsError.LogError("frmTDSDetails - Import26AS()")
        ClsError.ReportErrors()
        Resume Outnow
Outnow:
    End Sub


End Class
