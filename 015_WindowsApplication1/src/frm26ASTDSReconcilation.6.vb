' Reads a caret-delimited Form 26AS text export and fills the spr26ASCurrentData grid with
' tax-deducted and tax-collected entries, after checking that the file's PAN and assessment year
' match the open assessee. Import26AS walks the file line by line. Each recognised section heading
' hands control to an inner scan that reads deductor summary lines and their transaction lines
' until the next heading or a blank line, then sets the outer index so the next heading is picked
' up. One tmpRow counter places rows across all sections, and the grid grows as needed. Entries
' with negative amounts are set aside and, once the whole file is read, used to delete matching
' grid rows; refund lines go to cls26AStoIncHead instead of the grid.
Imports FarPoint.Win.Spread
Imports System.IO
Imports BriteRex.API21
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports Newtonsoft.Json
Imports BriteRex.API21.Model.TDS.TDS26Q
Imports System.Web.UI.WebControls

Partial Public Class frm26ASTDSReconcilation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects strFileName to name a .txt export. Any runtime error inside jumps to Err_Detected,
    ''' is logged, and ends the import, leaving in the grid whatever rows were already written.
    ''' </summary>
    Private Sub Import26AS(ByVal strFileName As String)
        On Error GoTo Err_Detected
        ' Setting the row count to zero first discards every row of a previous import. The grid
        ' then starts with 20 empty rows and is extended one row at a time as tmpRow nears the
        ' end.
        spr26ASCurrentData_Sheet1.RowCount = 0
        spr26ASCurrentData_Sheet1.RowCount = 20

        ' tmpRow is the next grid row to fill and is shared by every section, so rows from later
        ' sections follow those of earlier ones.
        Dim tmpRow As Long = 0
        Dim strText As String
        Dim splitLine() As String
        ' dtDeductor buffers the section 192 lines of the current deductor when chkSalTDS is
        ' unchecked. They are merged into grid rows when the deductor's block ends, and the table
        ' is then cleared.
        Dim dtDeductor As New DataTable
        ' Set when a buffered salary line is added into an existing grid row. Once set, it stays
        ' set for the rest of the import and changes how the next unmatched buffered line is
        ' placed.
        Dim breakOut As Boolean = False
        Dim strSearch() As String

        ' Col4 receives the section text, which converts to a Double on insert. Col9 to Col11 hold
        ' the three amounts of each buffered line and are read back with Val when merged.
        dtDeductor.Columns.Add("DedName", GetType(String))
        dtDeductor.Columns.Add("DedTan", GetType(String))
        dtDeductor.Columns.Add("Col4", GetType(Double))
        dtDeductor.Columns.Add("Col9", GetType(Double))
        dtDeductor.Columns.Add("Col10", GetType(Double))
        dtDeductor.Columns.Add("Col11", GetType(Double))


        Dim sr As New IO.StreamReader(strFileName)
        ' The whole file is read into memory and its text replaces the path in strFileName, so
        ' from here on that variable holds the contents. The extension test accepts only .TXT or
        ' .txt exactly, so an extension such as .Txt is reported as invalid.
        If strFileName.EndsWith(".TXT") Or strFileName.EndsWith(".txt") = True Then
            strFileName = sr.ReadToEnd
            sr.Close()
            sr.Dispose()
        Else
            MsgBox("Invalid File")
            Exit Sub
        End If

        ' sArr collects negative entries as TAN|section|amount|amount with minus signs stripped.
        ' sArrlast is both its count and the next free slot, and boolArr records that at least one
        ' entry was stored, which guards the removal pass at the end.
        Dim sArr() As String
        Dim sArrlast As Long = 0
        Dim boolArr As Boolean

    RETRY:
        strText = strFileName
        ' The comparison starts at the second character, skipping the leading caret of the first
        ' field. Or evaluates both sides, so text shorter than 21 characters makes Substring throw
        ' into the error handler even when it begins with the Form 26AS title.
        If strText.Substring(1, 20) = "Annual Tax Statement" Or strText.Substring(1, 9) = "Form 26AS" Then
            ' Lines are split on line feed only, so a carriage return may remain at the end of
            ' each line; the Trim calls in the heading comparisons remove it.
            Dim splitLineNew() As String = strText.Split(vbLf)
            Dim rowcnt As Long = splitLineNew.Length - 1

            For index As Long = 0 To rowcnt
                ' The fourth line carries the assessee details. Field 1 is compared with the PAN
                ' of the first dtAssessee row, and the first four characters of field 4 with
                ' strAYLeft. Either mismatch ends the import before any row is filled.
                If index = 3 Then

                    Dim arrDetails() As String = splitLineNew(index).Split("^")
                    If arrDetails.Length > 4 Then

                        ' The file's field is trimmed, but the stored PAN is compared as it
                        ' stands, with case significant.
                        If BriteRexMain.dtAssessee.Rows(0)("PAN").ToString <> Trim(arrDetails(1)) Then
                            BriteRexMain.ShowErrorMessage("Assessee PAN - " & BriteRexMain.dtAssessee.Rows(0)("PAN").ToString & " is different with 26AS file(TDS Detail) Name and PAN - " & arrDetails(1).ToString & " Name- " & arrDetails(5))
                            Exit Sub
                        End If

                        ' Field 4 must have at least four characters; a shorter field makes
                        ' Substring throw into the error handler.
                        If BriteRexMain.strAYLeft <> Trim(arrDetails(4).Substring(0, 4)) Then
                            BriteRexMain.ShowErrorMessage("Selected AY " & BriteRexMain.strAY.ToString & " is different with 26AS file(TDS Detail) AY - " & arrDetails(4).ToString & "")
                            Exit Sub
                        End If
                    End If
                End If
                ' Each non-empty line is reduced to uppercase text without carets so it can be
                ' compared with the section headings below. Lines that match no heading fall
                ' through the Select without effect.
                If splitLineNew(index) <> "" Then
                    strText = UCase(splitLineNew(index).Replace("^", "").Trim)

                    ' Each case scans forward from its heading and ends by setting index. When it
                    ' stops at the next heading, it sets index one line before that heading, so
                    ' the loop's own Next lands on the heading and its case runs on the following
                    ' pass.
                    Select Case strText
                        Case "PART-I - DETAILS OF TAX DEDUCTED AT SOURCE", "PART A - DETAILS OF TAX DEDUCTED AT SOURCE"
                            Dim countLine As Long = 0
                            Dim numberCount As Long = 0
                            ' Adding two moves past the heading and the column header to the first
                            ' deductor summary line.
                            index += 2
                            Dim tLine As Long
                            Dim i1 As Long
                            For tLine = index To splitLineNew.Length - 1
                                If splitLineNew(tLine) <> "" Then
                                    ' Reaching the 15G/15H heading ends this section. Exit Select
                                    ' also leaves the inner loop, with index just before that
                                    ' heading.
                                    If UCase(splitLineNew(tLine).Replace("^", "").Trim) = "PART-II - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H" Or UCase(splitLineNew(tLine).Replace("^", "").Trim) = "PART A1 - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H" Then
                                        index = tLine - 1
                                        Exit Select
                                    End If
                                    ' splitLine is kept after this line, so the deductor name and
                                    ' TAN stay available to every transaction line read beneath
                                    ' it.
                                    splitLine = splitLineNew(tLine).Split("^")

                                    ' A line with more than five fields is a deductor summary:
                                    ' field 1 is the deductor name and field 2 its TAN, and both
                                    ' are copied onto every grid row made from the transaction
                                    ' lines that follow. Transactions start two lines down, past
                                    ' their own column header.
                                    If splitLine.Length > 5 Then
                                        For i1 = tLine + 2 To splitLineNew.Length - 1
                                            If splitLineNew(i1).Trim <> "" Then
                                                Dim arr1() As String = splitLineNew(i1).Split("^")

                                                ' Only 11-field lines are transactions: field 2 is
                                                ' the section, field 3 the date, and fields 7, 8 and
                                                ' 9 the three amounts.
                                                If arr1.Length = 11 Then
                                                    ' A True comparison converts to -1, so the outer < 0
                                                    ' holds when either amount is negative. Such non-192
                                                    ' lines go to sArr instead of the grid. Example:
                                                    ' summary TAN T1, section 194C, amounts -5000 and
                                                    ' -500 store T1|194C|5000|500.
                                                    If (CDbl(arr1(8)) < 0 Or CDbl(arr1(7)) < 0) < 0 And arr1(2) <> "192" Then
                                                        ReDim Preserve sArr(sArrlast)
                                                        sArr(sArrlast) = splitLine(2) & "|" & arr1(2) & "|" & Replace(arr1(7), "-", "") & "|" & Replace(arr1(8), "-", "")
                                                        sArrlast += 1
                                                        boolArr = True
                                                    Else
                                                        ' A negative section 192 line is stored for removal
                                                        ' only when salary lines are shown individually.
                                                        ' Otherwise it falls through to the buffering branch
                                                        ' and is summed with the deductor's other salary
                                                        ' lines.
                                                        If CDbl(arr1(8)) < 0 And arr1(2) = "192" And chkSalTDS.Checked = True Then
                                                            ReDim Preserve sArr(sArrlast)
                                                            sArr(sArrlast) = splitLine(2) & "|" & arr1(2) & "|" & Replace(arr1(7), "-", "") & "|" & Replace(arr1(8), "-", "")
                                                            sArrlast += 1
                                                            boolArr = True
                                                        Else
                                                            ' Growing when tmpRow reaches the last row keeps at
                                                            ' least one spare empty row below the one being
                                                            ' filled.
                                                            If tmpRow >= spr26ASCurrentData_Sheet1.RowCount - 1 Then
                                                                spr26ASCurrentData_Sheet1.RowCount += 1
                                                            End If

                                                            ' With chkSalTDS unchecked, salary lines are only
                                                            ' buffered here and written when the block ends.
                                                            ' With it checked, each salary line gets its own
                                                            ' row, and the financial-year column is left unset.
                                                            If arr1(2) = "192" Then
                                                                If chkSalTDS.Checked = False Then
                                                                    dtDeductor.Rows.Add(splitLine(1), splitLine(2), arr1(2), arr1(7), arr1(8), arr1(9))
                                                                Else
                                                                    spr26ASCurrentData_Sheet1.Cells(tmpRow, 0).Text = "TDS"
                                                                    spr26ASCurrentData_Sheet1.Cells(tmpRow, 1).Text = splitLine(1)
                                                                    spr26ASCurrentData_Sheet1.Cells(tmpRow, 2).Text = splitLine(2)

                                                                    spr26ASCurrentData_Sheet1.Cells(tmpRow, 4).Text = Format(CDate(arr1(3)), "dd/MM/yyyy")
                                                                    spr26ASCurrentData_Sheet1.Cells(tmpRow, 3).Text = arr1(2)
                                                                    spr26ASCurrentData_Sheet1.Cells(tmpRow, 6).Text = arr1(7)
                                                                    spr26ASCurrentData_Sheet1.Cells(tmpRow, 7).Text = Math.Round(Val(arr1(8)))
                                                                    spr26ASCurrentData_Sheet1.Cells(tmpRow, 11).Text = Math.Round(Val(arr1(9)))
                                                                    tmpRow += 1

                                                                End If
                                                            Else
                                                                ' Non-salary lines get one row each. The date is
                                                                ' formatted only when present, column 5 takes the
                                                                ' first four characters of strFinancialYear, and the
                                                                ' second and third amounts are rounded to whole
                                                                ' numbers while the first is copied as text.
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 0).Text = "TDS"
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 1).Text = splitLine(1)
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 2).Text = splitLine(2)

                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 3).Text = arr1(2)
                                                                If arr1(3) <> "" Then
                                                                    spr26ASCurrentData_Sheet1.Cells(tmpRow, 4).Text = Format(CDate(arr1(3)), "dd/MM/yyyy")
                                                                End If
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 5).Text = Microsoft.VisualBasic.Left(BriteRexMain.strFinancialYear, 4)
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 6).Text = arr1(7)
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 7).Text = Math.Round(Val(arr1(8)))
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 8).Text = Math.Round(Val(arr1(9)))
                                                                tmpRow += 1
                                                            End If
                                                        End If
                                                    End If
                                                End If


                                            Else
                                                ' A blank line ends the deductor's transactions.
                                                ' Each buffered salary line is added into the grid
                                                ' row at tmpRow when that row already carries the
                                                ' same TAN; otherwise it overwrites that row.
                                                ' Example: two buffered lines for TAN T1 with first
                                                ' amounts 100 and 200 give one row reading 300 in
                                                ' column 6.
                                                Dim strDedTAN As String = ""
                                                ' Sum all amount values with DedTan Value
                                                Dim s1 As Int16 = dtDeductor.Rows.Count - 1
                                                For f As Int16 = 0 To s1
                                                    strDedTAN = dtDeductor.Rows(f)("DedTan").ToString
                                                    ' Only the row at tmpRow is checked, so buffered
                                                    ' lines merge only into the row currently being
                                                    ' built, not into earlier rows for the same TAN.
                                                    If spr26ASCurrentData_Sheet1.Cells(tmpRow, 2).Text = strDedTAN Then
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 6).Text = CStr(Val(spr26ASCurrentData_Sheet1.Cells(tmpRow, 6).Value) + Val(dtDeductor.Rows(f)("Col9").ToString))
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 7).Text = CStr(Val(spr26ASCurrentData_Sheet1.Cells(tmpRow, 7).Value) + Val(dtDeductor.Rows(f)("Col10").ToString))
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 8).Text = CStr(Val(spr26ASCurrentData_Sheet1.Cells(tmpRow, 8).Value) + Val(dtDeductor.Rows(f)("Col11").ToString))
                                                        breakOut = True
                                                    Else
                                                        ' After an earlier merge, a non-matching line first
                                                        ' adds a grid row. For assessment years before
                                                        ' 2024-25 it also advances tmpRow, keeping the
                                                        ' merged row; from 2024-25 on, the line is written
                                                        ' over the current row. Years are compared as text,
                                                        ' so 2025-26 compares after 2024-25.
                                                        If breakOut = True Then
                                                            If BriteRexMain.strAY >= "2024-25" Then
                                                                spr26ASCurrentData_Sheet1.RowCount += 1
                                                            Else
                                                                tmpRow += 1
                                                                spr26ASCurrentData_Sheet1.RowCount += 1
                                                            End If
                                                        End If
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 0).Text = "TDS"
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 1).Text = dtDeductor.Rows(f)("DedName").ToString
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 2).Text = dtDeductor.Rows(f)("DedTan").ToString
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 3).Text = dtDeductor.Rows(f)("Col4").ToString
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 6).Text = dtDeductor.Rows(f)("Col9").ToString
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 7).Text = dtDeductor.Rows(f)("Col10").ToString
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 8).Text = dtDeductor.Rows(f)("Col11").ToString

                                                    End If
                                                Next
                                                ' Advancing only when something was buffered leaves
                                                ' tmpRow unchanged for deductors with no salary
                                                ' lines, so the next deductor's rows follow straight
                                                ' on.
                                                If dtDeductor.Rows.Count > 0 Then
                                                    tmpRow += 1 ' Added Subsequently
                                                End If
                                                ' Clearing the buffer keeps one deductor's salary
                                                ' lines from being merged into the next deductor's.
                                                ' Exit For returns to the summary scan with i1 on
                                                ' the blank line.
                                                dtDeductor.Rows.Clear()
                                                Exit For
                                            End If
                                        Next i1
                                        ' Resuming from i1 skips the transaction lines already
                                        ' read; the outer For adds one before the next summary
                                        ' line is examined.
                                        tLine = i1
                                    End If
                                End If
                            Next
                            ' If the scan ran off the end of the file, tLine equals the line count
                            ' and the outer loop ends.
                            index = tLine

                        ' The layout here depends on the assessment year. Summaries with more than
                        ' ten fields in 2024-25 or later take 11-field transactions, and any other
                        ' summary with more than nine fields takes 10-field ones.
                        Case "PART-II - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H", "PART A1 - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H"
                            index += 2
                            Dim countAMount1 As Long = 0
                            Dim tLine As Long
                            Dim i1 As Long
                            For tLine = index To splitLineNew.Length - 1
                                If splitLineNew(tLine) <> "" Then
                                    ' Any of the listed later headings ends this section, so
                                    ' either form of the statement stops the scan at its next
                                    ' part.
                                    If UCase(splitLineNew(tLine).Replace("^", "").Trim) = "PART-III - DETAILS OF TRANSACTIONS UNDER PROVISO TO SECTION 194B/FIRST PROVISO TO SUB-SECTION (1) OF SECTION 194R/ PROVISO TO SUB-SECTION(1) OF SECTION 194S" Then
                                        index = tLine - 1
                                        Exit Select
                                    End If
                                    If UCase(splitLineNew(tLine).Replace("^", "").Trim) = "PART A2 - DETAILS OF TAX DEDUCTED AT SOURCE ON SALE OF IMMOVABLE PROPERTY U/S 194IA/ TDS ON RENT OF PROPERTY U/S 194IB (FOR SELLER/LANDLORD OF PROPERTY)" Then
                                        index = tLine - 1
                                        Exit Select
                                    End If
                                    If UCase(splitLineNew(tLine).Replace("^", "").Trim) = "PART A2 - DETAILS OF TAX DEDUCTED AT SOURCE ON SALE OF IMMOVABLE PROPERTY U/S 194IA/ TDS ON RENT OF PROPERTY U/S 194IB / TDS ON PAYMENT TO RESIDENT CONTRACTORS AND PROFESSIONALS U/S 194M (FOR SELLER/LANDLORD OF PROPERTY/PAYEE OF RESIDENT CONTRACTORS AND PROFESSIONALS)" Then
                                        index = tLine - 1
                                        Exit Select
                                    End If
                                    If UCase(splitLineNew(tLine).Replace("^", "").Trim) = "PART-IV - DETAILS OF TAX DEDUCTED AT SOURCE  U/S 194IA/ 194IB /  194M/  194S (FOR SELLER/LANDLORD OF PROPERTY/CONTRACTORS OR PROFESSIONALS/ SELLER OF VIRTUAL DIGITAL ASSET)" Then
                                        index = tLine - 1
                                        Exit Select
                                    End If

                                    splitLine = splitLineNew(tLine).Split("^")
                                    If BriteRexMain.strAY >= "2024-25" And splitLine.Length > 10 Then
                                        If splitLine.Length > 10 Then

                                            For i1 = tLine + 2 To splitLineNew.Length - 1
                                                If splitLineNew(i1).Trim <> "" Then
                                                    Dim arr1() As String = splitLineNew(i1).Split("^")
                                                    If arr1.Length = 11 Then
                                                        ' This section grows the grid only once tmpRow is
                                                        ' already past the last row, without keeping the
                                                        ' spare row used in the first section.
                                                        If tmpRow >= spr26ASCurrentData_Sheet1.RowCount Then
                                                            spr26ASCurrentData_Sheet1.RowCount += 1
                                                        End If
                                                        ' Only field 8 decides whether a line is negative.
                                                        ' Val yields 0 for text that does not start with a
                                                        ' number, so such a line is written rather than
                                                        ' stored.
                                                        If Val(arr1(8)) < 0 Then
                                                            ReDim Preserve sArr(sArrlast)
                                                            sArr(sArrlast) = splitLine(2) & "|" & arr1(2) & "|" & Replace(arr1(7), "-", "") & "|" & Replace(arr1(8), "-", "")
                                                            sArrlast += 1
                                                            boolArr = True
                                                        Else
                                                            ' Any section containing 206 is labelled TCS, the
                                                            ' rest TDS. In this layout the amounts sit one field
                                                            ' earlier: field 6 is copied as text, and fields 7
                                                            ' and 8 are rounded.
                                                            If arr1(2).Contains("206") Then
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 0).Text = "TCS"
                                                            Else
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 0).Text = "TDS"
                                                            End If
                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 1).Text = splitLine(1)
                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 2).Text = splitLine(2)

                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 3).Text = arr1(2)
                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 4).Text = Format(CDate(arr1(3)), "dd/MM/yyyy")

                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 5).Text = Microsoft.VisualBasic.Left(BriteRexMain.strFinancialYear, 4)
                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 6).Text = arr1(6)
                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 7).Text = Math.Round(Val(arr1(7)))
                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 8).Text = Math.Round(Val(arr1(8)))
                                                            tmpRow += 1
                                                        End If
                                                    End If
                                                Else
                                                    ' A blank line ends the deductor's transactions,
                                                    ' leaving i1 on it so the summary scan resumes after
                                                    ' it.
                                                    Exit For
                                                End If
                                            Next
                                            tLine = i1
                                        End If
                                    Else

                                        ' The older 10-field layout gets the same handling; only
                                        ' the expected field counts differ.
                                        If splitLine.Length > 9 Then
                                            For i1 = tLine + 2 To splitLineNew.Length - 1
                                                If splitLineNew(i1).Trim <> "" Then
                                                    Dim arr1() As String = splitLineNew(i1).Split("^")
                                                    If arr1.Length = 10 Then
                                                        If tmpRow >= spr26ASCurrentData_Sheet1.RowCount Then
                                                            spr26ASCurrentData_Sheet1.RowCount += 1
                                                        End If
                                                        If Val(arr1(8)) < 0 Then
                                                            ReDim Preserve sArr(sArrlast)
                                                            sArr(sArrlast) = splitLine(2) & "|" & arr1(2) & "|" & Replace(arr1(7), "-", "") & "|" & Replace(arr1(8), "-", "")
                                                            sArrlast += 1
                                                            boolArr = True
                                                        Else

                                                            If arr1(2).Contains("206") Then
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 0).Text = "TCS"
                                                            Else
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 0).Text = "TDS"
                                                            End If
                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 1).Text = splitLine(1)
                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 2).Text = splitLine(2)

                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 3).Text = arr1(2)
                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 4).Text = Format(CDate(arr1(3)), "dd/MM/yyyy")

                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 5).Text = Microsoft.VisualBasic.Left(BriteRexMain.strFinancialYear, 4)
                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 6).Text = arr1(6)
                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 7).Text = Math.Round(Val(arr1(7)))
                                                            spr26ASCurrentData_Sheet1.Cells(tmpRow, 8).Text = Math.Round(Val(arr1(8)))
                                                            tmpRow += 1
                                                        End If
                                                    End If
                                                Else
                                                    Exit For
                                                End If
                                            Next
                                            tLine = i1
                                        End If
                                    End If
                                End If
                            Next
                            index = tLine

                        ' Headings with an empty case body are recognised but import nothing. The
                        ' lines beneath them fall through the Select until a heading with a body
                        ' is met.
                        Case "PART-III - DETAILS OF TRANSACTIONS UNDER PROVISO TO SECTION 194B/FIRST PROVISO TO SUB-SECTION (1) OF SECTION 194R/ PROVISO TO SUB-SECTION(1) OF SECTION 194S"

                        ' Entries here are read from lines with seven fields, whose fields 2 and 3
                        ' fill the same name and TAN columns as other sections. The scan ends at
                        ' the Part V or Part B heading or at the first blank line.
                        Case "PART-IV - DETAILS OF TAX DEDUCTED AT SOURCE  U/S 194IA/ 194IB /  194M/  194S (FOR SELLER/LANDLORD OF PROPERTY/CONTRACTORS OR PROFESSIONALS/ SELLER OF VIRTUAL DIGITAL ASSET)", "PART A2 - DETAILS OF TAX DEDUCTED AT SOURCE ON SALE OF IMMOVABLE PROPERTY U/S 194IA/ TDS ON RENT OF PROPERTY U/S 194IB / TDS ON PAYMENT TO RESIDENT CONTRACTORS AND PROFESSIONALS U/S 194M (FOR SELLER/LANDLORD OF PROPERTY/PAYEE OF RESIDENT CONTRACTORS AND PROFESSIONALS)"
                            Dim countAMount2 As Long = 0
                            index += 2
                            Dim tLine As Long
                            Dim i1 As Long
                            For tLine = index To splitLineNew.Length - 1
                                If splitLineNew(tLine) <> "" Then
                                    If UCase(splitLineNew(tLine).Replace("^", "").Trim) = "PART-V - : DETAILS OF TRANSACTIONS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM-26QE (FOR SELLER OF VIRTUAL DIGITAL ASSET)" Or UCase(splitLineNew(tLine).Replace("^", "").Trim) = "PART B - DETAILS OF TAX COLLECTED AT SOURCE" Then
                                        index = tLine - 1
                                        Exit Select
                                    End If
                                    splitLine = splitLineNew(tLine).Split("^")
                                    If splitLine.Length > 5 Then
                                        ' Unlike other sections, the inner scan starts on the
                                        ' summary line itself, so that line is also tested against
                                        ' the column header and the Part B heading.
                                        For i1 = tLine To splitLineNew.Length - 1
                                            If splitLineNew(i1) <> "" Then
                                                ' When the deposit-details column header is met, the
                                                ' next line is read. An 8-field line there only
                                                ' advances tmpRow, leaving that grid row unfilled.
                                                ' Because i1 is advanced inside the loop, that line
                                                ' is also skipped by the scan.
                                                If UCase(splitLineNew(i1).Trim) = "^SR. NO.^TDS CERTIFICATE NUMBER^DATE OF DEPOSIT^STATUS OF BOOKING^DATE OF BOOKING^DEMAND PAYMENT^TDS DEPOSITED(RS.)" Then
                                                    i1 += 1

                                                    Dim arr1() As String = splitLineNew(i1).Split("^")
                                                    If arr1.Length = 8 Then

                                                        If tmpRow >= spr26ASCurrentData_Sheet1.RowCount - 1 Then
                                                            spr26ASCurrentData_Sheet1.RowCount += 1
                                                        End If

                                                        tmpRow += 1
                                                    End If

                                                Else
                                                    If UCase(splitLineNew(i1).Replace("^", "").Trim) = "PART B - DETAILS OF TAX COLLECTED AT SOURCE" Then
                                                        index = i1 - 1
                                                        Exit Select
                                                    Else
                                                        ' Each 7-field line becomes a row with its section
                                                        ' fixed at 194IA. Field 5 is copied as the first
                                                        ' amount, and rounded field 6 fills both the second
                                                        ' and third amount columns.
                                                        Dim arr1() As String = splitLineNew(i1).Split("^")
                                                        If arr1.Length = 7 Then
                                                            If CDbl(arr1(6)) < 0 Then
                                                                ReDim Preserve sArr(sArrlast)
                                                                sArr(sArrlast) = splitLine(2) & "|" & arr1(2) & "|" & Replace(arr1(7), "-", "") & "|" & Replace(arr1(8), "-", "")
                                                                sArrlast += 1
                                                                boolArr = True
                                                            Else
                                                                If tmpRow >= spr26ASCurrentData_Sheet1.RowCount - 1 Then
                                                                    spr26ASCurrentData_Sheet1.RowCount += 1
                                                                End If
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 0).Text = "TDS"
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 1).Text = arr1(2)
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 2).Text = arr1(3)
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 3).Text = "194IA"
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 4).Text = Format(CDate(arr1(4)), "dd/MM/yyyy")
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 5).Text = Microsoft.VisualBasic.Left(BriteRexMain.strFinancialYear, 4)
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 6).Text = arr1(5)
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 7).Text = Math.Round(Val(arr1(6)))
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 8).Text = Math.Round(Val(arr1(6)))
                                                                tmpRow += 1
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            Else
                                                ' The first blank line ends the inner scan, and the
                                                ' outer scan resumes after it.
                                                Exit For
                                            End If
                                        Next
                                        tLine = i1
                                    End If
                                End If
                            Next
                            index = tLine

                        Case "PART-V - : DETAILS OF TRANSACTIONS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM-26QE (FOR SELLER OF VIRTUAL DIGITAL ASSET)"

                        ' Tax-collected entries: every written row is labelled TCS, and the
                        ' amounts come from fields 7, 8 and 9 as in the first section.
                        Case "PART-VI - DETAILS OF TAX COLLECTED AT SOURCE", "PART B - DETAILS OF TAX COLLECTED AT SOURCE"
                            Dim countAMount3 As Long = 0
                            index += 2
                            Dim tLine As Long
                            Dim i1 As Long
                            For tLine = index To splitLineNew.Length - 1
                                If splitLineNew(tLine) <> "" Then
                                    ' Only the Part VII refund heading ends this section; the Part
                                    ' D heading is not checked here.
                                    If UCase(splitLineNew(tLine).Replace("^", "").Trim) = "PART-VII - DETAILS OF PAID REFUND (FOR WHICH SOURCE IS CPC TDS. FOR OTHER DETAILS REFER AIS AT E-FILING PORTAL)" Then
                                        index = tLine - 1
                                        Exit Select
                                    End If

                                    splitLine = splitLineNew(tLine).Split("^")
                                    If splitLine.Length > 5 Then
                                        ' Transactions follow directly under each summary line
                                        ' here, so the inner scan starts one line down rather than
                                        ' two.
                                        For i1 = tLine + 1 To splitLineNew.Length - 1
                                            If splitLineNew(i1) <> "" Then
                                                Dim arr1() As String = splitLineNew(i1).Split("^")

                                                If arr1.Length = 11 Then
                                                    If tmpRow >= spr26ASCurrentData_Sheet1.RowCount Then
                                                        spr26ASCurrentData_Sheet1.RowCount += 1
                                                    End If
                                                    ' CDbl throws on non-numeric text, so a malformed
                                                    ' amount ends the import through the error handler
                                                    ' instead of being written.
                                                    If CDbl(arr1(8)) < 0 Then
                                                        ReDim Preserve sArr(sArrlast)
                                                        sArr(sArrlast) = splitLine(2) & "|" & arr1(2) & "|" & Replace(arr1(7), "-", "") & "|" & Replace(arr1(8), "-", "")
                                                        sArrlast += 1
                                                        boolArr = True
                                                    Else
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 0).Text = "TCS"
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 1).Text = splitLine(1)
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 2).Text = splitLine(2)

                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 3).Text = arr1(2)
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 4).Text = Format(CDate(arr1(3)), "dd/MM/yyyy")

                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 5).Text = Microsoft.VisualBasic.Left(BriteRexMain.strFinancialYear, 4)
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 6).Text = arr1(7)
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 7).Text = Math.Round(Val(arr1(8)))
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 8).Text = Math.Round(Val(arr1(9)))
                                                        tmpRow += 1
                                                    End If
                                                End If
                                            Else
                                                Exit For
                                            End If
                                        Next
                                        tLine = i1
                                    End If
                                End If
                            Next
                            index = tLine

                        ' Refund lines are not written to the grid. The scan starts at the heading
                        ' itself and runs to the end of the file with no stopping heading, so once
                        ' this case runs, no later section is processed.
                        Case "PART-VII - DETAILS OF PAID REFUND (FOR WHICH SOURCE IS CPC TDS. FOR OTHER DETAILS REFER AIS AT E-FILING PORTAL)", "PART D - DETAILS Of PAID REFUND"
                            Dim countAMount4 As Long = 0
                            Dim tLine As Long
                            For tLine = index To splitLineNew.Length - 1
                                If splitLineNew(tLine) <> "" Then
                                    Dim arr1() As String = splitLineNew(tLine).Split("^")

                                    If arr1.Length > 4 Then
                                        ' Only lines whose field 1 has the numeric value 4 are
                                        ' passed on. Each creates a new cls26AStoIncHead and hands
                                        ' it field 1 trimmed, the numeric values of fields 5 and
                                        ' 6, field 7 as a dd/MM/yyyy date, and an empty string.
                                        If Val(arr1(1)) = 4 Then

                                            Dim ObjR As New cls26AStoIncHead
                                            Call ObjR.FillTaxRefundRegister(Trim(arr1(1)), Val(arr1(5)), Val(arr1(6)), Format(CDate(arr1(7)), "dd/MM/yyyy"), "")
                                        End If
                                    End If
                                End If
                            Next
                            index = tLine

                        Case "PART-IX -DETAILS OF TRANSACTIONS/DEMAND PAYMENTS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM 26QE (FOR BUYER OF VIRTUAL DIGITAL ASSET)"

                        Case "PART-X - TDS/TCS DEFAULTS* (PROCESSING OF STATEMENTS)"
                            'INDEX of TCS DEFAULTS is not Defined in the FILE ROUGH KNOWLEDGE

                        Case "PART E - DETAILS Of SFT TRANSACTION"
                            ' This section stops at the Part G heading. Summary lines with more
                            ' than five fields start an inner scan that, like the property
                            ' section, reads 8-field lines with the section fixed at 194IA and
                            ' rounded field 6 in both amount columns.
                            Dim countAMount6 As Long = 0
                            index += 2
                            Dim tLine As Long
                            Dim i1 As Long
                            For tLine = index To splitLineNew.Length - 1
                                If splitLineNew(tLine) <> "" Then
                                    If UCase(splitLineNew(tLine).Replace("^", "").Trim) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                        index = tLine - 1
                                        Exit Select
                                    End If

                                    splitLine = splitLineNew(tLine).Split("^")
                                    If splitLine.Length > 5 Then
                                        For i1 = tLine To splitLineNew.Length - 1
                                            If splitLineNew(i1) <> "" Then
                                                ' This test keeps the carets in the line while the
                                                ' later one strips them. A match here reads the next
                                                ' line and, if it has eight fields, writes only its
                                                ' field 2 into column 6 before advancing tmpRow.
                                                If UCase(splitLineNew(i1).Trim) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                                    i1 += 1

                                                    Dim arr1() As String = splitLineNew(i1).Split("^")
                                                    If arr1.Length = 8 Then

                                                        If tmpRow >= spr26ASCurrentData_Sheet1.RowCount - 1 Then
                                                            spr26ASCurrentData_Sheet1.RowCount += 1
                                                        End If
                                                        spr26ASCurrentData_Sheet1.Cells(tmpRow, 6).Text = arr1(2)
                                                        tmpRow += 1
                                                    End If

                                                Else
                                                    If UCase(splitLineNew(i1).Replace("^", "").Trim) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                                        index = i1 - 1
                                                        Exit Select
                                                    Else
                                                        Dim arr1() As String = splitLineNew(i1).Split("^")
                                                        If arr1.Length = 8 Then
                                                            If CDbl(arr1(6)) < 0 Then
                                                                ReDim Preserve sArr(sArrlast)
                                                                sArr(sArrlast) = splitLine(2) & "|" & arr1(2) & "|" & Replace(arr1(7), "-", "") & "|" & Replace(arr1(8), "-", "")
                                                                sArrlast += 1
                                                                boolArr = True
                                                            Else
                                                                If tmpRow >= spr26ASCurrentData_Sheet1.RowCount - 1 Then
                                                                    spr26ASCurrentData_Sheet1.RowCount += 1
                                                                End If
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 0).Text = "TDS"
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 1).Text = Trim(arr1(2))
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 2).Text = Trim(arr1(3))
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 3).Text = "194IA"
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 4).Text = Format(CDate(arr1(4)), "dd/MM/yyyy")
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 5).Text = Microsoft.VisualBasic.Left(BriteRexMain.strFinancialYear, 4)
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 6).Text = arr1(5)
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 7).Text = Math.Round(Val(arr1(6)))
                                                                spr26ASCurrentData_Sheet1.Cells(tmpRow, 8).Text = Math.Round(Val(arr1(6)))
                                                                tmpRow += 1
                                                            End If
                                                        End If
                                                    End If
                                                End If

                                            Else
                                                Exit For
                                            End If

                                        Next
                                        tLine = i1
                                    End If

                                End If
                            Next
                            index = tLine
                            ' Continue For goes straight to the next outer line, with the same
                            ' effect as leaving the Select here.
                            Continue For
                    End Select
                End If
            Next


            'SalTDS
            If boolArr = True Then
                ' After the whole file is read, each stored negative entry cancels one grid row.
                ' The first pass looks for a row with the same TAN in column 2, the same section
                ' in column 3, and columns 6 and 7 equal to the rounded stored amounts. Example:
                ' T1|194C|5000|500 removes the first row holding T1, 194C, 5000 and 500.
                Dim _bl As Boolean = False
                ' sArr is read only when boolArr is set, so it holds at least one entry here.
                For i As Long = 0 To sArr.Length - 1
                    strSearch = Split(sArr(i), "|")
                    _bl = False
                    ' Only the first match is removed and the loop exits at once, so the row shift
                    ' caused by RemoveRows never reaches this loop's indexes. NonEmptyRowCount
                    ' limits the search to filled rows.
                    For ii As Long = 0 To spr26ASCurrentData_Sheet1.NonEmptyRowCount - 1
                        If spr26ASCurrentData_Sheet1.Cells(ii, 2).Text = strSearch(0) And spr26ASCurrentData_Sheet1.Cells(ii, 3).Text = strSearch(1) And Val(spr26ASCurrentData_Sheet1.Cells(ii, 6).Value) = Math.Round(Val(strSearch(2))) And Val(spr26ASCurrentData_Sheet1.Cells(ii, 7).Value) = Math.Round(Val(strSearch(3))) Then
                            _bl = True
                            spr26ASCurrentData_Sheet1.RemoveRows(ii, 1)
                            Exit For
                        End If
                    Next ii
                    ' The looser second pass runs only when the first finds nothing. It matches on
                    ' TAN, section and column 7 alone, so it can remove a row whose column 6
                    ' differs from the stored amount.
                    If _bl = False Then
                        For ii As Long = 0 To spr26ASCurrentData_Sheet1.NonEmptyRowCount - 1
                            If spr26ASCurrentData_Sheet1.Cells(ii, 2).Text = strSearch(0) And spr26ASCurrentData_Sheet1.Cells(ii, 3).Text = strSearch(1) And Val(spr26ASCurrentData_Sheet1.Cells(ii, 7).Value) = Math.Round(Val(strSearch(3))) Then
                                _bl = True
                                spr26ASCurrentData_Sheet1.RemoveRows(ii, 1)
                                Exit For
                            End If
                        Next ii
                    End If
                Next
            End If
            'SalTDS

        Else
            MsgBox("Invalid File")
        End If
' Both the normal path and the error path leave the method here.
Exit_Import:
        Exit Sub
' Runtime errors such as an unparsable date for CDate or a missing field land here. The error is
' logged under the method's name and reported, then Resume leaves the method without undoing rows
' already filled.
Err_Detected:
        ClsError.LogError("frm26ASTDSReconcilation - Import26AS()")
        ClsError.ReportErrors()
        Resume Exit_Import

    End Sub
End Class
