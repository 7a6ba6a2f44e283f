' Reads a Form 26AS text export and splits it into "^"-separated lines, then works through it
' section by section. PART A, A1, A2 and B rows become TDS/TCS rows, PART C challans become
' advance-tax or tax-paid entries, PART D refund lines go to the refund register, and PART H lines
' become GST rows. Each section handler moves the shared row index past the lines it consumed.
' When it reaches the next section header, it steps back one line so the outer loop lands on that
' header. TDS and TCS rows are then grouped by deductor, section and date, summed and bound to the
' sprTDS grid, after which unchecked salary entries are written below them and CalculateTDS runs.
' PART C and PART H replace stored rows for the current assessee and year only after the user
' confirms.
Option Strict Off
Option Explicit On

Imports WindowsApplication1.DocLib
Imports BriteRexUpdate
Imports System.Web
Imports Newtonsoft.Json
Imports WAProAPI
Imports MySql.Data.MySqlClient

Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strFileName must be a path ending in .TXT or .txt. The method reads the form-level
    ''' dtAssessee, intAssesseeNo, strAY, strFinancialYear, chkSalTDS and Connect, and it overwrites
    ''' the shared StrSql field, so these must be set before it is called.
    ''' </summary>
    Private Sub Import26ASDataTable(ByVal strFileName As String)
        ' ********************************************************************************
        ' Purpose       : Populates the TDS table with 26AS text data
        ' Modified Date : 21 Jan 2008
        ' ********************************************************************************
        On Error GoTo L21
        ' Index of the current text line in the outer loop. Section handlers move it forward, and
        ' at the end it is reused as the grid row where salary entries are written.
        Dim iRowCount As Long
        Dim strPAN As String
        ' Fields of the current deductor line. Fields 1 and 2 supply DeductorName and DeductorTAN
        ' for every transaction line below it.
        Dim str() As String
        Dim j As Long
        Dim k As Long

        ' Reset at the start of PART A, and reused later as the index over the grouped rows.
        Dim iTotalCount As Long
        Dim strTDSString As String
        Dim dtSalTDS As New DataTable
        ' Set once a salary entry has been merged into an existing grid row; from then on, an
        ' entry with a different TAN moves down to a new row.
        Dim blnSalTDS As Boolean = False

        ' Setting RowCount to 0 first drops any rows from an earlier import before 20 blank rows
        ' are created.
        sprTDS_Sheet1.RowCount = 0 ''Added On 31/8/2011
        sprTDS_Sheet1.RowCount = 20

        '*** Create fields for TDS temp table        

        dtSalTDS.Columns.Add("DedName", GetType(String))
        dtSalTDS.Columns.Add("DedTan", GetType(String))
        dtSalTDS.Columns.Add("Col4", GetType(Double))
        dtSalTDS.Columns.Add("Col9", GetType(Double))
        dtSalTDS.Columns.Add("Col10", GetType(Double))
        dtSalTDS.Columns.Add("Col11", GetType(Double))

        ' Only rows with AssesseeNo -1 are fetched, so the returned tables carry the TDSDetails
        ' column layout that the parsed rows are added to.
        StrSql = "select Description,TDSTCS,DeductorName,DeductorTAN,Section,TransactionDate,CertificateNo,DeductedYear,AmountBroughtfd,AmountPaid,TaxDeducted,AmountClaimed,AmountCarryfd,TDSSpouse,SpouseAmount,SpousePAN from TDSDetails where AssesseeNo=-1"

        ' dtTDSDetails receives one row per transaction line; dtTDSTemp receives the grouped,
        ' summed rows that are bound to the grid.
        Dim dtTDSDetails As DataTable = Connect.GetTable(StrSql)
        Dim dtTDSTemp As DataTable = Connect.GetTable(StrSql)
        Dim dRow As DataRow

        ' After ReadToEnd, strFileName holds the whole file text instead of the path, and
        ' everything below parses that text.
        Dim objReader As New System.IO.StreamReader(strFileName)
        If strFileName.EndsWith(".TXT") Or strFileName.EndsWith(".txt") Then
            strFileName = objReader.ReadToEnd() 'Read File Content
            objReader.Close()
        Else
            MsgBox("Invalid File")
            Exit Sub
        End If
        iTotalCount = 0
        '*** Reading data from 26AS
        If strFileName.Substring(1, 9) = "Form 26AS" Then

            ' Splitting on line feed alone leaves any carriage return at the end of each line; the
            ' Trim calls in the header comparisons remove it.
            Dim strTDS() As String = strFileName.Split(ControlChars.Lf)
            For iRowCount = 0 To strTDS.Length - 1

                ' The fourth line carries the assessee: field 1 is compared with the PAN in the
                ' first dtAssessee row, and field 5 is shown as the name. A mismatch only shows a
                ' message, and the import carries on.
                If iRowCount = 3 Then
                    Dim strTDSAssessee() As String = strTDS(iRowCount).Split("^")
                    If strTDSAssessee.Length > 4 Then
                        If dtAssessee.Rows(0).Item("PAN").ToString <> Trim(strTDSAssessee(1)) Then
                            ShowErrorMessage("Assessee PAN - " & dtAssessee.Rows(0).Item("PAN").ToString & " is different with 26AS file(TDS Detail) Name and PAN - " & strTDSAssessee(1).ToString & " Name- " & strTDSAssessee(5))
                        End If
                    End If
                End If
                If strTDS(iRowCount) <> "" Then
                    ' Headers are recognised after every "^" is removed and the text is trimmed,
                    ' so "^PART B - Details of Tax Collected at Source^" matches the PART B case.
                    strTDSString = strTDS(iRowCount).Replace("^", "").Trim()
                    Select Case strTDSString
                        ' Layout handled here: a deductor line with more than five fields, then
                        ' transaction lines with exactly 11 fields starting two lines below it,
                        ' ending at the first blank line. Lines with any other field count are
                        ' passed over.
                        Case "PART A - Details of Tax Deducted at Source" 'Loop statement for TDS part 
                            Dim strArray() As String
                            iTotalCount = 0
                            ' Skips the header and the line right after it before deductor lines
                            ' are looked for.
                            iRowCount = iRowCount + 2
                            For j = iRowCount To strTDS.Length - 1
                                If strTDS(j) <> "" Then
                                    If strTDS(j).Replace("^", "").Trim() = "PART A1 - Details of Tax Deducted at Source for 15G / 15H" Then
                                        ' Setting the index one before the next header lets the
                                        ' outer loop's Next land on it, so its case runs. For
                                        ' example, a header at index 120 gives 119, and Next makes
                                        ' it 120.
                                        iRowCount = j - 1 ''changed on 16/8/2011
                                        ' Exit Select leaves both nested loops and the Select at
                                        ' once, so the assignment after the loop is skipped and
                                        ' the index set just above is kept.
                                        Exit Select
                                    End If
                                    str = strTDS(j).Split("^")
                                    If str.Length > 5 Then

                                        ' Transaction lines start two lines below the deductor
                                        ' line. A line that is blank after Trim ends this
                                        ' deductor's block.
                                        For k = j + 2 To strTDS.Length - 1
                                            If strTDS(k).Trim() <> "" Then
                                                strArray = strTDS(k).Split("^")
                                                If strArray.Length = 11 Then
                                                    ' Field 2 is the section code, and "192" marks
                                                    ' salary. With chkSalTDS unchecked these rows go to
                                                    ' dtSalTDS and are written to the grid separately at
                                                    ' the end. With it checked they become "from Salary"
                                                    ' rows, grouped with the rest.
                                                    If strArray(2) = "192" Then
                                                        If chkSalTDS.Checked = False Then
                                                            dtSalTDS.Rows.Add(str(1), str(2), strArray(2), strArray(7), strArray(8), strArray(9))
                                                        Else

                                                            '' code added on 31/3/2011

                                                            dRow = dtTDSDetails.NewRow
                                                            dRow("Description") = "from Salary"
                                                            dRow("TDSTCS") = "TDS"
                                                            dRow("DeductorName") = str(1)
                                                            dRow("DeductorTAN") = str(2)
                                                            dRow("TransactionDate") = Format(CDate(strArray(3)), "dd/MM/yyyy")
                                                            dRow("Section") = strArray(2)
                                                            dRow("AmountPaid") = strArray(7)
                                                            ' Val reads the leading number and Math.Round makes
                                                            ' it whole, e.g. "1234.56" gives 1235. Exact halves
                                                            ' round to even, so 1234.5 gives 1234 and 1235.5
                                                            ' gives 1236.
                                                            dRow("TaxDeducted") = Math.Round(Val(strArray(8)))
                                                            dRow("AmountClaimed") = Math.Round(Val(strArray(9)))
                                                            dtTDSDetails.Rows.Add(dRow)

                                                        End If
                                                        

                                                    Else
                                                        dRow = dtTDSDetails.NewRow
                                                        dRow("Description") = SectionCodeDesc(strArray(2))
                                                        dRow("TDSTCS") = "TDS"
                                                        dRow("DeductorName") = str(1)
                                                        dRow("DeductorTAN") = str(2)
                                                        dRow("Section") = strArray(2)
                                                        dRow("AmountPaid") = strArray(7)
                                                        dRow("TaxDeducted") = Math.Round(Val(strArray(8)))
                                                        dRow("AmountClaimed") = Math.Round(Val(strArray(9)))
                                                        ' DeductedYear is the first four characters of the
                                                        ' shared strFinancialYear.
                                                        dRow("DeductedYear") = Microsoft.VisualBasic.Left(strFinancialYear, 4)
                                                        ' An empty date field leaves TransactionDate unset
                                                        ' instead of passing an empty string to CDate.
                                                        If strArray(3) <> "" Then
                                                            dRow("TransactionDate") = Format(CDate(strArray(3)), "dd/MM/yyyy")
                                                        End If
                                                        dtTDSDetails.Rows.Add(dRow)
                                                    End If
                                                End If
                                            Else
                                                Exit For
                                            End If
                                        Next
                                        ' Setting j to the blank line's index lets the outer
                                        ' loop's Next move to the line after it, where the next
                                        ' deductor line is expected.
                                        j = k
                                    End If
                                End If
                            Next
                            ' If no later header was met, j is one past the last line here, so the
                            ' outer loop also ends after its Next.
                            iRowCount = j
                            Exit Select
                        ' Same shape as PART A, but deductor lines need more than nine fields and
                        ' transaction lines exactly 10. The amounts sit one field earlier (6, 7,
                        ' 8), and the date is always converted.
                        Case "PART A1 - Details of Tax Deducted at Source for 15G / 15H"
                            Dim strArray() As String
                            Dim i As Long = 0
                            iRowCount = iRowCount + 2
                            For j = iRowCount To strTDS.Length - 1
                                If strTDS(j) <> "" Then
                                    ' Either of two wordings of the PART A2 header ends this
                                    ' section.
                                    If strTDS(j).Replace("^", "").Trim() = "PART A2 - Details of Tax Deducted at Source on Sale of Immovable Property u/s 194IA/ TDS on Rent of Property u/s 194IB / TDS on payment to resident contractors and professionals u/s 194M (For Seller/Landlord of Property/Payee of resident contractors and professionals)" Then
                                        iRowCount = j - 1
                                        Exit Select
                                    End If
                                    If strTDS(j).Replace("^", "").Trim() = "PART A2 - Details of Tax Deducted at Source on Sale of Immovable Property u/s 194IA/ TDS on Rent of Property u/s 194IB (For Seller/Landlord of Property)" Then
                                        iRowCount = j - 1
                                        Exit Select
                                    End If
                                    str = strTDS(j).Split("^")
                                    If str.Length > 9 Then

                                        For k = j + 2 To strTDS.Length - 1
                                            If strTDS(k).Trim() <> "" Then
                                                strArray = strTDS(k).Split("^")
                                                If strArray.Length = 10 Then
                                                    dRow = dtTDSDetails.NewRow
                                                    dRow("Description") = SectionCodeDesc(strArray(2))
                                                    dRow("TDSTCS") = "TDS"
                                                    dRow("DeductorName") = str(1)
                                                    dRow("DeductorTAN") = str(2)
                                                    dRow("Section") = strArray(2)
                                                    dRow("TransactionDate") = Format(CDate(strArray(3)), "dd/MM/yyyy")
                                                    dRow("AmountPaid") = strArray(6)
                                                    dRow("TaxDeducted") = Math.Round(Val(strArray(7)))
                                                    dRow("AmountClaimed") = Math.Round(Val(strArray(8)))
                                                    dRow("DeductedYear") = Microsoft.VisualBasic.Left(strFinancialYear, 4)
                                                    dtTDSDetails.Rows.Add(dRow)
                                                End If
                                            Else
                                                Exit For
                                            End If
                                        Next
                                        j = k
                                    End If
                                End If
                            Next
                            iRowCount = j
                            Exit Select
                        ' Both wordings of the PART A2 header start this case. Scanning starts at
                        ' the deductor line itself, and each 7-field line becomes a section 194IA
                        ' row: fields 2 and 3 are name and TAN, field 4 is the date and field 5
                        ' the amount paid.
                        Case "PART A2 - Details of Tax Deducted at Source on Sale of Immovable Property u/s 194IA/ TDS on Rent of Property u/s 194IB / TDS on payment to resident contractors and professionals u/s 194M (For Seller/Landlord of Property/Payee of resident contractors and professionals)", "PART A2 - Details of Tax Deducted at Source on Sale of Immovable Property u/s 194IA/ TDS on Rent of Property u/s 194IB (For Seller/Landlord of Property)"


                            ''added on 27 sept 2011

                            Dim strArray() As String
                            Dim i As Long = 0
                            iRowCount = iRowCount + 2
                            For j = iRowCount To strTDS.Length - 1
                                If strTDS(j) <> "" Then
                                    If strTDS(j).Replace("^", "").Trim() = "PART B - Details of Tax Collected at Source" Then
                                        iRowCount = j - 1
                                        Exit Select
                                    End If

                                    str = strTDS(j).Split("^")
                                    If str.Length > 5 Then

                                        For k = j To strTDS.Length - 1

                                            If strTDS(k) <> "" Then

                                                If strTDS(k).Trim() = "^Sr. No.^TDS Certificate Number^Date of Deposit^Status of Booking^Date of Booking^Demand Payment^TDS Deposited(Rs.)" Then
                                                    ' Advancing k consumes the line after the
                                                    ' certificate sub-header, so the loop's Next resumes
                                                    ' two lines below that sub-header.
                                                    k = k + 1
                                                    strArray = strTDS(k).Split("^")
                                                    If strArray.Length = 8 Then
                                                        Dim strcetificateno As String
                                                        strcetificateno = strArray(2)
                                                        
                                                    End If
                                                Else

                                                    ' The inner loop runs until a blank line, so it can
                                                    ' meet the PART B header itself. On that header the
                                                    ' outer index is set one line back so the PART B
                                                    ' case runs next.
                                                    If strTDS(k).Replace("^", "").Trim() = "PART B - Details of Tax Collected at Source" Then
                                                        iRowCount = k - 1
                                                        Exit Select
                                                    End If

                                                    strArray = strTDS(k).Split("^")
                                                    If strArray.Length = 7 Then
                                                        dRow = dtTDSDetails.NewRow
                                                        dRow("Description") = "Sales of Immovable Property u/s 194IA"
                                                        dRow("TDSTCS") = "TDS"
                                                        dRow("DeductorName") = strArray(2)
                                                        dRow("DeductorTAN") = strArray(3)
                                                        dRow("Section") = "194IA"
                                                        dRow("TransactionDate") = Format(CDate(strArray(4)), "dd/MM/yyyy")
                                                        dRow("DeductedYear") = Microsoft.VisualBasic.Left(strFinancialYear, 4)
                                                        dRow("AmountPaid") = strArray(5)
                                                        ' Field 6 supplies both TaxDeducted and
                                                        ' AmountClaimed for these rows.
                                                        dRow("TaxDeducted") = Math.Round(Val(strArray(6)))
                                                        dRow("AmountClaimed") = Math.Round(Val(strArray(6)))
                                                        dtTDSDetails.Rows.Add(dRow)
                                                    End If
                                                End If
                                            Else
                                                Exit For
                                            End If
                                        Next
                                        j = k

                                    End If
                                End If
                            Next
                            iRowCount = j
                            Exit Select
                        ' TCS rows use the same 11-field layout as PART A, but transaction lines
                        ' start on the line right after the deductor line, and each row is marked
                        ' "TCS".
                        Case "PART B - Details of Tax Collected at Source" 'Collection
                            Dim strArray() As String
                            iRowCount = iRowCount + 2
                            For j = iRowCount To strTDS.Length - 1
                                If strTDS(j) <> "" Then
                                    If strTDS(j).Replace("^", "").Trim() = "PART C - Details of Tax Paid (other than TDS or TCS)" Then
                                        iRowCount = j - 1
                                        Exit Select
                                    End If
                                    str = strTDS(j).Split("^")
                                    If str.Length > 5 Then


                                        For k = j + 1 To strTDS.Length - 1
                                            If strTDS(k) <> "" Then
                                                strArray = strTDS(k).Split("^")
                                                If strArray.Length = 11 Then
                                                    dRow = dtTDSDetails.NewRow
                                                    dRow("Description") = SectionCodeDesc(strArray(2))
                                                    dRow("TDSTCS") = "TCS"
                                                    dRow("DeductorName") = str(1)
                                                    dRow("DeductorTAN") = str(2)
                                                    dRow("Section") = strArray(2)
                                                    dRow("AmountPaid") = strArray(7)
                                                    dRow("TaxDeducted") = Math.Round(Val(strArray(8)))
                                                    dRow("AmountClaimed") = Math.Round(Val(strArray(9)))
                                                    dRow("DeductedYear") = Microsoft.VisualBasic.Left(strFinancialYear, 4)
                                                    dRow("TransactionDate") = Format(CDate(strArray(3)), "dd/MM/yyyy")
                                                    dtTDSDetails.Rows.Add(dRow)
                                                End If
                                            Else
                                                Exit For
                                            End If
                                        Next
                                        j = k
                                    End If
                                End If
                            Next
                            iRowCount = j
                            Exit Select
                        ' Each challan line is dispatched on field 2: "100" goes to
                        ' PopulateAdvance, "300" and "400" go to tax paid before self-assessment,
                        ' and other codes are passed over.
                        Case "PART C - Details of Tax Paid (other than TDS or TCS)" 'collection
                            Dim strArray() As String
                            Dim intRow As Long = 0
                            iRowCount = iRowCount + 2

                            'Added on 3/3/2014
                            Dim StrSql20A As String
                            Dim blncopydata As Boolean = False

                            ' Yes deletes this assessee's stored AdvTaxDetails, SATax and
                            ' TaxPaidbeforeSelfAssessment rows for strAY before any challan is
                            ' read, even if the section holds none. With No, the outer loop steps
                            ' through the challan lines, matching no case, until the PART D
                            ' header.
                            If ShowDialogMSG("Do you want to Import Advance Tax And SA Tax Details.?") = Windows.Forms.DialogResult.Yes Then
                                blncopydata = True

                                StrSql20A = "DELETE  From AdvTaxDetails WHERE Assesseeno = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                                Connect.RunSql(StrSql20A)

                                StrSql20A = "DELETE FROM SATax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                                Connect.RunSql(StrSql20A)

                                StrSql20A = "DELETE FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                                Connect.RunSql(StrSql20A)
                            End If

                            If blncopydata Then

                                intRow = 0
                                ' Scanning starts two lines past the header. Lines are split
                                ' without a field-count check, so a non-blank line with fewer than
                                ' three fields raises an error that goes to the handler.
                                For j = iRowCount To strTDS.Length - 1
                                    If strTDS(j) <> "" Then

                                        If strTDS(j).Replace("^", "").Trim() = "PART D - Details of Paid Refund" Then
                                            iRowCount = j - 1
                                            Exit Select
                                        End If

                                        strArray = strTDS(j).Split("^")

                                        If strArray(2) = "100" Then
                                            ' Passes the date (field 11, which CDate must read),
                                            ' the amount (field 9), field 12 and field 10. The
                                            ' insert below stores the same fields as Amount,
                                            ' ChallanSrNo and BSRCode.
                                            PopulateAdvance(Format(CDate(strArray(11)), "dd/MM/yyyy"), strArray(9), strArray(12), strArray(10))
                                        ElseIf strArray(2) = "300" Or strArray(2) = "400" Then
                                            
                                                ' When frmTaxDetail is open, each challan is written
                                                ' into its grid at row intRow, and the grid's change
                                                ' handler is called right after. When the form is
                                                ' closed, a row is inserted directly into
                                                ' TaxPaidbeforeSelfAssessment instead.
                                                If frmTaxDetail.Visible Then
                                                    ''ADDED ON 7/6/2012

                                                    frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(intRow, 1).Text = strArray(10)
                                                    frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(intRow, 2).Value = Format(CDate(strArray(11)), "dd/MM/yyyy")
                                                    frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(intRow, 3).Value = strArray(12)
                                                    frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(intRow, 4).Value = strArray(9)

                                                    frmTaxDetail.sprTaxPaidBeforeSA_Change(Nothing, Nothing)


                                                Else
                                                    ' Text fields go through MySqlHelper.EscapeString
                                                    ' before being placed in quotes. The amount is
                                                    ' written unquoted as the number Val reads from
                                                    ' field 9, e.g. "15000" gives 15000.
                                                    StrSql = "Insert into TaxPaidbeforeSelfAssessment " & _
                                                    "(AssesseeNo,AY,BSRCode,DateOfPayment,ChallanSrNo,Amount)values(" & _
                                                     intAssesseeNo.ToString & ",'" & _
                                                     strAY.ToString & "','" & _
                                                     MySqlHelper.EscapeString(strArray(10).ToString) & "','" & _
                                                     Format(CDate(strArray(11))) & "','" & _
                                                     MySqlHelper.EscapeString(strArray(12).ToString) & "'," & _
                                                     Val(strArray(9)).ToString & ")"
                                                    Connect.RunSql(StrSql)
                                                End If
                                                

                                                ' Counts only "300" and "400" lines, so with the
                                                ' form open they fill its grid rows 0, 1, 2 and so
                                                ' on in file order.
                                                intRow += 1
                                                
                                        End If
                                    End If
                                Next
                                iRowCount = j

                            End If
                            Exit Select

                        ' Scanning starts on the header line itself. Lines with more than four
                        ' fields whose field 1 reads as 4 are sent to FillTaxRefundRegister, with
                        ' fields 5 and 6 as numbers and field 7 as a dd/MM/yyyy date.
                        Case "PART D - Details of Paid Refund"
                            Dim strArray() As String
                            Dim intRow As Long = 0

                            ' ''added on 18 mar 2014
                            For j = iRowCount To strTDS.Length - 1
                                If strTDS(j) <> "" Then
                                    If strTDS(j).Replace("^", "").Trim() = "PART E - Details of SFT Transaction" Then
                                        iRowCount = j - 1
                                        Exit Select
                                    End If
                                    strArray = strTDS(j).Split("^")
                                    If strArray.Length > 4 Then
                                        If Val(strArray(1)) = 4 Then
                                            ''ADDED ON 17 MAR 2014

                                            Dim clsTax As New cls26AStoIncHead
                                            clsTax.FillTaxRefundRegister(Trim(strArray(1)), Val(strArray(5)), Val(strArray(6)), Format(CDate(strArray(7)), "dd/MM/yyyy"), "")

                                        End If
                                    End If
                                End If
                            Next
                            iRowCount = j
                            Exit Select

                            
                        ' PART E and PART F lines are not imported; the outer loop steps through
                        ' them one at a time, matching no case until the next header.
                        Case "PART E - Details of SFT Transaction" 'no records

                            Exit Select

                            
                       
                        Case "PART F - Details of Tax Deducted at Source on Sale of Immovable Property u/s 194IA/ TDS on Rent of Property u/s 194IB /TDS on payment to resident contractors and professionals u/s 194M (For Buyer/Tenant of Property /Payer of resident contractors and professionals)"


                            Exit Select
                        ' Each PART H line becomes a GSTDetails row: GSTIN from field 1, ARN from
                        ' 2, filing date from 3, return period from 4, taxable turnover from 5 and
                        ' GST amount from 6. RowNo counts from 0.
                        Case "PART H - Details of Turnover as per GSTR-3B" 'collection

                            ''added on 03 jan 2026

                            Dim strArray() As String
                            Dim dtGSTDetail As DataTable
                            Dim dRowGST As DataRow

                            ' StrSql must still hold this select when the save below passes it to
                            ' UpdateDataSet with the filled table; assigning StrSql in between
                            ' would change the save.
                            StrSql = "select * from GSTDetails where AssesseeNo=-1"
                            dtGSTDetail = Connect.GetTable(StrSql)
                            Dim dt2 As DataTable = Connect.GetTable(StrSql)

                            
                            iRowCount = iRowCount + 2

                            Dim intGSTRowCount As Int16 = 0

                            For j = iRowCount To strTDS.Length - 1

                                ' This exact marker line ends the section at once, before any GST
                                ' row is read.
                                If strTDS(j) = "^^^*********** No Transactions Present **********^" Then

                                    Exit Select

                                ElseIf strTDS(j) <> "" Then

                                    ' The PART F header ends the GST list, and stepping back one
                                    ' line lets the outer loop reach it.
                                    If strTDS(j).Replace("^", "").Trim() = "PART F - Details of Tax Deducted at Source on Sale of Immovable Property u/s 194IA/ TDS on Rent of Property u/s 194IB /TDS on payment to resident contractors and professionals u/s 194M (For Buyer/Tenant of Property /Payer of resident contractors and professionals)" Then
                                        iRowCount = j - 1
                                        Exit Select
                                    End If

                                    strArray = strTDS(j).Split("^")

                                    dRowGST = dtGSTDetail.NewRow
                                    dRowGST("AssesseeNo") = intAssesseeNo.ToString
                                    dRowGST("AY") = strAY.ToString
                                    dRowGST("RowNo") = intGSTRowCount.ToString
                                    dRowGST("GSTINNo") = strArray(1)
                                    dRowGST("ARN") = strArray(2)
                                    dRowGST("Dateoffiling") = Format(CDate(strArray(3)), "dd/MM/yyyy")
                                    dRowGST("ReturnPeriod") = strArray(4)
                                    dRowGST("TaxableTurnover") = Val(strArray(5))
                                    dRowGST("GSTAmt") = Val(strArray(6))
                                    dtGSTDetail.Rows.Add(dRowGST)
                                    intGSTRowCount = intGSTRowCount + 1
                                End If
                            Next
                            iRowCount = j

                            ' The user is asked only when at least one GST line was read. Yes
                            ' deletes the stored GSTDetails rows for this assessee and strAY, then
                            ' saves the new ones.
                            If dtGSTDetail.Rows.Count > 0 Then
                                If ShowDialogMSG("Do you want to Import GST details also.") = Windows.Forms.DialogResult.Yes Then
                                    Dim StrSql20a As String = "Delete from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                                    Connect.RunSql(StrSql20a)
                                    Connect.UpdateDataSet(StrSql, dtGSTDetail)
                                End If
                            End If

                            '''ended
                            Exit Select
                    End Select
                End If

            Next


            ' Rows are grouped by name, TAN, section, date and deducted year, and each group's
            ' amounts are summed with Compute over a filter on TAN, section and date. For example,
            ' two rows for one TAN under 194A on the same date with TaxDeducted 500 and 300 become
            ' one row with 800.
            Dim view As DataView = dtTDSDetails.DefaultView
            Dim distinctDedTan As DataTable = view.ToTable(True, "DeductorName", "DeductorTAN", "Section", "TransactionDate", "DeductedYear") '*** Get distinct tax details
            Dim rowDistinct As DataRow
            Dim strFilter As String
            For iTotalCount = 0 To (distinctDedTan.Rows.Count - 1)
                rowDistinct = distinctDedTan.Rows(iTotalCount)
                ' TAN, section and date are compared as quoted strings, so rows must match the
                ' text exactly to fall in one group.
                strFilter = "DeductorTAN ='" & rowDistinct("DeductorTAN".ToString) & "' And Section ='" & rowDistinct("Section").ToString & "' And TransactionDate='" & rowDistinct("TransactionDate").ToString & "'"
                '*** Put total tax from Salary entries into a row
                dRow = dtTDSTemp.NewRow
                ' Description, TDSTCS, CertificateNo and AmountCarryfd come from the first
                ' dtTDSDetails row that matches the filter.
                dRow("Description") = dtTDSDetails.Select(strFilter)(0)("Description")
                dRow("TDSTCS") = dtTDSDetails.Select(strFilter)(0)("TDSTCS")
                dRow("DeductorName") = rowDistinct("DeductorName")
                dRow("DeductorTAN") = rowDistinct("DeductorTAN")
                dRow("Section") = rowDistinct("Section")
                dRow("TransactionDate") = rowDistinct("TransactionDate")
                dRow("CertificateNo") = dtTDSDetails.Select(strFilter)(0)("CertificateNo")
                dRow("DeductedYear") = rowDistinct("DeductedYear")
                dRow("AmountBroughtfd") = dtTDSDetails.Select(strFilter)(0)("CertificateNo")
                dRow("AmountPaid") = dtTDSDetails.Compute("Sum(AmountPaid)", strFilter)
                dRow("TaxDeducted") = dtTDSDetails.Compute("Sum(TaxDeducted)", strFilter)
                dRow("AmountClaimed") = dtTDSDetails.Compute("Sum(TaxDeducted)", strFilter)
                dRow("AmountCarryfd") = dtTDSDetails.Select(strFilter)(0)("AmountCarryfd")

                dtTDSTemp.Rows.Add(dRow)
            Next

            ' Turning off automatic cell types and column sizing keeps the grid's own column
            ' settings when the table is bound.
            sprTDS_Sheet1.DataAutoCellTypes = False
            sprTDS_Sheet1.DataAutoSizeColumns = False

            If dtTDSTemp.Rows.Count > 0 Then
                sprTDS_Sheet1.DataSource = dtTDSTemp
                ' Grid columns 0 to 12 are bound by name, in the same order as the first thirteen
                ' columns of the select.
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
                ' With no TDS or TCS rows, the grid is reset to a single blank row.
                sprTDS_Sheet1.RowCount = 0 ''added on 16/08/2011
                sprTDS_Sheet1.RowCount += 1
            End If
        Else
            MsgBox("Invalid File")
        End If

        dtTDSTemp.Dispose()
        dtTDSDetails.Dispose()

        strPAN = ""
        ' The count of rows holding data, used as an index, points to the first row below them,
        ' where salary entries start.
        iRowCount = sprTDS_Sheet1.NonEmptyRowCount
        ' If no blank row is left below the data, one is added so the first salary entry has a row
        ' to go into.
        If iRowCount >= sprTDS_Sheet1.RowCount - 1 Then


            With Me.sprTDS_Sheet1
                .RowCount += 1
            End With


        End If
        Dim j1 As Int16

        ' Each salary entry's TAN is compared only with the current grid row. A match adds the
        ' three amounts into columns 9 to 11, and a different TAN writes a new row, moving down
        ' first only once blnSalTDS is set. For example, TANs A, A, B paying 100000, 50000 and
        ' 80000 give row r as A with 150000 and row r+1 as B with 80000.
        For j1 = 0 To dtSalTDS.Rows.Count - 1
            strPAN = dtSalTDS.Rows(j1).Item("DedTan").ToString

            If Me.sprTDS_Sheet1.Cells(iRowCount, 3).Text = strPAN Then
                ' Val of the current cell plus Val of the entry's amount; the sum is written back
                ' as text.
                Me.sprTDS_Sheet1.Cells(iRowCount, 9).Text = Val(Me.sprTDS_Sheet1.Cells(iRowCount, 9).Value) + Val(dtSalTDS.Rows(j1).Item("Col9").ToString)
                Me.sprTDS_Sheet1.Cells(iRowCount, 10).Text = Val(Me.sprTDS_Sheet1.Cells(iRowCount, 10).Value) + Val(dtSalTDS.Rows(j1).Item("Col10").ToString)
                Me.sprTDS_Sheet1.Cells(iRowCount, 11).Text = Val(Me.sprTDS_Sheet1.Cells(iRowCount, 11).Value) + Val(dtSalTDS.Rows(j1).Item("Col11").ToString)
                blnSalTDS = True
            Else
                If blnSalTDS Then
                    iRowCount += 1

                    With Me.sprTDS_Sheet1
                        .RowCount += 1
                    End With
                End If

                Me.sprTDS_Sheet1.Cells(iRowCount, 0).Text = "from Salary"
                Me.sprTDS_Sheet1.Cells(iRowCount, 1).Text = "TDS"
                Me.sprTDS_Sheet1.Cells(iRowCount, 2).Text = dtSalTDS.Rows(j1).Item("DedName").ToString
                Me.sprTDS_Sheet1.Cells(iRowCount, 3).Text = dtSalTDS.Rows(j1).Item("DedTan").ToString
                ' Column 4 receives the section code, which is 192 for every salary entry.
                Me.sprTDS_Sheet1.Cells(iRowCount, 4).Text = dtSalTDS.Rows(j1).Item("Col4").ToString
                Me.sprTDS_Sheet1.Cells(iRowCount, 9).Text = dtSalTDS.Rows(j1).Item("Col9").ToString
                Me.sprTDS_Sheet1.Cells(iRowCount, 10).Text = dtSalTDS.Rows(j1).Item("Col10").ToString
                Me.sprTDS_Sheet1.Cells(iRowCount, 11).Text = dtSalTDS.Rows(j1).Item("Col11").ToString
            End If

        Next

        dtSalTDS.Dispose()

        ' Runs last so it sees both the bound rows and the salary rows written above.
        CalculateTDS()

L20:
        Exit Sub
L21:
        ' Logs the method name and reports the errors, then resumes at the exit label so the
        ' method returns without rethrowing.
        ClsError.LogError("frmTDSDetails - Import26AS()")
        ClsError.ReportErrors()
        Resume L20
    End Sub

End Class
