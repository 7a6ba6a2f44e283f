' Imports a caret-delimited text tax statement into the TDS grid sprTDS_Sheet1, and can also write
' advance-tax, self-assessment, GST and refund details through database calls and other forms.
' Import26AS reads the whole file, checks its header and splits it into lines. It walks the lines,
' and each recognised part heading starts a Select Case block that reads the following lines until
' the next heading, then hands control back to the main loop through the NextPart label. All
' blocks share one grid row pointer and one list of negative entries. Once parsing ends, each
' negative entry removes its matching positive grid row, and CalculateTDS runs last.
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects dtAssessee to hold at least one row, and strAYLeft, strAY and intAssesseeNo to be
    ''' set, because the parser reads them without checks. A wrong extension returns early without
    ''' calling CalculateTDS. A wrong header shows a message but still reaches CalculateTDS.
    ''' </summary>
    Private Sub Import26AS(strFileName As String)
        ' Setting RowCount to 0 first removes every existing row, so the import replaces what the
        ' grid held. Setting it back to 20 gives blank rows to write into, and the grid grows from
        ' there as needed.
        sprTDS_Sheet1.RowCount = 0
        sprTDS_Sheet1.RowCount = 20
        ' The next grid row to write. It is shared by every part, so rows from later parts are
        ' placed after the rows of earlier parts.
        Dim intCurerntRow As Long = 0
        Dim intstartingrow As Long
        ' Holds section-192 rows while chkSalTDS is unchecked. Its rows are written to the grid,
        ' merged by TAN, when the blank line that ends a deductor's block is reached.
        Dim dtPANForm2ALeft As New DataTable
        ' Becomes True once a held row has been added into an existing grid row. After that, a
        ' held row with a different TAN moves the pointer to a fresh row before it is written.
        Dim blnAdd As Boolean = False
        Dim i As Short
        Dim arraydiff As String()
        Dim blnDiffExists As Boolean
        ' Set only when the user agrees to import Part C. It decides whether the Part C lines are
        ' parsed at all.
        Dim Take_advwitherror As Boolean
        ' Each entry has the form "TAN|section|amount|tax", with minus signs removed. The array
        ' grows one slot at a time through ReDim Preserve, and ij is the count of entries.
        Dim arrDiffExists As String()
        dtPANForm2ALeft.Columns.Add("DedName", GetType(String))
        dtPANForm2ALeft.Columns.Add("DedTan", GetType(String))
        dtPANForm2ALeft.Columns.Add("Col4", GetType(Double))
        dtPANForm2ALeft.Columns.Add("Col9", GetType(Double))
        dtPANForm2ALeft.Columns.Add("Col10", GetType(Double))
        dtPANForm2ALeft.Columns.Add("Col11", GetType(Double))
        Dim strDedName As String

        ' The reader is opened before the extension is checked, so each branch closes it.
        Dim objStreamReader As StreamReader = New StreamReader(strFileName)
        ' The check is case-sensitive in two forms only: "a.txt" and "a.TXT" pass, but "a.Txt" is
        ' rejected.
        If strFileName.EndsWith(".TXT") Or strFileName.EndsWith(".txt") Then
            ' From here on, strFileName holds the file contents, not the path.
            strFileName = objStreamReader.ReadToEnd
            objStreamReader.Close()
        Else
            objStreamReader.Close()
            MsgBox("Invalid File")
            Return
        End If

        Dim ij As Long
        Dim arrDedDetails As String()
        Dim arrDedetailQty As String()
        ij = 0
        ' Substring(1, …) skips the first character. Because Or evaluates both sides, the contents
        ' must have at least 21 characters, or Substring throws even when the first test would
        ' match.
        If strFileName.Substring(1, 20) = "Annual Tax Statement" Or strFileName.Substring(1, 9) = "Form 26AS" Then


            ' Splitting on LF leaves a trailing CR on each line of a CRLF file. The Trim calls in
            ' the heading comparisons remove it.
            Dim arrData() As String = strFileName.Split(vbLf)
            ' The section blocks move j forward themselves, so the loop's own increment then
            ' continues from the line after the point where a block stopped.
            For j As Long = 0 To arrData.Length - 1
                Dim strDedetails As String()
                ' The line at index 3 is taken as the assessee line. Field 1 holds the PAN, field
                ' 4 starts with the four-digit year, and field 5 holds the name. A mismatch only
                ' shows a message, and the import goes on.
                If j = 3 Then
                    strDedetails = arrData(j).Split("^")
                    If strDedetails.Length > 4 Then
                        If dtAssessee.Rows(0)("PAN").ToString() <> Trim(strDedetails(1)) Then
                            ShowErrorMessage("Assessee PAN - " & dtAssessee.Rows(0)("PAN").ToString() & " is different with 26AS file(TDS Detail) Name and PAN - " & strDedetails(1).ToString() & " Name- " & strDedetails(5))
                        End If
                        ' The check compares against strAYLeft, while the message shows strAY.
                        If strAYLeft <> Trim(strDedetails(4).Substring(0, 4)) Then
                            ShowErrorMessage("Selected AY " & strAY.ToString() & " is different with 26AS file(TDS Detail) AY - " & strDedetails(4).ToString() & "")
                        End If
                    End If
                End If
                If arrData(j) = "" Then Continue For
                ' Headings are matched after all carets are removed, the text is trimmed and it is
                ' upper-cased. A heading line whose cells are padded with "^" separators still
                ' matches.
                Select Case UCase(Replace(arrData(j), "^", "").Trim())
                    ' The block reads a deductor summary line (more than 5 fields, with the name
                    ' in field 1 and the TAN in field 2), skips one line, and then reads
                    ' transaction lines of exactly 11 fields until a blank line. Amounts are in
                    ' fields 7 to 9 and the date is in field 3.
                    Case "PART-I - DETAILS OF TAX DEDUCTED AT SOURCE", "PART A - DETAILS OF TAX DEDUCTED AT SOURCE"
                        Dim SR As Long = 0
                        Dim lnQty As Long = 0
                        ' Skips the heading line and the column caption line that follows it.
                        j = j + 2
                        Dim lnCtr1 As Long
                        Dim lnCtr As Long
                        For lnCtr1 = j To arrData.Length - 1
                            If arrData(lnCtr1) = "" Then Continue For
                            ' Setting j to one before the Part II heading means the outer loop's
                            ' increment lands on that heading, so the Part II case handles it.
                            If UCase(Replace(arrData(lnCtr1), "^", "").Trim()) = "PART-II - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H" Or UCase(Replace(arrData(lnCtr1), "^", "").Trim()) = "PART A1 - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H" Then j = lnCtr1 - 1 : GoTo NextPart
                            arrDedetailQty = arrData(lnCtr1).Split("^")
                            ' Only lines with more than 5 fields count as deductor summary lines.
                            ' Shorter lines, such as captions, are passed over.
                            If arrDedetailQty.Length > 5 Then
                                ' lnCtr1 + 2 skips the deductor line and the transaction caption
                                ' line under it.
                                For lnCtr = lnCtr1 + 2 To arrData.Length - 1
                                    If arrData(lnCtr).Trim() <> "" Then
                                        arrDedDetails = arrData(lnCtr).Split("^")
                                        If arrDedDetails.Length = 11 Then
                                            ' The string fields are converted to Double for the
                                            ' comparison, so non-numeric text throws, and Or
                                            ' evaluates both sides. Example: TAN T, section 194C,
                                            ' fields "-5000" and "-500" give the entry
                                            ' "T|194C|5000|500" instead of a grid row.
                                            If (arrDedDetails(8) < 0 Or arrDedDetails(7) < 0) = True And arrDedDetails(2) <> "192" Then
                                                ReDim Preserve arrDiffExists(ij)
                                                arrDiffExists(ij) = arrDedetailQty(2) & "|" & arrDedDetails(2) & "|" & Replace(arrDedDetails(7), "-", "") & "|" & Replace(arrDedDetails(8), "-", "")
                                                ij = ij + 1
                                                blnDiffExists = True
                                            Else
                                                ' For section 192, a negative field 8 counts as a
                                                ' reversal only while chkSalTDS is checked. With the
                                                ' box unchecked, such a row is held in the buffer
                                                ' instead.
                                                If arrDedDetails(8) < 0 And arrDedDetails(2) = "192" And chkSalTDS.Checked Then
                                                    ReDim Preserve arrDiffExists(ij)
                                                    arrDiffExists(ij) = arrDedetailQty(2) & "|" & arrDedDetails(2) & "|" & Replace(arrDedDetails(7), "-", "") & "|" & Replace(arrDedDetails(8), "-", "")
                                                    ij = ij + 1
                                                    blnDiffExists = True
                                                Else
                                                    ' Grows the grid while always keeping one spare row
                                                    ' beyond the pointer.
                                                    If intCurerntRow >= sprTDS_Sheet1.RowCount - 1 Then sprTDS_Sheet1.RowCount += 1
                                                    If arrDedDetails(2) = "192" Then
                                                        If Not chkSalTDS.Checked Then
                                                            ' Held rows are summed into one grid row per TAN
                                                            ' when the deductor block ends. This is the
                                                            ' unchecked-box path.
                                                            dtPANForm2ALeft.Rows.Add(arrDedetailQty(1), arrDedetailQty(2), arrDedDetails(2), arrDedDetails(7), arrDedDetails(8), arrDedDetails(9))
                                                        Else
                                                            ' With chkSalTDS checked, each salary transaction
                                                            ' becomes its own grid row and nothing is merged.
                                                            sprTDS_Sheet1.Cells(intCurerntRow, 0).Text = "from Salary"
                                                            sprTDS_Sheet1.Cells(intCurerntRow, 1).Text = "TDS"
                                                            sprTDS_Sheet1.Cells(intCurerntRow, 2).Text = arrDedetailQty(1)
                                                            sprTDS_Sheet1.Cells(intCurerntRow, 3).Text = arrDedetailQty(2)
                                                            ' CDate parses the date with the current culture,
                                                            ' and the result is rewritten as dd/MM/yyyy.
                                                            sprTDS_Sheet1.Cells(intCurerntRow, 5).Text = Format(CDate(arrDedDetails(3)), "dd/MM/yyyy")
                                                            sprTDS_Sheet1.Cells(intCurerntRow, 4).Text = arrDedDetails(2)
                                                            sprTDS_Sheet1.Cells(intCurerntRow, 9).Text = arrDedDetails(7)
                                                            ' Val reads the leading number, and Math.Round uses
                                                            ' banker's rounding. For example, "1250.5" gives
                                                            ' 1250, while "1251.5" gives 1252.
                                                            sprTDS_Sheet1.Cells(intCurerntRow, 10).Text = CStr(Math.Round(Val(arrDedDetails(8))))
                                                            sprTDS_Sheet1.Cells(intCurerntRow, 11).Text = CStr(Math.Round(Val(arrDedDetails(9))))
                                                            intCurerntRow = intCurerntRow + 1
                                                        End If
                                                    Else
                                                        ' If the current row already has a label, the
                                                        ' pointer moves on one row so that row is not
                                                        ' overwritten.
                                                        If sprTDS_Sheet1.Cells(intCurerntRow, 0).Text <> "" Then intCurerntRow = intCurerntRow + 1
                                                        ' SectionCodeDesc supplies the text shown for the
                                                        ' section code.
                                                        sprTDS_Sheet1.Cells(intCurerntRow, 0).Text = SectionCodeDesc(arrDedDetails(2))
                                                        sprTDS_Sheet1.Cells(intCurerntRow, 1).Text = "TDS"
                                                        sprTDS_Sheet1.Cells(intCurerntRow, 2).Text = arrDedetailQty(1)
                                                        sprTDS_Sheet1.Cells(intCurerntRow, 3).Text = arrDedetailQty(2)
                                                        sprTDS_Sheet1.Cells(intCurerntRow, 4).Text = arrDedDetails(2)
                                                        sprTDS_Sheet1.Cells(intCurerntRow, 9).Text = arrDedDetails(7)
                                                        sprTDS_Sheet1.Cells(intCurerntRow, 10).Text = CStr(Math.Round(Val(arrDedDetails(8))))
                                                        sprTDS_Sheet1.Cells(intCurerntRow, 11).Text = CStr(Math.Round(Val(arrDedDetails(9))))
                                                        ' Column 7 gets the first four characters of the
                                                        ' financial year string.
                                                        sprTDS_Sheet1.Cells(intCurerntRow, 7).Text = Microsoft.VisualBasic.Left(BriteRexMain.strFinancialYear, 4)
                                                        ' The date is written only when field 3 is not
                                                        ' empty. The Part II and Part B branches call CDate
                                                        ' on their date field without this check.
                                                        If arrDedDetails(3) <> "" Then sprTDS_Sheet1.Cells(intCurerntRow, 5).Text = Format(CDate(arrDedDetails(3)), "dd/MM/yyyy")
                                                        intCurerntRow = intCurerntRow + 1
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Else

                                        ' A blank line ends the deductor's transactions. The held
                                        ' section-192 rows are written out here before the block
                                        ' is left.
                                        Dim strDedTan As String = ""
                                        For i = 0 To dtPANForm2ALeft.Rows.Count - 1
                                            strDedTan = dtPANForm2ALeft.Rows(i)("DedTan").ToString
                                            ' Worked example: two held rows for TAN T with field 9
                                            ' values 100 and 200. The first finds column 3 empty,
                                            ' so it is written at the current row. The second
                                            ' finds T, so 200 is added to give 300, and blnAdd is
                                            ' set.
                                            If sprTDS_Sheet1.Cells(intCurerntRow, 3).Text = strDedTan Then
                                                sprTDS_Sheet1.Cells(intCurerntRow, 9).Text = Val(sprTDS_Sheet1.Cells(intCurerntRow, 9).Value) + Val(dtPANForm2ALeft.Rows(i)("Col9").ToString())
                                                sprTDS_Sheet1.Cells(intCurerntRow, 10).Text = Val(sprTDS_Sheet1.Cells(intCurerntRow, 10).Value) + Val(dtPANForm2ALeft.Rows(i)("Col10").ToString())
                                                sprTDS_Sheet1.Cells(intCurerntRow, 11).Text = Val(sprTDS_Sheet1.Cells(intCurerntRow, 11).Value) + Val(dtPANForm2ALeft.Rows(i)("Col11").ToString())
                                                blnAdd = True
                                            Else
                                                ' Without an earlier merge, a held row with a
                                                ' different TAN is written at the current pointer
                                                ' position without moving the pointer first.
                                                If blnAdd Then
                                                    intCurerntRow = intCurerntRow + 1
                                                    sprTDS_Sheet1.RowCount += 1
                                                End If
                                                sprTDS_Sheet1.Cells(intCurerntRow, 0).Text = "from Salary"
                                                sprTDS_Sheet1.Cells(intCurerntRow, 1).Text = "TDS"
                                                sprTDS_Sheet1.Cells(intCurerntRow, 2).Text = dtPANForm2ALeft.Rows(i)("DedName").ToString
                                                sprTDS_Sheet1.Cells(intCurerntRow, 3).Text = dtPANForm2ALeft.Rows(i)("DedTan").ToString
                                                sprTDS_Sheet1.Cells(intCurerntRow, 4).Text = dtPANForm2ALeft.Rows(i)("Col4").ToString
                                                sprTDS_Sheet1.Cells(intCurerntRow, 9).Text = dtPANForm2ALeft.Rows(i)("Col9").ToString
                                                sprTDS_Sheet1.Cells(intCurerntRow, 10).Text = dtPANForm2ALeft.Rows(i)("Col10").ToString
                                                sprTDS_Sheet1.Cells(intCurerntRow, 11).Text = dtPANForm2ALeft.Rows(i)("Col11").ToString
                                            End If
                                        Next
                                        ' Moves past the last row written by the flush, so the
                                        ' next deductor starts on a new row.
                                        If dtPANForm2ALeft.Rows.Count > 0 Then intCurerntRow = intCurerntRow + 1
                                        ' Cleared so that the next deductor's salary rows start
                                        ' from an empty buffer.
                                        dtPANForm2ALeft.Rows.Clear()
                                        ' Leaves the transaction loop with lnCtr on the blank
                                        ' line.
                                        Exit For
                                    End If
                                Next
                                ' The outer scan continues after the lines this deductor used. If
                                ' the inner loop ran to the end, lnCtr equals the line count,
                                ' which ends the outer loop as well.
                                lnCtr1 = lnCtr
                            End If
                        Next
                        ' The main loop continues from wherever this part stopped.
                        j = lnCtr1

                    ' This part is laid out like Part I, but the summary line needs more than 9
                    ' fields and transaction lines have exactly 10. Amounts move one field left,
                    ' to fields 6 to 8. The block stops at the Part III heading or at either form
                    ' of the Part A2 heading.
                    Case "PART-II - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H", "PART A1 - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H"
                        j = j + 2
                        Dim SR As Long = 0
                        Dim lnCtr1 As Long
                        Dim lnCtr As Long
                        For lnCtr1 = j To arrData.Length - 1
                            If arrData(lnCtr1) = "" Then Continue For
                            If UCase(Replace(arrData(lnCtr1), "^", "").Trim()) = "PART-III - DETAILS OF TRANSACTIONS UNDER PROVISO TO SECTION 194B/FIRST PROVISO TO SUB-SECTION (1) OF SECTION 194R/ PROVISO TO SUB-SECTION(1) OF SECTION 194S" Then j = lnCtr1 - 1 : GoTo NextPart
                            If UCase(Replace(arrData(lnCtr1), "^", "").Trim()) = "PART A2 - DETAILS OF TAX DEDUCTED AT SOURCE ON SALE OF IMMOVABLE PROPERTY U/S 194IA/ TDS ON RENT OF PROPERTY U/S 194IB (FOR SELLER/LANDLORD OF PROPERTY)" Then j = lnCtr1 - 1 : GoTo NextPart
                            If UCase(Replace(arrData(lnCtr1), "^", "").Trim()) = "PART A2 - DETAILS OF TAX DEDUCTED AT SOURCE ON SALE OF IMMOVABLE PROPERTY U/S 194IA/ TDS ON RENT OF PROPERTY U/S 194IB / TDS ON PAYMENT TO RESIDENT CONTRACTORS AND PROFESSIONALS U/S 194M (FOR SELLER/LANDLORD OF PROPERTY/PAYEE OF RESIDENT CONTRACTORS AND PROFESSIONALS)" Then j = lnCtr1 - 1 : GoTo NextPart
                            arrDedetailQty = arrData(lnCtr1).Split("^")
                            If arrDedetailQty.Length > 9 Then
                                For lnCtr = lnCtr1 + 2 To arrData.Length - 1
                                    If arrData(lnCtr).Trim() <> "" Then
                                        arrDedDetails = arrData(lnCtr).Split("^")
                                        If arrDedDetails.Length = 10 Then
                                            ' Here the grid grows only when the pointer reaches
                                            ' RowCount, so no spare row is kept.
                                            If intCurerntRow >= sprTDS_Sheet1.RowCount Then sprTDS_Sheet1.RowCount += 1
                                            ' A negative tax in field 8 goes to the negative list,
                                            ' and this part has no section-192 special case.
                                            If arrDedDetails(8) < 0 Then
                                                ReDim Preserve arrDiffExists(ij)
                                                arrDiffExists(ij) = arrDedetailQty(2) & "|" & arrDedDetails(2) & "|" & Replace(arrDedDetails(7), "-", "") & "|" & Replace(arrDedDetails(8), "-", "")
                                                ij = ij + 1
                                                blnDiffExists = True
                                            Else
                                                sprTDS_Sheet1.Cells(intCurerntRow, 0).Text = SectionCodeDesc(arrDedDetails(2))
                                                sprTDS_Sheet1.Cells(intCurerntRow, 1).Text = "TDS"
                                                sprTDS_Sheet1.Cells(intCurerntRow, 2).Text = arrDedetailQty(1)
                                                sprTDS_Sheet1.Cells(intCurerntRow, 3).Text = arrDedetailQty(2)
                                                sprTDS_Sheet1.Cells(intCurerntRow, 4).Text = arrDedDetails(2)
                                                sprTDS_Sheet1.Cells(intCurerntRow, 5).Text = Format(CDate(arrDedDetails(3)), "dd/MM/yyyy")
                                                sprTDS_Sheet1.Cells(intCurerntRow, 9).Text = arrDedDetails(6)
                                                sprTDS_Sheet1.Cells(intCurerntRow, 10).Text = CStr(Math.Round(Val(arrDedDetails(7))))
                                                sprTDS_Sheet1.Cells(intCurerntRow, 11).Text = CStr(Math.Round(Val(arrDedDetails(8))))
                                                sprTDS_Sheet1.Cells(intCurerntRow, 7).Text = Microsoft.VisualBasic.Left(BriteRexMain.strFinancialYear, 4)
                                                intCurerntRow = intCurerntRow + 1
                                            End If
                                        End If
                                    Else
                                        ' A blank line ends this deductor's transactions.
                                        Exit For
                                    End If
                                Next
                                lnCtr1 = lnCtr
                            End If
                        Next
                        j = lnCtr1

                    ' These headings are recognised but read nothing. Their lines go back through
                    ' the Select and match no case.
                    Case "PART-III - DETAILS OF TRANSACTIONS UNDER PROVISO TO SECTION 194B/FIRST PROVISO TO SUB-SECTION (1) OF SECTION 194R/ PROVISO TO SUB-SECTION(1) OF SECTION 194S"

                    ' Every row here is written with a fixed "194IA" label and section code.
                    ' Scanning starts at the summary line itself. Seven-field lines become grid
                    ' rows, and the line after the certificate caption line supplies column 6.
                    Case "PART-IV - DETAILS OF TAX DEDUCTED AT SOURCE  U/S 194IA/ 194IB /  194M/  194S (FOR SELLER/LANDLORD OF PROPERTY/CONTRACTORS OR PROFESSIONALS/ SELLER OF VIRTUAL DIGITAL ASSET)", "PART A2 - DETAILS OF TAX DEDUCTED AT SOURCE ON SALE OF IMMOVABLE PROPERTY U/S 194IA/ TDS ON RENT OF PROPERTY U/S 194IB / TDS ON PAYMENT TO RESIDENT CONTRACTORS AND PROFESSIONALS U/S 194M (FOR SELLER/LANDLORD OF PROPERTY/PAYEE OF RESIDENT CONTRACTORS AND PROFESSIONALS)"
                        Dim SR As Long = 0
                        j = j + 2
                        Dim lnCtr As Long
                        Dim lnCtr1 As Long
                        For lnCtr = j To arrData.Length - 1
                            If arrData(lnCtr) = "" Then Continue For
                            If UCase(Replace(arrData(lnCtr), "^", "").Trim()) = "PART-V - : DETAILS OF TRANSACTIONS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM-26QE (FOR SELLER OF VIRTUAL DIGITAL ASSET)" Or UCase(Replace(arrData(lnCtr), "^", "").Trim()) = "PART B - DETAILS OF TAX COLLECTED AT SOURCE" Then j = lnCtr - 1 : GoTo NextPart

                            arrDedetailQty = arrData(lnCtr).Split("^")
                            ' Only lines with more than 5 fields start the row scan. It then runs
                            ' from that same line until a blank line or the Part B heading.
                            If arrDedetailQty.Length > 5 Then
                                For lnCtr1 = lnCtr To arrData.Length - 1
                                    If arrData(lnCtr1) <> "" Then
                                        ' The raw line is compared with its carets kept, trimmed
                                        ' and upper-cased, so the caption must match field for
                                        ' field.
                                        If UCase(arrData(lnCtr1).Trim()) = "^SR. NO.^TDS CERTIFICATE NUMBER^DATE OF DEPOSIT^STATUS OF BOOKING^DATE OF BOOKING^DEMAND PAYMENT^TDS DEPOSITED(RS.)" Then
                                            ' Moves to the certificate row and, if it has 8
                                            ' fields, writes its field 2 into column 6 at the
                                            ' current pointer, then moves the pointer on.
                                            lnCtr1 = lnCtr1 + 1
                                            arrDedDetails = arrData(lnCtr1).Split("^")
                                            If arrDedDetails.Length = 8 Then
                                                If intCurerntRow >= sprTDS_Sheet1.RowCount - 1 Then sprTDS_Sheet1.RowCount += 1
                                                sprTDS_Sheet1.Cells(intCurerntRow, 6).Text = arrDedDetails(2)
                                                intCurerntRow = intCurerntRow + 1
                                            End If
                                        Else
                                            If UCase(Replace(arrData(lnCtr1), "^", "").Trim()) = "PART B - DETAILS OF TAX COLLECTED AT SOURCE" Then j = lnCtr1 - 1 : GoTo NextPart
                                            arrDedDetails = arrData(lnCtr1).Split("^")
                                            ' Seven-field rows hold the name in field 2, the
                                            ' identifier in field 3, the date in field 4, the
                                            ' amount in field 5 and the tax in field 6.
                                            If arrDedDetails.Length = 7 Then
                                                If arrDedDetails(6) < 0 Then
                                                    ReDim Preserve arrDiffExists(ij)
                                                    arrDiffExists(ij) = arrDedetailQty(2) & "|" & arrDedDetails(2) & "|" & Replace(arrDedDetails(7), "-", "") & "|" & Replace(arrDedDetails(8), "-", "")
                                                    ij = ij + 1

                                                    blnDiffExists = True
                                                Else
                                                    If intCurerntRow >= sprTDS_Sheet1.RowCount - 1 Then sprTDS_Sheet1.RowCount += 1
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 0).Text = "Sales Of Immovable Property u/s 194IA"
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 1).Text = "TDS"
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 2).Text = arrDedDetails(2)
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 3).Text = arrDedDetails(3)
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 4).Text = "194IA"
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 5).Text = Format(CDate(arrDedDetails(4)), "dd/MM/yyyy")
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 7).Text = Microsoft.VisualBasic.Left(BriteRexMain.strFinancialYear, 4)
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 9).Text = arrDedDetails(5)
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 10).Text = CStr(Math.Round(Val(arrDedDetails(6))))
                                                    ' Both tax columns, 10 and 11, take the same rounded
                                                    ' field 6.
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 11).Text = CStr(Math.Round(Val(arrDedDetails(6))))
                                                    intCurerntRow = intCurerntRow + 1
                                                End If
                                            End If
                                        End If
                                    Else
                                        ' A blank line ends the row scan for this summary line.
                                        Exit For
                                    End If
                                Next
                                ' The outer scan continues after the lines the row scan used.
                                lnCtr = lnCtr1
                            End If
                        Next

                        j = lnCtr
                    Case "PART-V - : DETAILS OF TRANSACTIONS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM-26QE (FOR SELLER OF VIRTUAL DIGITAL ASSET)"

                    ' This TCS part is laid out like Part I: a summary line with more than 5
                    ' fields, then rows of exactly 11 fields. The rows start on the very next
                    ' line, rows are marked "TCS", and section 192 gets no special handling. The
                    ' block stops at the Part VII heading.
                    Case "PART-VI - DETAILS OF TAX COLLECTED AT SOURCE", "PART B - DETAILS OF TAX COLLECTED AT SOURCE"
                        j = j + 2
                        Dim SR As Long = 0
                        Dim lnCtr1 As Long
                        Dim lnCtr As Long
                        For lnCtr1 = j To arrData.Length - 1
                            If arrData(lnCtr1) = "" Then Continue For
                            If UCase(Replace(arrData(lnCtr1), "^", "").Trim()) = "PART-VII - DETAILS OF PAID REFUND (FOR WHICH SOURCE IS CPC TDS. FOR OTHER DETAILS REFER AIS AT E-FILING PORTAL)" Then j = lnCtr1 - 1 : GoTo NextPart

                            arrDedetailQty = arrData(lnCtr1).Split("^")
                            If arrDedetailQty.Length > 5 Then
                                For lnCtr = lnCtr1 + 1 To arrData.Length - 1
                                    If arrData(lnCtr) <> "" Then
                                        arrDedDetails = arrData(lnCtr).Split("^")
                                        If arrDedDetails.Length = 11 Then
                                            ' Grows the grid only when the pointer reaches
                                            ' RowCount.
                                            If intCurerntRow >= sprTDS_Sheet1.RowCount Then sprTDS_Sheet1.RowCount += 1
                                            ' A negative field 8 is recorded as a reversal in the
                                            ' same form as in Part I.
                                            If arrDedDetails(8) < 0 Then
                                                ReDim Preserve arrDiffExists(ij)
                                                arrDiffExists(ij) = arrDedetailQty(2) & "|" & arrDedDetails(2) & "|" & Replace(arrDedDetails(7), "-", "") & "|" & Replace(arrDedDetails(8), "-", "")
                                                ij = ij + 1
                                                blnDiffExists = True
                                            Else
                                                sprTDS_Sheet1.Cells(intCurerntRow, 0).Text = SectionCodeDesc(arrDedDetails(2))
                                                sprTDS_Sheet1.Cells(intCurerntRow, 1).Text = "TCS"
                                                sprTDS_Sheet1.Cells(intCurerntRow, 2).Text = arrDedetailQty(1)
                                                sprTDS_Sheet1.Cells(intCurerntRow, 3).Text = arrDedetailQty(2)
                                                sprTDS_Sheet1.Cells(intCurerntRow, 4).Text = arrDedDetails(2)
                                                sprTDS_Sheet1.Cells(intCurerntRow, 9).Text = arrDedDetails(7)
                                                sprTDS_Sheet1.Cells(intCurerntRow, 10).Text = CStr(Math.Round(Val(arrDedDetails(8))))
                                                sprTDS_Sheet1.Cells(intCurerntRow, 11).Text = CStr(Math.Round(Val(arrDedDetails(9))))
                                                sprTDS_Sheet1.Cells(intCurerntRow, 7).Text = Microsoft.VisualBasic.Left(BriteRexMain.strFinancialYear, 4)

                                                sprTDS_Sheet1.Cells(intCurerntRow, 5).Text = Format(CDate(arrDedDetails(3)), "dd/MM/yyyy")
                                                intCurerntRow = intCurerntRow + 1
                                            End If
                                        End If
                                    Else
                                        ' A blank line ends this collector's rows.
                                        Exit For
                                    End If
                                Next
                                lnCtr1 = lnCtr
                            End If
                        Next
                        j = lnCtr1

                    ' This part has no stop heading and scans to the end of the file. Each line
                    ' with more than 4 fields whose field 1 has the numeric value 4 is passed to
                    ' FillTaxRefundRegister with fields 5 and 6 and the date from field 7.
                    Case "PART-VII - DETAILS OF PAID REFUND (FOR WHICH SOURCE IS CPC TDS. FOR OTHER DETAILS REFER AIS AT E-FILING PORTAL)", "PART D - DETAILS Of PAID REFUND"
                        Dim lnCtr As Long = 0
                        For lnCtr = j To arrData.Length - 1
                            If arrData(lnCtr) = "" Then Continue For

                            arrDedDetails = arrData(lnCtr).Split("^")
                            If arrDedDetails.Length > 4 Then
                                If Val(arrDedDetails(1)) = 4 Then
                                    Dim objTaxRefund As New cls26AStoIncHead
                                    objTaxRefund.FillTaxRefundRegister(Trim(arrDedDetails(1)), Val(arrDedDetails(5)), Val(arrDedDetails(6)), Format(CDate(arrDedDetails(7)), "dd/MM/yyyy"), "")
                                End If
                            End If
                        Next
                        ' The scan has run to the end, so j equals the line count and the main
                        ' loop ends.
                        j = lnCtr

                    Case "PART-IX -DETAILS OF TRANSACTIONS/DEMAND PAYMENTS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM 26QE (FOR BUYER OF VIRTUAL DIGITAL ASSET)"

                    Case "PART-X - TDS/TCS DEFAULTS* (PROCESSING OF STATEMENTS)"

                    ' If the user answers Yes, the existing advance-tax, self-assessment and
                    ' before-self-assessment rows for this assessee and AY are deleted before the
                    ' new ones are added. If the user answers No, this part's lines are not
                    ' parsed.
                    Case "PART C - DETAILS OF TAX PAID (OTHER THAN TDS OR TCS)"
                        j = j + 2
                        If ShowDialogMSG("Do you want To Import Advance Tax And SA Tax Details.?") = Windows.Forms.DialogResult.Yes Then
                            Take_advwitherror = True
                            ' The AY text goes through MySqlHelper.EscapeString, and the assessee
                            ' number is inserted as a number.
                            StrSql = "DELETE  From AdvTaxDetails WHERE Assesseeno = " & intAssesseeNo.ToString() & " And ay = '" & MySqlHelper.EscapeString(strAY & "") & "'"
                            RunSql(StrSql)
                            StrSql = "DELETE FROM SATax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & MySqlHelper.EscapeString(strAY & "") & "' ;"
                            RunSql(StrSql)
                            StrSql = "DELETE FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & MySqlHelper.EscapeString(strAY & "") & "' ;"
                            RunSql(StrSql)
                        End If
                        If Take_advwitherror Then
                            Dim SAsrNo As Short = 0
                            Dim lnDateInt As Long = 0
                            Dim lnCtr As Long
                            For lnCtr = j To arrData.Length - 1
                                If arrData(lnCtr) = "" Then Continue For
                                ' Reading stops at the Part D heading.
                                If UCase(Replace(arrData(lnCtr), "^", "").Trim()) = "PART D - DETAILS OF PAID REFUND" Then j = lnCtr - 1 : GoTo NextPart
                                arrDedDetails = arrData(lnCtr).Split("^")
                                ' The BSR-to-bank lookup is filled only when it is empty, so later
                                ' lines reuse it.
                                If dicBank_BSR.Count <= 0 Then
                                    GetBankFromBSR()
                                End If
                                ' Rows coded "100" come in two layouts. If field 9 is a date, the
                                ' date is in field 9 and fields 7, 10 and 8 are used. Otherwise
                                ' every field sits two places later: 11, then 9, 12 and 10.
                                If arrDedDetails(2) = "100" Then
                                    If IsDate(arrDedDetails(9)) Then
                                        ' Formatting and then parsing again with CDate keeps only
                                        ' the date part. The parse depends on the current culture
                                        ' accepting dd/MM/yyyy.
                                        PopulateAdvance(CDate(Format(CDate(arrDedDetails(9)), "dd/MM/yyyy")), arrDedDetails(7), arrDedDetails(10), arrDedDetails(8))
                                    Else
                                        PopulateAdvance(CDate(Format(CDate(arrDedDetails(11)), "dd/MM/yyyy")), arrDedDetails(9), arrDedDetails(12), arrDedDetails(10))
                                    End If

                                ElseIf arrDedDetails(2) = "300" Or arrDedDetails(2) = "400" Then
                                    Dim strBankName As String = ""
                                    ' The bank name is looked up by the first three characters of
                                    ' the BSR code, and only when the code has more than three
                                    ' characters. Otherwise it stays empty.
                                    If arrDedDetails(10).ToString.Length > 3 Then
                                        If dicBank_BSR.ContainsKey(arrDedDetails(10).ToString.Substring(0, 3)) Then
                                            strBankName = dicBank_BSR(arrDedDetails(10).ToString.Substring(0, 3))
                                        End If
                                    End If
                                    ' When frmTaxDetail is open, the row goes into its grid and
                                    ' its change handler runs. Otherwise the row is inserted
                                    ' straight into TaxPaidbeforeSelfAssessment.
                                    If frmTaxDetail.Visible Then
                                        ' Grows the other form's grid so that one spare row stays
                                        ' beyond SAsrNo.
                                        If Not SAsrNo < frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.RowCount - 1 Then frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.RowCount += 1
                                        frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(SAsrNo, 0).Text = strBankName
                                        frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(SAsrNo, 1).Text = arrDedDetails(10)
                                        frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(SAsrNo, 2).Value = (Format(CDate(arrDedDetails(11)), "dd/MM/yyyy"))
                                        frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(SAsrNo, 3).Value = arrDedDetails(12)
                                        frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(SAsrNo, 4).Value = arrDedDetails(9)
                                        frmTaxDetail.sprTaxPaidBeforeSA_Change(Nothing, Nothing)
                                    Else
                                        StrSql = "Insert into TaxPaidbeforeSelfAssessment (AssesseeNo,AY,BSRCode,DateOfPayment,ChallanSrNo,Amount,BankName)values(" & intAssesseeNo.ToString() & ",'" & MySqlHelper.EscapeString(strAY.ToString()) & "','" & MySqlHelper.EscapeString(arrDedDetails(10).ToString()) & "','" & Format(CDate(arrDedDetails(11)), "") & "','" & MySqlHelper.EscapeString(arrDedDetails(12).ToString()) & "'," & Val(arrDedDetails(9)).ToString() & ",'" & MySqlHelper.EscapeString(strBankName & "") & "')"
                                        RunSql(StrSql)
                                    End If
                                    ' SAsrNo counts every "300" or "400" row on both paths, but
                                    ' only the grid path uses it.
                                    SAsrNo = SAsrNo + 1
                                End If
                            Next
                            ' The main loop continues from where this scan stopped.
                            j = lnCtr
                        End If

                    ' These rows are handled like the 194IA part: a summary line with more than 5
                    ' fields, then 8-field rows written with the fixed 194IA label, or recorded as
                    ' negative entries when field 6 is below zero. The block stops at the Part G
                    ' heading.
                    Case "PART E - DETAILS Of SFT TRANSACTION"
                        Dim SR As Long = 0
                        j = j + 2
                        Dim lnCtr1 As Long
                        Dim lnCtr As Long
                        For lnCtr1 = j To arrData.Length - 1
                            If arrData(lnCtr1) = "" Then Continue For
                            If UCase(Replace(arrData(lnCtr1), "^", "").Trim()) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then j = lnCtr1 - 1 : GoTo NextPart

                            arrDedetailQty = arrData(lnCtr1).Split("^")
                            If arrDedetailQty.Length > 5 Then
                                For lnCtr = lnCtr1 To arrData.Length - 1
                                    If arrData(lnCtr) <> "" Then
                                        If UCase(arrData(lnCtr).Trim()) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                            lnCtr = lnCtr + 1
                                            arrDedDetails = arrData(lnCtr).Split("^")
                                            If arrDedDetails.Length = 8 Then
                                                If intCurerntRow >= sprTDS_Sheet1.RowCount - 1 Then sprTDS_Sheet1.RowCount += 1
                                                sprTDS_Sheet1.Cells(intCurerntRow, 6).Text = arrDedDetails(2)
                                                intCurerntRow = intCurerntRow + 1
                                            End If
                                        Else
                                            ' Reaching the Part G heading hands control back to
                                            ' the main loop.
                                            If UCase(Replace(arrData(lnCtr), "^", "").Trim()) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then j = lnCtr - 1 : GoTo NextPart
                                            arrDedDetails = arrData(lnCtr).Split("^")
                                            If arrDedDetails.Length = 8 Then
                                                If arrDedDetails(6) < 0 Then
                                                    ReDim Preserve arrDiffExists(ij)
                                                    arrDiffExists(ij) = arrDedetailQty(2) & "|" & arrDedDetails(2) & "|" & Replace(arrDedDetails(7), "-", "") & "|" & Replace(arrDedDetails(8), "-", "")
                                                    ij = ij + 1
                                                    blnDiffExists = True
                                                Else
                                                    If intCurerntRow >= sprTDS_Sheet1.RowCount - 1 Then sprTDS_Sheet1.RowCount += 1
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 0).Text = "Sales Of Immovable Property u/s 194IA"
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 1).Text = "TDS"
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 2).Text = Trim(arrDedDetails(2))
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 3).Text = Trim(arrDedDetails(3))
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 4).Text = "194IA"
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 5).Text = Format(CDate(arrDedDetails(4)), "dd/MM/yyyy")
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 7).Text = Microsoft.VisualBasic.Left(BriteRexMain.strFinancialYear, 4)
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 9).Text = arrDedDetails(5)
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 10).Text = CStr(Math.Round(Val(arrDedDetails(6))))
                                                    sprTDS_Sheet1.Cells(intCurerntRow, 11).Text = CStr(Math.Round(Val(arrDedDetails(6))))
                                                    intCurerntRow = intCurerntRow + 1
                                                End If
                                            End If
                                        End If
                                    Else
                                        Exit For
                                    End If
                                Next
                                ' The outer scan continues after the lines the row scan used.
                                lnCtr1 = lnCtr
                            End If
                        Next
                        j = lnCtr1

                    ' The query with AssesseeNo=-1 gives a table with the GSTDetails columns. Rows
                    ' are added to it, and the same query is used to save them.
                    Case "PART H - DETAILS Of TURNOVER As PER GSTR-3B"
                        StrSql = "Select * from GSTDetails where AssesseeNo=-1"
                        Dim dtGSTR3 As DataTable = GetTable(StrSql)
                        Dim dt As DataTable = GetTable(StrSql)
                        j = j + 2
                        Dim SrNo As Short = 0
                        Dim lnCtr As Long
                        For lnCtr = j To arrData.Length - 1
                            ' This literal line ends the part without moving j.
                            If arrData(lnCtr) = "^^^*********** No Transactions Present **********^" Then GoTo NextPart
                            If arrData(lnCtr) = "" Then Continue For
                            If UCase(Replace(arrData(lnCtr), "^", "").Trim()) = "^PART F - DETAILS Of TAX DEDUCTED AT SOURCE On SALE Of IMMOVABLE Property U/S 194IA/ TDS On RENT Of Property U/S 194IB /TDS On PAYMENT To RESIDENT CONTRACTORS And PROFESSIONALS U/S 194M (For BUYER/TENANT Of Property /PAYER Of RESIDENT CONTRACTORS And PROFESSIONALS)" Then j = lnCtr - 1 : GoTo NextPart
                            arrDedDetails = arrData(lnCtr).Split("^")
                            ' Each non-empty line becomes one GST row. RowNo counts from 0 in file
                            ' order, and the fields are GSTIN, ARN, filing date, period, turnover
                            ' and GST amount.
                            Dim drDetail As DataRow = dtGSTR3.NewRow
                            drDetail("AssesseeNo") = intAssesseeNo.ToString()
                            drDetail("AY") = strAY.ToString()
                            drDetail("RowNo") = SrNo.ToString()
                            drDetail("GSTINNo") = arrDedDetails(1)
                            drDetail("ARN") = arrDedDetails(2)
                            drDetail("Dateoffiling") = Format(CDate(arrDedDetails(3)), "dd/MM/yyyy")
                            drDetail("ReturnPeriod") = arrDedDetails(4)
                            drDetail("TaxableTurnover") = Val(arrDedDetails(5))
                            drDetail("GSTAmt") = Val(arrDedDetails(6))
                            dtGSTR3.Rows.Add(drDetail)
                            SrNo = SrNo + 1
                        Next
                        j = lnCtr
                        ' The user is asked only if at least one row was read. Yes deletes the
                        ' stored GST rows for this assessee and AY and then saves the new table.
                        If dtGSTR3.Rows.Count() > 0 Then
                            If ShowDialogMSG("Do you want To Import GST details also.") = Windows.Forms.DialogResult.Yes Then
                                Dim strDelete As String
                                strDelete = "Delete from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString() & " And AY='" & MySqlHelper.EscapeString(strAY & "") & "'"
                                RunSql(strDelete)
                                UpdateDataSet(StrSql, dtGSTR3)
                            End If
                        End If

                End Select
' A GoTo to this label skips the rest of the current line's handling, and the loop's increment
' then moves on to j + 1.
NextPart:
            Next

            ' Each negative entry removes one matching grid row. The first pass needs the TAN,
            ' section, rounded amount and rounded tax to match. Example: "T|194C|5000|500" removes
            ' a row showing T, 194C, 5000 and 500.
            If blnDiffExists Then
                Dim blnExists As Boolean = False
                For k1 As Long = 0 To arrDiffExists.Length - 1
                    arrayDiff = Split(arrDiffExists(k1), "|")
                    blnExists = False
                    ' NonEmptyRowCount is read once, when the loop starts. Exit For right after
                    ' RemoveRows means only one row is removed for each entry.
                    For k2 As Long = 0 To sprTDS_Sheet1.NonEmptyRowCount - 1
                        If sprTDS_Sheet1.Cells(k2, 3).Text = arrayDiff(0) And sprTDS_Sheet1.Cells(k2, 4).Text = arrayDiff(1) And Val(sprTDS_Sheet1.Cells(k2, 9).Value) = Math.Round(Val(arrayDiff(2))) And Val(sprTDS_Sheet1.Cells(k2, 10).Value) = Math.Round(Val(arrayDiff(3))) Then
                            blnExists = True
                            sprTDS_Sheet1.RemoveRows(k2, 1)
                            Exit For
                        End If
                    Next
                    ' The second pass needs only the TAN, section and tax to match. For example,
                    ' the same entry removes a row showing T, 194C, 4800 and 500.
                    If Not blnExists Then
                        For k2 As Long = 0 To sprTDS_Sheet1.NonEmptyRowCount - 1
                            If sprTDS_Sheet1.Cells(k2, 3).Text = arrayDiff(0) And sprTDS_Sheet1.Cells(k2, 4).Text = arrayDiff(1) And (Val(sprTDS_Sheet1.Cells(k2, 10).Value) = Math.Round(Val(arrayDiff(3)))) Then
                                blnExists = True
                                sprTDS_Sheet1.RemoveRows(k2, 1)
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If

        Else

            ' Shown when neither header text is found at character 1. The method still goes on to
            ' CalculateTDS.
            MsgBox("Invalid File")
        End If
        ' Recalculates using whatever the grid holds after the import and the reversals.
        CalculateTDS()
    End Sub
End Class
