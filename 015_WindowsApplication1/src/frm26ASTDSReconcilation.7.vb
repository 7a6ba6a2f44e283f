' Reads a caret-delimited Form 26AS text statement and loads its deduction and collection entries
' into the spr26ASTaxDetails sheet for reconciliation. Import26ASTaxDetails splits the file
' content into lines and walks them once. Each recognised part heading triggers a Select Case
' branch that scans its own block and writes rows at the shared intRowCounter position. The branch
' then hands control back by setting the outer index just before the next heading. Entries with
' negative amounts are not written but queued in arrNonSalImp, and after the scan each queued
' entry removes one matching row from the sheet; refund lines go to cls26AStoIncHead instead of
' the sheet.
Imports FarPoint.Win.Spread
Imports System.IO
Imports BriteRexAPI21

Partial Public Class frm26ASTDSReconcilation
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The argument is a path, and only names ending exactly in ".TXT" or ".txt" are accepted, so a
    ''' mixed-case ending such as ".Txt" gets "Invalid File". Rows written use column 0 for the
    ''' TDS/TCS label, 1 for the name, 2 for the deductor key, 3 for the section, 4 for the date, 5
    ''' for the year prefix and 6 to 8 for amounts; column 11 is used only in one salary case.
    ''' </summary>
    Private Sub Import26ASTaxDetails(ByVal strFileName As String)
        ' Any runtime error below, such as CDbl or CDate on a malformed field or an index past the
        ' end of a short line, jumps to PROC_ERR, and rows already written stay on the sheet.
        On Error GoTo PROC_ERR
        ' Setting RowCount to 0 drops every row left by a previous import before the sheet is
        ' refilled.
        spr26ASTaxDetails_Sheet1.RowCount = 0
        Dim TDS26ASAvaiable As Boolean

        ' Twenty empty rows are preallocated; the part handlers add rows one at a time as
        ' intRowCounter approaches RowCount.
        spr26ASTaxDetails_Sheet1.RowCount = 20
        ' intRowCounter is the next sheet row to write and is shared by all parts, so entries from
        ' later parts are appended after earlier ones rather than starting again at row 0.
        Dim intRowCounter As Long = 0
        Dim strOtherValue() As String
        ' dtAYData buffers the section 192 entries of the current deductor when chkSalTDS1 is
        ' unchecked. They are merged into the sheet when that deductor's detail block ends, and
        ' the table is then cleared for the next deductor.
        Dim dtAYData As New DataTable

        Dim PanFound As Boolean = False
        dtAYData.Columns.Add("DedName", GetType(System.String))
        dtAYData.Columns.Add("DedTan", GetType(System.String))
        dtAYData.Columns.Add("Col4", GetType(System.Double))
        dtAYData.Columns.Add("Col9", GetType(System.Double))
        dtAYData.Columns.Add("Col10", GetType(System.Double))
        dtAYData.Columns.Add("Col11", GetType(System.Double))

        ' The reader is opened before the extension is checked, so a path that cannot be opened
        ' raises an error handled at PROC_ERR whatever its extension.
        Dim sr1 As New StreamReader(strFileName)
        If strFileName.EndsWith(".TXT") = True Or strFileName.EndsWith(".txt") = True Then

            ' From here on strFileName holds the whole file content rather than the path, and
            ' every later use parses this text.
            strFileName = sr1.ReadToEnd()
            sr1.Close()
        Else
            sr1.Close()
            MsgBox("Invalid File")
            Exit Sub
        End If
        ' arrNonSalImp collects negative entries as "key|section|amount|tax" strings with the
        ' minus signs stripped; intNonSalCounter is both its element count and the next index to
        ' fill.
        Dim intNonSalCounter As Long = 0
        Dim arrNonSalImp() As String
        Dim i As Long
        Dim arrrLine() As String
        Dim arrFields() As String
        Dim intCheck As Long
        Dim intLine As Long
        Dim strPartLine() As String
        Dim strSheetName As String
        ' The header is compared from the second character (index 1), so the first character of
        ' the content is ignored. VB Or does not short-circuit, so both Substring calls always
        ' run, and content shorter than 21 characters raises an error instead of reaching "Invalid
        ' File".
        If strFileName.Substring(1, 20) = "Annual Tax Statement" Or strFileName.Substring(1, 9) = "Form 26AS" Then
            ' Splitting on line feed alone leaves any carriage return at the end of each line; the
            ' heading and blank-line tests that call Trim remove it.
            arrrLine = strFileName.Split(vbLf)
            ' The part handlers also move i. Each sets it to the line before the next heading so
            ' that this loop's own increment lands on that heading, or to the array length so that
            ' the scan stops.
            For i = 0 To arrrLine.Length - 1
                ' The fourth line (index 3) is read as the assessee line. Field 1 is compared with
                ' the assessee PAN, field 4 with the selected year, and field 5 is shown as the
                ' name; a mismatch only raises a message and the import continues.
                If i = 3 Then
                    strPartLine = arrrLine(i).Split("^")
                    If strPartLine.Length > 4 Then
                        If dtAssessee.Rows(0)("PAN").ToString <> Trim(strPartLine(1)) Then
                            ShowErrorMessage("Assessee PAN - " & dtAssessee.Rows(0)("PAN").ToString & " is different with 26AS file(TDS Detail) Name and PAN - " & strPartLine(1).ToString & " Name- " & strPartLine(5))
                        End If
                        ' Only the first four characters of the year field are compared, so a
                        ' field of "2024-25" is checked as "2024" against strAYLeft. A field
                        ' shorter than four characters raises an error.
                        If strAYLeft <> Trim(strPartLine(4).Substring(0, 4)) Then
                            ShowErrorMessage("Selected AY " & strAY.ToString & " is different with 26AS file(TDS Detail) AY - " & strPartLine(4).ToString & "")
                        End If
                    End If
                End If
                ' Only fully empty lines are skipped here; a line holding just a carriage return
                ' is still matched against the headings, and matches none.
                If arrrLine(i) <> "" Then

                    ' Every caret is removed and the result is trimmed before uppercasing, so a
                    ' heading matches whether or not the export wraps it in delimiters. For
                    ' example "^Part A - Details of Tax Deducted at Source^" becomes "PART A -
                    ' DETAILS OF TAX DEDUCTED AT SOURCE".
                    strSheetName = UCase(arrrLine(i).Replace("^", "").Trim)
                    ' Each Case lists both wordings of a part heading. A line matching no Case
                    ' falls through, so the lines of unhandled parts are visited one by one by the
                    ' outer loop and ignored.
                    Select Case strSheetName
                        ' Part A is read as repeated groups: a deductor summary line with more
                        ' than five fields, a column header line, then 11-field detail lines up to
                        ' a blank line.
                        Case "PART-I - DETAILS OF TAX DEDUCTED AT SOURCE", "PART A - DETAILS OF TAX DEDUCTED AT SOURCE"
                            Dim TDSCounter As Long = 0
                            Dim NonSalCheck As Long = 0
                            ' Adding two skips the heading line and the line after it, which holds
                            ' the column titles.
                            i = i + 2
                            Dim intFrom As Long = i
                            For intCheck = intFrom To arrrLine.Length - 1
                                If arrrLine(intCheck) <> "" Then

                                    ' The 15G/15H heading ends Part A. Setting i one line before
                                    ' it lets the outer Next move onto the heading and dispatch
                                    ' the Part A1 case, and Exit Select skips the i = intCheck at
                                    ' the end of this case.
                                    If UCase(arrrLine(intCheck).Replace("^", "").Trim) = "PART-II - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H" Or UCase(arrrLine(intCheck).Replace("^", "").Trim) = "PART A1 - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H" Then
                                        i = intCheck - 1
                                        Exit Select
                                    End If
                                    ' On a summary line, field 1 is the deductor name and field 2
                                    ' its key; both are copied into every detail row of the group.
                                    strOtherValue = arrrLine(intCheck).Split("^")
                                    If strOtherValue.Length > 5 Then
                                        ' intCheck + 2 skips the summary line and the detail
                                        ' column header beneath it.
                                        Dim intFrom1 As Long = intCheck + 2
                                        For intLine = intFrom1 To arrrLine.Length - 1
                                            If arrrLine(intLine).Trim <> "" Then
                                                arrFields = arrrLine(intLine).Split("^")
                                                ' Only lines with exactly 11 fields are treated as
                                                ' entries; other non-blank lines inside the group
                                                ' are ignored.
                                                If arrFields.Length = 11 Then
                                                    If (CDbl(arrFields(8)) < 0 Or CDbl(arrFields(7)) < 0) < 0 And arrFields(2) <> "192" Then

                                                        ' A queued entry is not written to the sheet. After
                                                        ' the scan it cancels one written row with the same
                                                        ' key, section and amounts.
                                                        ReDim Preserve arrNonSalImp(0 To intNonSalCounter)
                                                        arrNonSalImp(intNonSalCounter) = strOtherValue(2) & "|" & arrFields(2) & "|" & Replace(arrFields(7), "-", "") & "|" & Replace(arrFields(8), "-", "")
                                                        intNonSalCounter += 1
                                                        TDS26ASAvaiable = True
                                                    ElseIf CDbl(arrFields(8)) < 0 And arrFields(2) = "192" And chkSalTDS1.Checked = True Then

                                                        ReDim Preserve arrNonSalImp(0 To intNonSalCounter)
                                                        arrNonSalImp(intNonSalCounter) = strOtherValue(2) & "|" & arrFields(2) & "|" & Replace(arrFields(7), "-", "") & "|" & Replace(arrFields(8), "-", "")
                                                        intNonSalCounter += 1
                                                        TDS26ASAvaiable = True
                                                    Else

                                                        ' The sheet grows when intRowCounter reaches the
                                                        ' last row, so one spare row always remains. For
                                                        ' example, with RowCount 20, writing row 19 first
                                                        ' raises RowCount to 21.
                                                        If intRowCounter >= spr26ASTaxDetails_Sheet1.RowCount - 1 Then
                                                            spr26ASTaxDetails_Sheet1.RowCount += 1
                                                        End If
                                                        ' Section 192 handling depends on chkSalTDS1:
                                                        ' unchecked buffers the entry for per-deductor
                                                        ' aggregation, and checked writes one sheet row per
                                                        ' entry.
                                                        If arrFields(2) = "192" Then
                                                            If chkSalTDS1.Checked = False Then
                                                                ' The values are strings that the DataTable converts
                                                                ' into its Double columns, so a non-numeric section
                                                                ' or amount throws and ends the import through
                                                                ' PROC_ERR.
                                                                dtAYData.Rows.Add(New Object() {strOtherValue(1), strOtherValue(2), arrFields(2), arrFields(7), arrFields(8), arrFields(9)})

                                                            Else
                                                                ' Salary rows written here put field 9 in column 11
                                                                ' and leave columns 5 and 8 empty, unlike every
                                                                ' other row type.
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 0).Text = "TDS"
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 1).Text = strOtherValue(1)
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 2).Text = strOtherValue(2)
                                                                ' This path converts the date without first checking
                                                                ' for an empty field.
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 4).Text = Format(CDate(arrFields(3)), "dd/MM/yyyy")
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 3).Text = arrFields(2)
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 6).Text = arrFields(7)
                                                                ' Val reads only the leading numeric part of the
                                                                ' text. Math.Round rounds halves to even, so
                                                                ' "1000.5" becomes 1000 and "1001.5" becomes 1002.
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 7).Text = Math.Round(Val(arrFields(8)))
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 11).Text = Math.Round(Val(arrFields(9)))
                                                                intRowCounter += 1
                                                            End If

                                                        Else
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 0).Text = "TDS"
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 1).Text = strOtherValue(1)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 2).Text = strOtherValue(2)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 3).Text = arrFields(2)
                                                            ' An empty date field leaves column 4 blank, so
                                                            ' CDate is not called on it.
                                                            If arrFields(3) <> "" Then
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 4).Text = Format(CDate(arrFields(3)), "dd/MM/yyyy")
                                                            End If

                                                            ' Column 5 takes the first four characters of
                                                            ' BriteRexMain.strFinancialYear.
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 5).Text = Strings.Left(BriteRexMain.strFinancialYear, 4)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 6).Text = arrFields(7)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 7).Text = Math.Round(Val(arrFields(8)))
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 8).Text = Math.Round(Val(arrFields(9)))
                                                            intRowCounter += 1
                                                        End If
                                                    End If


                                                End If
                                            Else
                                                Dim strPreTan As String = ""
                                                Dim iTempCol As Int16
                                                For iTempCol = 0 To dtAYData.Rows.Count - 1
                                                    strPreTan = dtAYData.Rows(iTempCol)("DedTan").ToString
                                                    ' A buffered entry whose key equals the key already
                                                    ' in the current row is added into that row's
                                                    ' columns 6 to 8, so the salary entries of one
                                                    ' deductor collapse into one row. For example,
                                                    ' entries 100000/10000/10000 and 50000/5000/5000
                                                    ' give 150000/15000/15000: the first writes the row
                                                    ' and the second matches its key.
                                                    If spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 2).Text = strPreTan Then
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 6).Text = Val(spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 6).Value) + Val(dtAYData.Rows(iTempCol)("Col9").ToString)
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 7).Text = Val(spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 7).Value) + Val(dtAYData.Rows(iTempCol)("Col10").ToString)
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 8).Text = Val(spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 8).Value) + Val(dtAYData.Rows(iTempCol)("Col11").ToString)
                                                        PanFound = True
                                                    Else
                                                        ' PanFound is never reset within this method. Once
                                                        ' any buffered entry has matched, each later
                                                        ' non-matching entry first grows the sheet by one
                                                        ' row, and before AY 2024-25 it also moves the
                                                        ' counter so the entry lands on a new row.
                                                        If PanFound = True Then
                                                            ' strAY is compared as text: "2025-26" and "2024-25"
                                                            ' pass and "2023-24" does not. The comparison holds
                                                            ' only while every year string keeps the same
                                                            ' "YYYY-YY" width.
                                                            If strAY >= "2024-25" Then
                                                                spr26ASTaxDetails_Sheet1.RowCount += 1
                                                            Else
                                                                intRowCounter = intRowCounter + 1
                                                                spr26ASTaxDetails_Sheet1.RowCount += 1
                                                            End If

                                                        End If
                                                        ' A non-matching entry fills columns 0 to 3 and 6 to
                                                        ' 8 of the row at intRowCounter, replacing whatever
                                                        ' those cells held.
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 0).Text = "TDS"
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 1).Text = dtAYData.Rows(iTempCol)("DedName").ToString
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 2).Text = dtAYData.Rows(iTempCol)("DedTan").ToString
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 3).Text = dtAYData.Rows(iTempCol)("Col4").ToString
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 6).Text = dtAYData.Rows(iTempCol)("Col9").ToString
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 7).Text = dtAYData.Rows(iTempCol)("Col10").ToString
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 8).Text = dtAYData.Rows(iTempCol)("Col11").ToString
                                                    End If
                                                Next
                                                ' The counter moves past the merged row only when
                                                ' something was buffered, so a deductor without
                                                ' salary entries adds no extra row.
                                                If dtAYData.Rows.Count > 0 Then
                                                    intRowCounter = intRowCounter + 1
                                                End If
                                                ' Clearing the buffer stops this deductor's entries
                                                ' from being merged again at the next blank line.
                                                dtAYData.Rows.Clear()
                                                Exit For
                                            End If
                                        Next
                                        ' The scan resumes at the blank line, so the detail lines
                                        ' just read are not examined again as summary lines.
                                        intCheck = intLine
                                    End If
                                End If
                            Next
                            ' This runs only when the scan reached the end of the file without
                            ' meeting the next heading; i then equals the array length, and the
                            ' outer loop ends.
                            i = intCheck

                        ' The 15G/15H part has two layouts, chosen by strAY and by the width of
                        ' the summary line. It ends at any of the four headings tested below, each
                        ' of which hands control to its own Case.
                        Case "PART-II - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H", "PART A1 - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H"
                            i = i + 2
                            Dim I_15G_Check As Long = 0
                            For intCheck = i To arrrLine.Length - 1
                                If arrrLine(intCheck) <> "" Then
                                    If UCase(arrrLine(intCheck).Replace("^", "").Trim) = "PART-III - DETAILS OF TRANSACTIONS UNDER PROVISO TO SECTION 194B/FIRST PROVISO TO SUB-SECTION (1) OF SECTION 194R/ PROVISO TO SUB-SECTION(1) OF SECTION 194S" Then
                                        i = intCheck - 1
                                        Exit Select
                                    ElseIf UCase(arrrLine(intCheck).Replace("^", "").Trim) = "PART A2 - DETAILS OF TAX DEDUCTED AT SOURCE ON SALE OF IMMOVABLE PROPERTY U/S 194IA/ TDS ON RENT OF PROPERTY U/S 194IB (FOR SELLER/LANDLORD OF PROPERTY)" Then
                                        i = intCheck - 1
                                        Exit Select
                                    ElseIf UCase(arrrLine(intCheck).Replace("^", "").Trim) = "PART A2 - DETAILS OF TAX DEDUCTED AT SOURCE ON SALE OF IMMOVABLE PROPERTY U/S 194IA/ TDS ON RENT OF PROPERTY U/S 194IB / TDS ON PAYMENT TO RESIDENT CONTRACTORS AND PROFESSIONALS U/S 194M (FOR SELLER/LANDLORD OF PROPERTY/PAYEE OF RESIDENT CONTRACTORS AND PROFESSIONALS)" Then
                                        i = intCheck - 1
                                        Exit Select
                                    ElseIf UCase(arrrLine(intCheck).Replace("^", "").Trim) = "PART-IV - DETAILS OF TAX DEDUCTED AT SOURCE  U/S 194IA/ 194IB /  194M/  194S (FOR SELLER/LANDLORD OF PROPERTY/CONTRACTORS OR PROFESSIONALS/ SELLER OF VIRTUAL DIGITAL ASSET)" Then
                                        i = intCheck - 1
                                        Exit Select
                                    End If
                                    strOtherValue = arrrLine(intCheck).Split("^")
                                    ' From AY 2024-25, a summary line of more than 10 fields is
                                    ' followed by 11-field detail lines. In every other case, a
                                    ' summary of more than 9 fields is followed by 10-field lines.
                                    If strAY >= "2024-25" And strOtherValue.Length > 10 Then
                                        If strOtherValue.Length > 10 Then
                                            ' intCheck + 2 skips the summary line and the column
                                            ' header beneath it.
                                            Dim IntFrom2 As Long = intCheck + 2
                                            For intLine = IntFrom2 To arrrLine.Length - 1
                                                If arrrLine(intLine).Trim <> "" Then
                                                    arrFields = arrrLine(intLine).Split("^")
                                                    If arrFields.Length = 11 Then
                                                        ' This part grows the sheet only once intRowCounter
                                                        ' has reached RowCount, so it keeps no spare row as
                                                        ' Part A does.
                                                        If intRowCounter >= spr26ASTaxDetails_Sheet1.RowCount Then
                                                            spr26ASTaxDetails_Sheet1.RowCount += 1
                                                        End If
                                                        ' Val returns 0 for non-numeric text, so such a
                                                        ' field counts as non-negative and the line is
                                                        ' written to the sheet.
                                                        If Val(arrFields(8)) < 0 Then

                                                            ReDim Preserve arrNonSalImp(0 To intNonSalCounter)
                                                            arrNonSalImp(intNonSalCounter) = strOtherValue(2) & "|" & arrFields(2) & "|" & Replace(arrFields(7), "-", "") & "|" & Replace(arrFields(8), "-", "")
                                                            intNonSalCounter += 1
                                                            TDS26ASAvaiable = True
                                                        Else
                                                            ' Any section containing "206" is labelled TCS, and
                                                            ' every other section is labelled TDS.
                                                            If arrFields(2).Contains("206") Then
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 0).Text = "TCS"
                                                            Else
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 0).Text = "TDS"
                                                            End If

                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 1).Text = strOtherValue(1)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 2).Text = strOtherValue(2)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 3).Text = arrFields(2)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 4).Text = Format(CDate(arrFields(3)), "dd/MM/yyyy")
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 5).Text = Strings.Left(strFinancialYear, 4)

                                                            ' In this layout columns 6 to 8 come from fields 6
                                                            ' to 8, one position earlier than in Part A.
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 6).Text = arrFields(6)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 7).Text = Math.Round(Val(arrFields(7)))
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 8).Text = Math.Round(Val(arrFields(8)))
                                                            intRowCounter += 1
                                                        End If
                                                    End If
                                                Else
                                                    ' The first blank line ends the group, and intCheck
                                                    ' resumes from it.
                                                    Exit For
                                                End If
                                            Next
                                            intCheck = intLine
                                        End If
                                    Else
                                        ' Same handling as the branch above, but for 10-field
                                        ' detail lines.
                                        If strOtherValue.Length > 9 Then
                                            Dim IntFrom2 As Long = intCheck + 2
                                            For intLine = IntFrom2 To arrrLine.Length - 1
                                                If arrrLine(intLine).Trim <> "" Then
                                                    arrFields = arrrLine(intLine).Split("^")
                                                    If arrFields.Length = 10 Then
                                                        If intRowCounter >= spr26ASTaxDetails_Sheet1.RowCount Then
                                                            spr26ASTaxDetails_Sheet1.RowCount += 1
                                                        End If
                                                        If Val(arrFields(8)) < 0 Then

                                                            ReDim Preserve arrNonSalImp(0 To intNonSalCounter)
                                                            arrNonSalImp(intNonSalCounter) = strOtherValue(2) & "|" & arrFields(2) & "|" & Replace(arrFields(7), "-", "") & "|" & Replace(arrFields(8), "-", "")
                                                            intNonSalCounter += 1
                                                            TDS26ASAvaiable = True
                                                        Else
                                                            If arrFields(2).Contains("206") Then
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 0).Text = "TCS"
                                                            Else
                                                                spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 0).Text = "TDS"
                                                            End If

                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 1).Text = strOtherValue(1)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 2).Text = strOtherValue(2)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 3).Text = arrFields(2)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 4).Text = Format(CDate(arrFields(3)), "dd/MM/yyyy")
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 5).Text = Strings.Left(strFinancialYear, 4)

                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 6).Text = arrFields(6)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 7).Text = Math.Round(Val(arrFields(7)))
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 8).Text = Math.Round(Val(arrFields(8)))
                                                            intRowCounter += 1
                                                        End If
                                                    End If
                                                Else
                                                    Exit For
                                                End If
                                            Next
                                            intCheck = intLine
                                        End If
                                    End If

                                End If

                            Next
                            i = intCheck

                        ' The Part III heading is recognised but nothing under it is imported; its
                        ' lines are passed over one by one by the outer loop.
                        Case "PART-III - DETAILS OF TRANSACTIONS UNDER PROVISO TO SECTION 194B/FIRST PROVISO TO SUB-SECTION (1) OF SECTION 194R/ PROVISO TO SUB-SECTION(1) OF SECTION 194S"

                        ' In this property and contractor part, 7-field lines are entries. A
                        ' certificate column header line moves the counter, a blank line ends the
                        ' group, and a Part B heading ends the part.
                        Case "PART-IV - DETAILS OF TAX DEDUCTED AT SOURCE  U/S 194IA/ 194IB /  194M/  194S (FOR SELLER/LANDLORD OF PROPERTY/CONTRACTORS OR PROFESSIONALS/ SELLER OF VIRTUAL DIGITAL ASSET)", "PART A2 - DETAILS OF TAX DEDUCTED AT SOURCE ON SALE OF IMMOVABLE PROPERTY U/S 194IA/ TDS ON RENT OF PROPERTY U/S 194IB / TDS ON PAYMENT TO RESIDENT CONTRACTORS AND PROFESSIONALS U/S 194M (FOR SELLER/LANDLORD OF PROPERTY/PAYEE OF RESIDENT CONTRACTORS AND PROFESSIONALS)"
                            Dim TDS_15H_Check As Long = 0
                            i = i + 2
                            For intCheck = i To arrrLine.Length - 1
                                If arrrLine(intCheck) <> "" Then
                                    If UCase(arrrLine(intCheck).Replace("^", "").Trim) = "PART-V - : DETAILS OF TRANSACTIONS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM-26QE (FOR SELLER OF VIRTUAL DIGITAL ASSET)" Or UCase(arrrLine(intCheck).Replace("^", "").Trim) = "PART B - DETAILS OF TAX COLLECTED AT SOURCE" Then
                                        i = intCheck - 1
                                        Exit Select
                                    End If
                                    strOtherValue = arrrLine(intCheck).Split("^")
                                    If strOtherValue.Length > 5 Then

                                        ' The inner scan starts at the summary line itself, which
                                        ' is split again and ignored unless it happens to have
                                        ' exactly seven fields.
                                        Dim IntIndex As Long = intCheck
                                        For intLine = IntIndex To arrrLine.Length - 1
                                            If arrrLine(intLine) <> "" Then
                                                ' On the certificate column header, the next line is
                                                ' consumed. If it has eight fields, the counter
                                                ' advances without writing, leaving that sheet row
                                                ' empty.
                                                If UCase(arrrLine(intLine).Trim) = "^SR. NO.^TDS CERTIFICATE NUMBER^DATE OF DEPOSIT^STATUS OF BOOKING^DATE OF BOOKING^DEMAND PAYMENT^TDS DEPOSITED(RS.)" Then
                                                    intLine = intLine + 1
                                                    arrFields = arrrLine(intLine).Split("^")

                                                    If arrFields.Length = 8 Then
                                                        If intRowCounter >= spr26ASTaxDetails_Sheet1.RowCount - 1 Then
                                                            spr26ASTaxDetails_Sheet1.RowCount += 1
                                                        End If
                                                        intRowCounter += 1
                                                    End If
                                                ElseIf UCase(arrrLine(intLine).Replace("^", "").Trim) = "PART B - DETAILS OF TAX COLLECTED AT SOURCE" Then
                                                    i = intLine - 1
                                                    Exit Select

                                                Else
                                                    arrFields = arrrLine(intLine).Split("^")
                                                    ' For a 7-field entry, field 2 goes to column 1,
                                                    ' field 3 to column 2 and field 4 to the date. The
                                                    ' section column is set to "194IA" for every entry
                                                    ' regardless of the line's content.
                                                    If arrFields.Length = 7 Then
                                                        If CDbl(arrFields(6)) < 0 Then

                                                            ReDim Preserve arrNonSalImp(0 To intNonSalCounter)
                                                            arrNonSalImp(intNonSalCounter) = strOtherValue(2) & "|" & arrFields(2) & "|" & Replace(arrFields(7), "-", "") & "|" & Replace(arrFields(8), "-", "")
                                                            intNonSalCounter += 1
                                                            TDS26ASAvaiable = True
                                                        Else
                                                            If intRowCounter >= spr26ASTaxDetails_Sheet1.RowCount - 1 Then
                                                                spr26ASTaxDetails_Sheet1.RowCount += 1
                                                            End If
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 0).Text = "TDS"
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 1).Text = arrFields(2)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 2).Text = arrFields(3)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 3).Text = "194IA"
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 4).Text = Format(CDate(arrFields(4)), "dd/MM/yyyy")
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 5).Text = Strings.Left(strFinancialYear, 4)

                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 6).Text = arrFields(5)
                                                            ' Columns 7 and 8 both take the rounded field 6, so
                                                            ' these rows carry the same value in both.
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 7).Text = Math.Round(Val(arrFields(6)))
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 8).Text = Math.Round(Val(arrFields(6)))
                                                            intRowCounter += 1
                                                        End If
                                                    End If

                                                End If
                                            Else
                                                ' A blank line ends the group, leaving intLine on it
                                                ' for the resume below.
                                                Exit For
                                            End If
                                        Next
                                        intCheck = intLine
                                    End If
                                End If
                            Next
                            i = intCheck

                        ' The Part V heading is recognised and nothing is imported.
                        Case "PART-V - : DETAILS OF TRANSACTIONS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM-26QE (FOR SELLER OF VIRTUAL DIGITAL ASSET)"

                        ' The collection part reads groups of a summary line with more than five
                        ' fields, followed by 11-field lines up to a blank line, and ends at the
                        ' Part VII refund heading.
                        Case "PART-VI - DETAILS OF TAX COLLECTED AT SOURCE", "PART B - DETAILS OF TAX COLLECTED AT SOURCE"
                            i = i + 2
                            Dim TCSCheck As Long = 0
                            For intCheck = i To arrrLine.Length - 1
                                If arrrLine(intCheck) <> "" Then

                                    If UCase(arrrLine(intCheck).Replace("^", "").Trim) = "PART-VII - DETAILS OF PAID REFUND (FOR WHICH SOURCE IS CPC TDS. FOR OTHER DETAILS REFER AIS AT E-FILING PORTAL)" Then
                                        i = intCheck - 1
                                        Exit Select
                                    End If
                                    strOtherValue = arrrLine(intCheck).Split("^")
                                    If strOtherValue.Length > 5 Then
                                        ' Only the summary line is skipped here. A column header
                                        ' line after it is filtered out by the 11-field test
                                        ' unless it also has exactly 11 fields.
                                        Dim IntIndex As Long = intCheck + 1
                                        For intLine = IntIndex To arrrLine.Length - 1
                                            If arrrLine(intLine) <> "" Then
                                                arrFields = arrrLine(intLine).Split("^")
                                                If arrFields.Length = 11 Then
                                                    If intRowCounter >= spr26ASTaxDetails_Sheet1.RowCount Then
                                                        spr26ASTaxDetails_Sheet1.RowCount += 1
                                                    End If
                                                    If CDbl(arrFields(8)) < 0 Then

                                                        ReDim Preserve arrNonSalImp(0 To intNonSalCounter)
                                                        arrNonSalImp(intNonSalCounter) = strOtherValue(2) & "|" & arrFields(2) & "|" & Replace(arrFields(7), "-", "") & "|" & Replace(arrFields(8), "-", "")
                                                        intNonSalCounter += 1
                                                        TDS26ASAvaiable = True
                                                    Else
                                                        ' Non-negative collection lines are always labelled
                                                        ' TCS and use fields 7, 8 and 9 for columns 6 to 8,
                                                        ' as Part A does.
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 0).Text = "TCS"
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 1).Text = strOtherValue(1)
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 2).Text = strOtherValue(2)
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 3).Text = arrFields(2)
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 4).Text = Format(CDate(arrFields(3)), "dd/MM/yyyy")
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 5).Text = Strings.Left(strFinancialYear, 4)
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 6).Text = arrFields(7)
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 7).Text = Math.Round(Val(arrFields(8)))
                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 8).Text = Math.Round(Val(arrFields(9)))
                                                        intRowCounter += 1
                                                    End If
                                                End If
                                            Else
                                                Exit For
                                            End If
                                        Next
                                        intCheck = intLine
                                    End If
                                End If
                            Next
                            i = intCheck
                        ' The refund part has no end heading: its loop runs to the last line, so
                        ' no heading after it is dispatched and the outer loop stops once i is set
                        ' below.
                        Case "PART-VII - DETAILS OF PAID REFUND (FOR WHICH SOURCE IS CPC TDS. FOR OTHER DETAILS REFER AIS AT E-FILING PORTAL)", "PART D - DETAILS Of PAID REFUND"
                            Dim i_TCSRefCheck As Long = 0
                            For i_TCSRefCheck = i To arrrLine.Length - 1
                                If arrrLine(i_TCSRefCheck) <> "" Then
                                    arrFields = arrrLine(i_TCSRefCheck).Split("^")
                                    If arrFields.Length > 4 Then
                                        ' Only lines with more than four fields whose second field
                                        ' evaluates to 4 are passed on. Each creates its own
                                        ' cls26AStoIncHead and calls FillTaxRefundRegister with
                                        ' fields 1, 5 and 6 and the date from field 7.
                                        If Val(arrFields(1)) = 4 Then

                                            Dim objTCSRefund As New cls26AStoIncHead
                                            ' CDate on field 7 throws for a non-date value, which
                                            ' ends the whole import through PROC_ERR.
                                            objTCSRefund.FillTaxRefundRegister(Trim(arrFields(1)), Val(arrFields(5)), Val(arrFields(6)), Format(CDate(arrFields(7)), "dd/MM/yyyy"), "")

                                        End If

                                    End If
                                End If
                            Next
                            i = i_TCSRefCheck


                        ' The Part IX and Part X headings are recognised with nothing imported.
                        Case "PART-IX -DETAILS OF TRANSACTIONS/DEMAND PAYMENTS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM 26QE (FOR BUYER OF VIRTUAL DIGITAL ASSET)"

                        Case "PART-X - TDS/TCS DEFAULTS* (PROCESSING OF STATEMENTS)"

                        ' This block has the same structure as the property part. Lines of 8
                        ' fields with a non-negative field 6 become "194IA" TDS rows, and the scan
                        ' stops at a blank line or the Part G heading.
                        Case "PART E - DETAILS Of SFT TRANSACTION"
                            Dim ii_15H As Long = 0

                            i = i + 2
                            For intCheck = i To arrrLine.Length - 1
                                If arrrLine(intCheck) <> "" Then
                                    If UCase(arrrLine(intCheck).Replace("^", "").Trim) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                        i = intCheck - 1
                                        Exit Select
                                    End If
                                    strOtherValue = arrrLine(intCheck).Split("^")
                                    If strOtherValue.Length > 5 Then

                                        Dim IntIndex As Long = intCheck
                                        For intLine = IntIndex To arrrLine.Length - 1

                                            If arrrLine(intLine) <> "" Then
                                                If UCase(arrrLine(intLine).Trim) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                                    intLine = intLine + 1
                                                    arrFields = arrrLine(intLine).Split("^")

                                                    If arrFields.Length = 8 Then
                                                        If intRowCounter >= spr26ASTaxDetails_Sheet1.RowCount - 1 Then
                                                            spr26ASTaxDetails_Sheet1.RowCount += 1
                                                        End If

                                                        spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 6).Text = arrFields(2)

                                                        intRowCounter += 1
                                                    End If
                                                ElseIf UCase(arrrLine(intLine).Replace("^", "").Trim) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                                    i = intLine - 1
                                                    Exit Select
                                                Else
                                                    arrFields = arrrLine(intLine).Split("^")
                                                    If arrFields.Length = 8 Then
                                                        If CDbl(arrFields(6)) < 0 Then

                                                            ReDim Preserve arrNonSalImp(0 To intNonSalCounter)
                                                            arrNonSalImp(intNonSalCounter) = strOtherValue(2) & "|" & arrFields(2) & "|" & Replace(arrFields(7), "-", "") & "|" & Replace(arrFields(8), "-", "")
                                                            intNonSalCounter += 1
                                                            TDS26ASAvaiable = True
                                                        Else
                                                            If intRowCounter >= spr26ASTaxDetails_Sheet1.RowCount - 1 Then
                                                                spr26ASTaxDetails_Sheet1.RowCount += 1
                                                            End If
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 0).Text = "TDS"
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 1).Text = Trim(arrFields(2))
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 2).Text = Trim(arrFields(3))
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 3).Text = "194IA"
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 4).Text = Format(CDate(arrFields(4)), "dd/MM/yyyy")
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 5).Text = Strings.Left(strFinancialYear, 4)

                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 6).Text = arrFields(5)
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 7).Text = Math.Round(Val(arrFields(6)))
                                                            spr26ASTaxDetails_Sheet1.Cells(intRowCounter, 8).Text = Math.Round(Val(arrFields(6)))
                                                            intRowCounter += 1
                                                        End If
                                                    End If
                                                End If
                                            Else
                                                Exit For
                                            End If
                                        Next
                                        intCheck = intLine

                                    End If
                                End If
                            Next
                            i = intCheck
                    End Select

                End If

            Next
            ' TDS26ASAvaiable is set with every append to arrNonSalImp, so the array exists
            ' whenever this reversal pass runs.
            If TDS26ASAvaiable = True Then
                Dim bFound As Boolean = False

                ' Each queued entry removes at most one sheet row. For example, a queued
                ' "K1|194C|10000|1000" first looks for a row with column 2 "K1", column 3 "194C",
                ' column 6 value 10000 and column 7 value 1000.
                For jindex As Long = 0 To arrNonSalImp.Length - 1
                    arrFields = Split(arrNonSalImp(jindex), "|")
                    bFound = False
                    ' The bound is taken when each search starts, so rows removed for earlier
                    ' queued entries are no longer scanned.
                    For kindex As Long = 0 To spr26ASTaxDetails_Sheet1.NonEmptyRowCount - 1
                        If spr26ASTaxDetails_Sheet1.Cells(kindex, 2).Text = arrFields(0) And spr26ASTaxDetails_Sheet1.Cells(kindex, 3).Text = arrFields(1) And Val(spr26ASTaxDetails_Sheet1.Cells(kindex, 6).Value) = Math.Round(Val(arrFields(2))) And Val(spr26ASTaxDetails_Sheet1.Cells(kindex, 7).Value) = Math.Round(Val(arrFields(3))) Then
                            bFound = True
                            ' RemoveRows shifts the later rows up, which is why the search stops
                            ' at the first match.
                            spr26ASTaxDetails_Sheet1.RemoveRows(kindex, 1)
                            Exit For
                        End If
                    Next
                    ' If no row matches all four values, a second search ignores column 6 and
                    ' matches on key, section and column 7 only.
                    If bFound = False Then
                        For kindex As Long = 0 To spr26ASTaxDetails_Sheet1.NonEmptyRowCount - 1
                            If spr26ASTaxDetails_Sheet1.Cells(kindex, 2).Text = arrFields(0) And spr26ASTaxDetails_Sheet1.Cells(kindex, 3).Text = arrFields(1) And Val(spr26ASTaxDetails_Sheet1.Cells(kindex, 7).Value) = Math.Round(Val(arrFields(3))) Then
                                bFound = True
                                spr26ASTaxDetails_Sheet1.RemoveRows(kindex, 1)
                                Exit For
                            End If
                        Next
                    End If
                Next

            End If
        Else
            ' Content that starts with neither header is rejected; the sheet is left cleared with
            ' its 20 empty rows.
            MsgBox("Invalid File")
        End If
' Both normal completion and the error handler leave the method through this label.
PROC_EXIT:
        Exit Sub

PROC_ERR:
        Dim strProcName As String
        strProcName = "frm26ASTDSReconcilation - Import26ASTaxDetails()"
        ' The procedure name passed to ClsError identifies where the failure happened. Resume
        ' PROC_EXIT then ends the handler and leaves without retrying the import.
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub
End Class
