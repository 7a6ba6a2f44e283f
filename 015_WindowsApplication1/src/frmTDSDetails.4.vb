' Imports a caret-separated, line-based annual tax statement text file into the TDS spread grid of
' this form. Import26AS reads the whole file, checks the PAN and assessment year in its header
' against the loaded assessee, and then walks the lines with one cursor, switching on section
' heading lines. Each section loop moves the cursor forward itself and hands it back either just
' before the next heading or past its last line. Deduction and collection rows are written at a
' shared grid row pointer, while entries with negative amounts are set aside as deductor, section
' and amount records. Some sections ask for confirmation and then replace advance tax,
' self-assessment tax or GST data in the database for the assessee and year; after the last line
' each set-aside record removes one matching grid row, and CalculateTDS runs last.
Imports BriteRex.API21
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Web.UI
Imports ElvaTec
Imports WindowsApplication1.frmTDSDetails
Imports WindowsApplication1.clsHelper
Imports FarPoint.Win.Spread
Imports System.Math

Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds sprTDS_Sheet1 from the file at strFileName. A wrong extension shows a message and
    ''' returns without calling CalculateTDS. Contents whose header is not recognised still reach
    ''' CalculateTDS, with the grid already emptied.
    ''' </summary>
    Private Sub Import26AS(strFileName As String)
        ' icnt is both the number of set-aside records in strcommited_array and the next index to
        ' fill. flagAdvTax starts False, and only the Part C prompt can set it.
        Dim icnt As Long, istrarray() As String
        Dim detailarray() As String, iCnt2 As Long, istrarray2() As String
        Dim flagAdvTax As Boolean

        ' Setting zero rows first discards every earlier row and cell, so the 20 rows that follow
        ' start empty. This runs before the file is checked, so a rejected file still leaves an
        ' empty grid.
        sprTDS_Sheet1.RowCount = 0
        sprTDS_Sheet1.RowCount = 20
        ' Grid_TDSDetailsrow is the single write position shared by every section. Each branch
        ' writes at it and then advances it, so the grid rows follow the order of the sections and
        ' entries in the file.
        Dim Grid_TDSDetailsrow As Long = 0, strArray() As String, dtgst As DataTable
        ' strcommited_array grows one slot at a time through ReDim Preserve and holds
        ' "TAN|section|amount|amount" text. addcommitedtotds turns on the removal pass at the end,
        ' which reads that array.
        Dim strcommited_array() As String, k As Short
        Dim addcommitedtotds As Boolean = False

        ' dttemp buffers salary (section 192) entries of the current deductor while chkSalTDS is
        ' unchecked. The buffer is flushed into the grid when the blank line that closes the
        ' deductor is reached. bcolsadd records that a buffered entry was summed into an existing
        ' grid row, and nothing resets it.
        Dim dttemp As New DataTable, j As Long, bcolsadd As Boolean = False
        dttemp.Columns.Add("DedName", GetType(System.String))
        dttemp.Columns.Add("DedTan", GetType(System.String))
        dttemp.Columns.Add("Col4", GetType(System.Double))
        dttemp.Columns.Add("Col9", GetType(System.Double))
        dttemp.Columns.Add("Col10", GetType(System.Double))
        dttemp.Columns.Add("Col11", GetType(System.Double))

        ' The reader is opened before the extension is checked, so the path must name an existing
        ' file even when it is then rejected.
        Dim sr As New StreamReader(strFileName)
        ' Only an exact ".TXT" or ".txt" ending is accepted; a mixed-case ending such as ".Txt"
        ' gets the Invalid File message. After ReadToEnd, strFileName holds the file's text rather
        ' than its path.
        If strFileName.EndsWith(".TXT") Or strFileName.EndsWith(".txt") Then

            strFileName = sr.ReadToEnd
            sr.Close()
        Else
            MsgBox("Invalid File")
            Exit Sub
        End If

        ' The check starts at index 1, so the first character of the file is skipped. Or does not
        ' short-circuit, so both Substring calls run, and text shorter than 21 characters raises
        ' an ArgumentOutOfRangeException before the Invalid File branch can be reached.
        If strFileName.Substring(1, 20) = "Annual Tax Statement" Or strFileName.Substring(1, 9) = "Form 26AS" Then
            ' Lines are split on LF only, so a CR stays at the end of each line. Tests that Trim
            ' or Replace-and-Trim drop it. Tests that compare with "" directly treat a line
            ' holding only a CR as non-empty.
            strArray = strFileName.Split(CChar(vbLf))
            ' ictr is the main cursor, and sections also reassign it. For's Next adds 1 after each
            ' pass. When a section sets ictr to one before a heading, the next pass therefore
            ' lands on that heading, and its Case runs.
            For ictr As Long = 0 To strArray.Length - 1
                ' The fourth line (index 3) carries the identity fields: field 1 is the PAN, field
                ' 5 the name, and field 4 the year, whose first four characters are compared with
                ' strAYLeft. A mismatch only shows an error; the import goes on.
                If ictr = 3 Then
                    istrarray = strArray(ictr).Split(CChar("^"))
                    If istrarray.Length > 4 Then
                        If dtAssessee.Rows(0).Item("PAN").ToString <> Trim(istrarray(1)) Then
                            ShowErrorMessage("Assessee PAN - " & dtAssessee.Rows(0).Item("PAN").ToString & " is different with 26AS file(TDS Detail) Name and PAN - " & istrarray(1).ToString & " Name- " & istrarray(5))
                        End If
                        If strAYLeft <> Trim(istrarray(4).Substring(0, 4)) Then
                            ShowErrorMessage("Selected AY " & strAY.ToString & " is different with 26AS file(TDS Detail) AY - " & istrarray(4).ToString & "")
                        End If
                    End If
                End If
                ' Empty lines are skipped here. A CR-only line passes and falls through the Select
                ' because it matches no label.
                If strArray(ictr) <> "" Then

                    ' The key is the line with every caret removed, trimmed and upper-cased, so
                    ' only upper-case labels can match. A line that matches no label does nothing,
                    ' and the rows under a Case with no body are passed over one by one in the
                    ' same way.
                    Select Case UCase(strArray(ictr).Replace("^", "").Trim)
                        Case "PART-I - DETAILS OF TAX DEDUCTED AT SOURCE", "PART A - DETAILS OF TAX DEDUCTED AT SOURCE"

                            ' Adding 2 steps over the heading and its column-title line, so j
                            ' starts at the first deductor summary line.
                            ictr = ictr + 2
                            For j = ictr To strArray.Length - 1
                                If strArray(j) <> "" Then
                                    ' At the 15G/15H heading the cursor is left one line before
                                    ' it, so the outer Next lands on it and that Case runs. Exit
                                    ' Select leaves the section without the trailing ictr = j.
                                    If UCase(strArray(j).Replace("^", "").Trim) = "PART-II - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H" Or
                                        UCase(strArray(j).Replace("^", "").Trim) = "PART A1 - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H" Then
                                        ictr = j - 1
                                        Exit Select
                                    End If

                                    ' In a deductor summary line, field 1 is the name and field 2
                                    ' the TAN. Lines with five or fewer fields are not treated as
                                    ' summaries and are skipped.
                                    detailarray = strArray(j).Split(CChar("^"))
                                    If detailarray.Length > 5 Then
                                        ' Transaction lines begin two lines below the summary,
                                        ' which skips their column-title line. The scan runs until
                                        ' the first line that is blank after Trim.
                                        For iCnt2 = j + 2 To strArray.Length - 1

                                            If strArray(iCnt2).Trim <> "" Then
                                                istrarray2 = strArray(iCnt2).Split(CChar("^"))
                                                ' Only 11-field lines count as transactions. Field 2
                                                ' is the section code and field 3 the date, and
                                                ' fields 7, 8 and 9 go to grid columns 9, 10 and 11.
                                                If istrarray2.Length = 11 Then
                                                    ' CInt(True) is -1 in Visual Basic, so the
                                                    ' expression is below zero when either field 7 or
                                                    ' field 8 is negative. For example, field 8
                                                    ' "-500.00" gives True, then -1, then -1 < 0.
                                                    ' Section 192 is excluded here and handled
                                                    ' separately below.
                                                    If CInt(CDbl(istrarray2(8)) < 0 Or CDbl(istrarray2(7)) < 0) < 0 And istrarray2(2) <> "192" Then
                                                        ReDim Preserve strcommited_array(icnt)
                                                        ' Every "-" is stripped from both amounts. For
                                                        ' example, "-10000.00" becomes "10000.00", so the
                                                        ' end pass can compare the record with the positive
                                                        ' values already in the grid.
                                                        strcommited_array(icnt) = detailarray(2) & "|" & istrarray2(2) & "|" & Replace(istrarray2(7), "-", "") & "|" & Replace(istrarray2(8), "-", "")
                                                        icnt = icnt + 1
                                                        addcommitedtotds = True
                                                    Else
                                                        ' A salary entry is set aside only when chkSalTDS is
                                                        ' checked and field 8 is negative. With the box
                                                        ' unchecked it takes the normal path below and is
                                                        ' buffered with its negative value.
                                                        If CDbl(istrarray2(8)) < 0 And istrarray2(2) = "192" And chkSalTDS.Checked = True Then
                                                            ReDim Preserve strcommited_array(icnt)
                                                            strcommited_array(icnt) = detailarray(2) & "|" & istrarray2(2) & "|" & Replace(istrarray2(7), "-", "") & "|" & Replace(istrarray2(8), "-", "")
                                                            icnt = icnt + 1
                                                            addcommitedtotds = True
                                                        Else
                                                            ' Grows the grid so at least one spare row stays
                                                            ' after the write position. For example, with
                                                            ' RowCount 20 and the pointer at 19, the grid
                                                            ' becomes 21 rows.
                                                            If Grid_TDSDetailsrow >= sprTDS_Sheet1.RowCount - 1 Then
                                                                sprTDS_Sheet1.RowCount += 1
                                                            End If
                                                            If istrarray2(2) = "192" Then
                                                                If chkSalTDS.Checked = False Then
                                                                    ' Unchecked salary mode buffers the entry instead of
                                                                    ' writing it. Col4 is typed Double, so the section
                                                                    ' "192" is stored as the number 192, and field 8
                                                                    ' goes through Val while fields 7 and 9 are
                                                                    ' converted by the DataTable.
                                                                    dttemp.Rows.Add(detailarray(1), detailarray(2), istrarray2(2), istrarray2(7), Val(istrarray2(8)), istrarray2(9))
                                                                Else
                                                                    ' Checked salary mode gives each salary transaction
                                                                    ' its own row. Column 7 is not filled on this path,
                                                                    ' unlike the other sections.
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = "from Salary"
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 1).Text = "TDS"
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 2).Text = detailarray(1)
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 3).Text = (detailarray(2))
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 5).Text = Format(CDate(istrarray2(3)), "dd/MM/yyyy")
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = istrarray2(2)
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 9).Text = (istrarray2(7))
                                                                    ' Math.Round with one argument rounds half to even,
                                                                    ' so Val("1234.50") = 1234.5 becomes 1234, while
                                                                    ' "1235.50" becomes 1236. Column 9 keeps the text of
                                                                    ' field 7 unrounded.
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 10).Text = Math.Round(Val(istrarray2(8)))
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 11).Text = Math.Round(Val(istrarray2(9)))
                                                                    Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1
                                                                End If
                                                            Else

                                                                ' If the current row already holds a description,
                                                                ' such as a salary row written by the buffer flush
                                                                ' without advancing, the pointer steps past it so
                                                                ' that row is not overwritten.
                                                                If sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text <> "" Then
                                                                    Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1
                                                                End If
                                                                ' SectionCodeDesc turns the section code in field 2
                                                                ' into the description text shown in column 0.
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = SectionCodeDesc(istrarray2(2))
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 1).Text = "TDS"
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 2).Text = detailarray(1)
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 3).Text = (detailarray(2))
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = istrarray2(2)
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 9).Text = (istrarray2(7))
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 10).Text = Math.Round(Val(istrarray2(8)))
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 11).Text = Math.Round(Val(istrarray2(9)))
                                                                ' Column 7 gets the first four characters of
                                                                ' strFinancialYear. The other sections fill it the
                                                                ' same way.
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 7).Text = Strings.Left(strFinancialYear, 4)

                                                                ' The date is formatted only when field 3 is
                                                                ' non-empty. An empty field leaves column 5 blank
                                                                ' instead of failing in CDate.
                                                                If istrarray2(3) <> "" Then
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 5).Text = Format(CDate(istrarray2(3)), "dd/MM/yyyy")
                                                                End If
                                                                Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1

                                                            End If

                                                        End If

                                                    End If

                                                End If

                                            Else
                                                ' A blank line closes the deductor block, so the
                                                ' buffered salary entries are written now and appear
                                                ' after that deductor's other rows.
                                                Dim stramt As String = ""
                                                For k = 0 To dttemp.Rows.Count - 1
                                                    stramt = dttemp.Rows(k).Item("DedTan").ToString
                                                    ' Compares the TAN at the current write row with the
                                                    ' buffered TAN. The first buffered entry is written
                                                    ' at the pointer without advancing, so each later
                                                    ' entry from the same deductor matches and is summed
                                                    ' into columns 9 to 11. For example, entries of
                                                    ' 50000/5000/5000 and 30000/3000/3000 from one TAN
                                                    ' end as one row of 80000/8000/8000.
                                                    If sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 3).Text = stramt Then
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 9).Text = Val(sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 9).Value) + Val(dttemp.Rows(k).Item("Col9").ToString)
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 10).Text = Val(sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 10).Value) + Val(dttemp.Rows(k).Item("Col10").ToString)
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 11).Text = Val(sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 11).Value) + Val(dttemp.Rows(k).Item("Col11").ToString)
                                                        bcolsadd = True
                                                    Else
                                                        ' Once any merge has happened, a non-matching
                                                        ' buffered entry adds a grid row. For a year before
                                                        ' "2024-25" the pointer also moves forward first.
                                                        ' The comparison is ordinal on the fixed "yyyy-yy"
                                                        ' form, so "2023-24" < "2024-25" is True and
                                                        ' "2024-25" < "2024-25" is False.
                                                        If bcolsadd Then
                                                            If strAY < "2024-25" Then
                                                                Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1
                                                                sprTDS_Sheet1.RowCount += 1
                                                            Else
                                                                sprTDS_Sheet1.RowCount += 1
                                                            End If
                                                        End If
                                                        ' A non-matching entry is written over the row at
                                                        ' the pointer, using the buffered values as stored
                                                        ' and without rounding.
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = "from Salary"
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 1).Text = "TDS"
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 2).Text = dttemp.Rows(k).Item("DedName").ToString
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 3).Text = (dttemp.Rows(k).Item("DedTan").ToString)
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = dttemp.Rows(k).Item("Col4").ToString
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 9).Text = dttemp.Rows(k).Item("Col9").ToString
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 10).Text = dttemp.Rows(k).Item("Col10").ToString
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 11).Text = dttemp.Rows(k).Item("Col11").ToString
                                                    End If
                                                Next
                                                ' Steps past the written or merged salary row, but
                                                ' only when the buffer held something. An empty
                                                ' buffer leaves the pointer on the next free row.
                                                If dttemp.Rows.Count > 0 Then
                                                    Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1
                                                End If

                                                dttemp.Rows.Clear()
                                                ' Ends the scan for this deductor. The outer loop
                                                ' then resumes from the blank line.
                                                Exit For
                                            End If

                                        Next
                                        ' Gives the blank line's index back to j, and the outer
                                        ' Next moves to the following line, the next deductor
                                        ' summary. If no blank line was found, iCnt2 equals the
                                        ' line count and the outer scan ends.
                                        j = iCnt2
                                    End If
                                End If
                            Next
                            ' Runs only when the scan ran out of lines without meeting the next
                            ' heading. ictr is then at or past the end, so the main loop stops.
                            ictr = j

                        Case "PART-II - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H", "PART A1 - DETAILS OF TAX DEDUCTED AT SOURCE FOR 15G / 15H"

                            ' Steps over the heading and the column-title line, as in the first
                            ' section.
                            ictr = ictr + 2
                            For j = ictr To strArray.Length - 1
                                If strArray(j) <> "" Then
                                    ' Any of the headings tested here (Part III, either Part A2
                                    ' wording, Part IV or Part VI) ends this section. The cursor
                                    ' is left just before the heading, so the outer Next hands it
                                    ' to the Select.
                                    If UCase(strArray(j).Replace("^", "").Trim) = "PART-III - DETAILS OF TRANSACTIONS UNDER PROVISO TO SECTION 194B/FIRST PROVISO TO SUB-SECTION (1) OF SECTION 194R/ PROVISO TO SUB-SECTION(1) OF SECTION 194S" Or
                              UCase(strArray(j).Replace("^", "").Trim) = "PART-III - DETAILS OF TRANSACTIONS UNDER PROVISO TO SECTION 194B/FIRST PROVISO TO SUB-SECTION (1) OF SECTION 194R/ PROVISO TO SUB-SECTION(1) OF SECTION 194S/SUB-SECTION (2) OF SECTION 194BA" Then
                                        ictr = j - 1
                                        Exit Select

                                    ElseIf UCase(strArray(j).Replace("^", "").Trim) = "PART A2 - DETAILS OF TAX DEDUCTED AT SOURCE ON SALE OF IMMOVABLE PROPERTY U/S 194IA/ TDS ON RENT OF PROPERTY U/S 194IB (FOR SELLER/LANDLORD OF PROPERTY)" Then
                                        ictr = j - 1
                                        Exit Select

                                    ElseIf UCase(strArray(j).Replace("^", "").Trim) = "PART A2 - DETAILS OF TAX DEDUCTED AT SOURCE ON SALE OF IMMOVABLE PROPERTY U/S 194IA/ TDS ON RENT OF PROPERTY U/S 194IB / TDS ON PAYMENT TO RESIDENT CONTRACTORS AND PROFESSIONALS U/S 194M (FOR SELLER/LANDLORD OF PROPERTY/PAYEE OF RESIDENT CONTRACTORS AND PROFESSIONALS)" Then
                                        ictr = j - 1
                                        Exit Select

                                    ElseIf UCase(strArray(j).Replace("^", "").Trim) = "PART-IV - DETAILS OF TAX DEDUCTED AT SOURCE U/S 194IA/ 194IB / 194M/ 194S (FOR SELLER/LANDLORD OF PROPERTY/CONTRACTORS OR PROFESSIONALS/ SELLER OF VIRTUAL DIGITAL ASSET)" Then
                                        ictr = j - 1
                                        Exit Select

                                    ElseIf UCase(strArray(j).Replace("^", "").Trim) = "PART-VI - DETAILS OF TAX COLLECTED AT SOURCE" Then
                                        ictr = j - 1
                                        Exit Select
                                    Else

                                        ' The line is split as a candidate deductor summary. Field
                                        ' 1 is the name and field 2 the TAN, as in the first
                                        ' section.
                                        istrarray = strArray(j).Split(CChar("^"))

                                        ' For a year of "2024-25" or later with a summary of more
                                        ' than 10 fields, transactions use the same layout as the
                                        ' first section: date in field 3 and amounts in fields 7
                                        ' to 9. A shorter summary falls to the other layout even
                                        ' in those years.
                                        If strAY >= "2024-25" And istrarray.Length > 10 Then
                                            If istrarray.Length > 10 Then

                                                ' Transactions start two lines below the summary,
                                                ' and a blank line ends them.
                                                For iCnt2 = j + 2 To strArray.Length - 1
                                                    If strArray(iCnt2).Trim <> "" Then
                                                        istrarray2 = strArray(iCnt2).Split(CChar("^"))
                                                        If istrarray2.Length = 11 Then
                                                            ' Unlike the first section, the grid grows only when
                                                            ' the pointer reaches RowCount, so no spare row is
                                                            ' kept.
                                                            If Grid_TDSDetailsrow >= sprTDS_Sheet1.RowCount Then
                                                                sprTDS_Sheet1.RowCount += 1
                                                            End If
                                                            ' Val returns 0 for text that does not start with a
                                                            ' number, so only a parsed negative field 8 sets the
                                                            ' entry aside. The record's TAN comes from the
                                                            ' summary line.
                                                            If Val(istrarray2(8)) < 0.0 Then
                                                                ReDim Preserve strcommited_array(icnt)
                                                                strcommited_array(icnt) = istrarray(2) & "|" & istrarray2(2) & "|" & Replace(istrarray2(7), "-", "") & "|" & Replace(istrarray2(8), "-", "")
                                                                icnt = icnt + 1
                                                                addcommitedtotds = True
                                                            Else

                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = SectionCodeDesc(istrarray2(2))
                                                                ' Section codes that contain "206" are labelled TCS,
                                                                ' and all others TDS.
                                                                If istrarray2(2).Contains("206") Then
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 1).Text = ("TCS")
                                                                Else
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 1).Text = ("TDS")
                                                                End If
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 2).Text = istrarray(1)
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 3).Text = (istrarray(2))
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = istrarray2(2)
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 5).Text = Format(CDate(istrarray2(3)), "dd/MM/yyyy")
                                                                ' Here all three amount columns are rounded,
                                                                ' including column 9, which the first section stores
                                                                ' as raw text.
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 9).Text = Math.Round(Val(istrarray2(7)))
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 10).Text = Math.Round(Val(istrarray2(8)))
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 11).Text = Math.Round(Val(istrarray2(9)))
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 7).Text = Strings.Left(strFinancialYear, 4)
                                                                Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1
                                                            End If
                                                        End If

                                                    Else
                                                        Exit For

                                                    End If
                                                Next
                                                ' Hands back the blank line's index so the outer
                                                ' scan moves on to the next summary.
                                                j = iCnt2
                                            End If
                                        Else
                                            ' Layout for earlier years: the summary needs more
                                            ' than 9 fields, and transactions may have 10 or 11
                                            ' fields, with the amounts one place earlier, in
                                            ' fields 6, 7 and 8.
                                            If istrarray.Length > 9 Then
                                                For iCnt2 = j + 2 To strArray.Length - 1
                                                    If strArray(iCnt2).Trim <> "" Then
                                                        istrarray2 = strArray(iCnt2).Split(CChar("^"))
                                                        If istrarray2.Length = 11 Or istrarray2.Length = 10 Then
                                                            If Grid_TDSDetailsrow >= sprTDS_Sheet1.RowCount Then
                                                                sprTDS_Sheet1.RowCount += 1
                                                            End If
                                                            ' The set-aside test still reads field 8, and the
                                                            ' record carries fields 7 and 8 with minus signs
                                                            ' stripped.
                                                            If Val(istrarray2(8)) < 0.0 Then
                                                                ReDim Preserve strcommited_array(icnt)
                                                                strcommited_array(icnt) = istrarray(2) & "|" & istrarray2(2) & "|" & Replace(istrarray2(7), "-", "") & "|" & Replace(istrarray2(8), "-", "")
                                                                icnt = icnt + 1
                                                                addcommitedtotds = True
                                                            Else

                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = SectionCodeDesc(istrarray2(2))
                                                                If istrarray2(2).Contains("206") Then
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 1).Text = ("TCS")
                                                                Else
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 1).Text = ("TDS")
                                                                End If
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 1).Text = "TDS"
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 2).Text = istrarray(1)
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 3).Text = (istrarray(2))
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = istrarray2(2)
                                                                ' Column 9 takes field 6 as text, and columns 10 and
                                                                ' 11 take fields 7 and 8 rounded half to even.
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 9).Text = (istrarray2(6))
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 10).Text = Math.Round(Val(istrarray2(7)))
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 11).Text = Math.Round(Val(istrarray2(8)))
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 7).Text = Strings.Left(strFinancialYear, 4)
                                                                If istrarray2(3) <> " " Then
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 5).Text = Format(CDate(istrarray2(3)), "dd/MM/yyyy")
                                                                End If
                                                                Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1
                                                            End If
                                                        End If

                                                    Else
                                                        Exit For

                                                    End If
                                                Next
                                                ' As in the other layout, j resumes at the blank
                                                ' line that closed the deductor.
                                                j = iCnt2
                                            End If
                                        End If

                                    End If

                                End If
                            Next
                            ' Reached only when the lines ran out inside this section.
                            ictr = j

                        ' The heading is matched, but nothing is imported. The following lines
                        ' then reach the Select one by one and match no label.
                        Case "PART-III - DETAILS OF TRANSACTIONS UNDER PROVISO TO SECTION 194B/FIRST PROVISO TO SUB-SECTION (1) OF SECTION 194R/ PROVISO TO SUB-SECTION(1) OF SECTION 194S/SUB-SECTION (2) OF SECTION 194BA"

                        Case "PART-IV - DETAILS OF TAX DEDUCTED AT SOURCE  U/S 194IA/ 194IB /  194M/  194S (FOR SELLER/LANDLORD OF PROPERTY/CONTRACTORS OR PROFESSIONALS/ SELLER OF VIRTUAL DIGITAL ASSET)",
                             "PART A2 - DETAILS Of TAX DEDUCTED AT SOURCE On SALE Of IMMOVABLE Property U/S 194IA/ TDS On RENT Of Property U/S 194IB / TDS On PAYMENT To RESIDENT CONTRACTORS And PROFESSIONALS U/S 194M (For SELLER/LANDLORD Of Property/PAYEE Of RESIDENT CONTRACTORS And PROFESSIONALS)",
                            "PART A2 - DETAILS OF TAX DEDUCTED AT SOURCE ON SALE OF IMMOVABLE PROPERTY U/S 194IA/ TDS ON RENT OF PROPERTY U/S 194IB / TDS ON PAYMENT TO RESIDENT CONTRACTORS AND PROFESSIONALS U/S 194M (FOR SELLER/LANDLORD OF PROPERTY/PAYEE OF RESIDENT CONTRACTORS AND PROFESSIONALS)",
                            "PART-IV - DETAILS OF TAX DEDUCTED AT SOURCE U/S 194IA/ 194IB / 194M/ 194S (FOR SELLER/LANDLORD OF PROPERTY/CONTRACTORS OR PROFESSIONALS/ SELLER OF VIRTUAL DIGITAL ASSET)"

                            ' Det26Q holds the last section code read from a detail line and
                            ' persists across summaries in this section. A summary with no detail
                            ' header of its own reuses the previous code, and an empty value falls
                            ' back to 194IA.
                            Dim Det26Q As String = ""
                            ' Steps over the heading and the column-title line.
                            ictr = ictr + 2
                            For j = ictr To strArray.Length - 1
                                If strArray(j) <> "" Then
                                    ' Either Part V wording or the Part B heading ends this
                                    ' section, with the cursor left just before the heading.
                                    If UCase(strArray(j).Replace("^", "").Trim) = "PART-V -DETAILS OF TRANSACTIONS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM-26QE (FOR SELLER OF VIRTUAL DIGITAL ASSET)" Or
                                         UCase(strArray(j).Replace("^", "").Trim) = "PART-V - : DETAILS OF TRANSACTIONS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM-26QE (FOR SELLER OF VIRTUAL DIGITAL ASSET)" Or
                                         UCase(strArray(j).Replace("^", "").Trim) = "PART B - DETAILS OF TAX COLLECTED AT SOURCE" Then
                                        ictr = j - 1
                                        Exit Select
                                    End If

                                    istrarray = strArray(j).Split(CChar("^"))

                                    ' The inner scan starts at j itself rather than two lines
                                    ' below, so the summary line is also examined by the branches
                                    ' below.
                                    If istrarray.Length > 5 Then

                                        For iCnt2 = j To strArray.Length - 1

                                            If strArray(iCnt2) <> "" Then
                                                ' This is the certificate table header without a
                                                ' section column. The next line, if it has 8 fields,
                                                ' puts its field 2 into column 6 of the current row,
                                                ' and the pointer then advances.
                                                If UCase(strArray(iCnt2).Trim) = "^SR. NO.^TDS CERTIFICATE NUMBER^DATE OF DEPOSIT^STATUS OF BOOKING^DATE OF BOOKING^DEMAND PAYMENT^TDS DEPOSITED(RS.)" Then
                                                    iCnt2 = iCnt2 + 1

                                                    istrarray2 = strArray(iCnt2).Split(CChar("^"))
                                                    If istrarray2.Length = 8 Then

                                                        If Grid_TDSDetailsrow >= sprTDS_Sheet1.RowCount - 1 Then
                                                            sprTDS_Sheet1.RowCount += 1
                                                        End If
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 6).Text = istrarray2(2)
                                                        Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1

                                                    End If

                                                Else
                                                    ' Meeting the Part B heading inside the inner scan
                                                    ' ends the whole section.
                                                    If UCase(strArray(iCnt2).Replace("^", "").Trim) = "PART B - DETAILS OF TAX COLLECTED AT SOURCE" Then
                                                        ictr = iCnt2 - 1
                                                        Exit Select
                                                    End If

                                                    istrarray2 = strArray(iCnt2).Split(CChar("^"))
                                                    ' Seven-field lines are the rows written to the
                                                    ' grid. Field 2 goes to column 2, field 3 to column
                                                    ' 3, field 4 is the date, field 5 goes to column 9,
                                                    ' and field 6 fills both column 10 and column 11.
                                                    If istrarray2.Length = 7 Then

                                                        If Val(istrarray2(6)) < 0.0 Then
                                                            ReDim Preserve strcommited_array(icnt)
                                                            strcommited_array(icnt) = istrarray(2) & "|" & istrarray2(2) & "|" & Replace(istrarray2(7), "-", "") & "|" & Replace(istrarray2(8), "-", "")
                                                            icnt = icnt + 1
                                                            addcommitedtotds = True
                                                        Else
                                                            ' When the following line is the certificate header
                                                            ' that has a section column, the cursor jumps to the
                                                            ' first detail row and reads its field 3. The inner
                                                            ' Next then moves past that detail row.
                                                            If UCase(strArray(iCnt2 + 1).Trim) = "^SR. NO.^TDS CERTIFICATE NUMBER^SECTION^DATE OF DEPOSIT^STATUS OF BOOKING^DATE OF BOOKING^DEMAND PAYMENT^TDS DEPOSITED(RS.)" Then
                                                                iCnt2 = iCnt2 + 2

                                                                Dim strnewline() As String = strArray(iCnt2).Split(CChar("^"))
                                                                If strnewline.Length >= 8 Then
                                                                    ' Only 194IA, 194IB, 194M and 194S are recognised.
                                                                    ' Any other value leaves Det26Q as it was.
                                                                    If strnewline(3) = "194IA" Then
                                                                        Det26Q = "194IA"
                                                                    Else
                                                                        If strnewline(3) = "194IB" Then
                                                                            Det26Q = "194IB"
                                                                        Else
                                                                            If strnewline(3) = "194M" Then
                                                                                Det26Q = "194M"
                                                                            Else
                                                                                If strnewline(3) = "194S" Then
                                                                                    Det26Q = "194S"
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If

                                                            If Grid_TDSDetailsrow >= sprTDS_Sheet1.RowCount - 1 Then
                                                                sprTDS_Sheet1.RowCount += 1
                                                            End If
                                                            ' Maps Det26Q to the description in column 0 and the
                                                            ' code in column 4. An unrecognised or empty value
                                                            ' is written as 194IA.
                                                            If Det26Q = "194IA" Then
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = ("Sales Of Immovable Property u/s 194IA")
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = "194IA"
                                                            Else
                                                                If Det26Q = "194IB" Then
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = ("Rent Paid by Ind/HUF u/s 194IB")
                                                                    sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = "194IB"
                                                                Else
                                                                    If Det26Q = "194M" Then
                                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = ("from Business / Profession")
                                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = "194M"
                                                                    Else
                                                                        If Det26Q = "194S" Then
                                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = ("from Capital Gain")
                                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = "194S"
                                                                        Else
                                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = ("Sales Of Immovable Property u/s 194IA")
                                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = "194IA"
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 1).Text = ("TDS")
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 2).Text = Trim(istrarray2(2))
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 3).Text = Trim(istrarray2(3))
                                                            ' The date is written only when field 4 parses, and
                                                            ' otherwise column 5 stays blank.
                                                            If IsDate(istrarray2(4)) Then
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 5).Text = Format(CDate(istrarray2(4)), "dd/MM/yyyy")
                                                            End If

                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 7).Text = Strings.Left(strFinancialYear, 4)
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 9).Text = istrarray2(5)
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 10).Text = Math.Round(Val(istrarray2(6)))
                                                            ' Columns 10 and 11 both receive the rounded field
                                                            ' 6.
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 11).Text = Math.Round(Val(istrarray2(6)))

                                                            Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1
                                                        End If
                                                    End If

                                                End If

                                            Else
                                                ' A line that is exactly empty ends the inner scan
                                                ' for this summary.
                                                Exit For

                                            End If
                                        Next
                                        ' Hands back the inner cursor, so the outer scan continues
                                        ' after the lines already read.
                                        j = iCnt2

                                    End If

                                End If

                            Next
                            ictr = j
                        ' Heading matched, but nothing is imported.
                        Case "PART-V - : DETAILS OF TRANSACTIONS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM-26QE (FOR SELLER OF VIRTUAL DIGITAL ASSET)"

                        Case "PART-VI - DETAILS OF TAX COLLECTED AT SOURCE", "PART B - DETAILS OF TAX COLLECTED AT SOURCE"

                            ' Steps over the heading and the column-title line of the
                            ' tax-collected section.
                            ictr = ictr + 2
                            For j = ictr To strArray.Length - 1
                                If strArray(j) <> "" Then
                                    ' Either the Part VII refund heading or the Part C heading
                                    ' ends this section, leaving the cursor just before it.
                                    If UCase(strArray(j).Replace("^", "").Trim) = "PART-VII - DETAILS OF PAID REFUND (FOR WHICH SOURCE IS CPC TDS. FOR OTHER DETAILS REFER AIS AT E-FILING PORTAL)" Or
                                        UCase(strArray(j).Replace("^", "").Trim) = "PART C - DETAILS OF TAX PAID (OTHER THAN TDS OR TCS)" Then

                                        ictr = j - 1
                                        Exit Select
                                    End If

                                    istrarray = strArray(j).Split(CChar("^"))
                                    If istrarray.Length > 5 Then
                                        ' Transactions start on the line right after the summary,
                                        ' so no title line is skipped. Lines that do not have 11
                                        ' fields, including any title line, are ignored by the
                                        ' test below.
                                        For iCnt2 = j + 1 To strArray.Length - 1
                                            If strArray(iCnt2) <> "" Then
                                                istrarray2 = strArray(iCnt2).Split(CChar("^"))
                                                If istrarray2.Length = 11 Then
                                                    If Grid_TDSDetailsrow >= sprTDS_Sheet1.RowCount Then
                                                        sprTDS_Sheet1.RowCount += 1
                                                    End If
                                                    ' Field 8 is converted for the comparison with zero.
                                                    ' A negative value sets the entry aside, with the
                                                    ' TAN taken from the summary.
                                                    If istrarray2(8) < 0.0 Then
                                                        ReDim Preserve strcommited_array(icnt)
                                                        strcommited_array(icnt) = istrarray(2) & "|" & istrarray2(2) & "|" & Replace(istrarray2(7), "-", "") & "|" & Replace(istrarray2(8), "-", "")
                                                        icnt = icnt + 1
                                                        addcommitedtotds = True
                                                    Else

                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = SectionCodeDesc(istrarray2(2))
                                                        ' Every row from this section is labelled TCS,
                                                        ' whatever its section code.
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 1).Text = ("TCS")

                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 2).Text = istrarray(1)
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 3).Text = (istrarray(2))
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = istrarray2(2)
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 9).Text = istrarray2(7)
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 10).Text = Math.Round(Val(istrarray2(8)))
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 11).Text = Math.Round(Val(istrarray2(9)))
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 7).Text = Strings.Left(strFinancialYear, 4)
                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 5).Text = Format(CDate(istrarray2(3)), "dd/MM/yyyy")
                                                        Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1
                                                    End If
                                                End If
                                            Else
                                                ' An empty line ends this collector's entries, and j
                                                ' is set to it below.
                                                Exit For
                                            End If
                                        Next
                                        j = iCnt2
                                    End If
                                End If
                            Next
                            ictr = j

                        Case "PART-VII - DETAILS OF PAID REFUND (FOR WHICH SOURCE IS CPC TDS. FOR OTHER DETAILS REFER AIS AT E-FILING PORTAL)", "PART D - DETAILS Of PAID REFUND"
                            ' There is no +2 here, so the scan begins on the heading line itself.
                            For j = ictr To strArray.Length - 1
                                If strArray(j) <> "" Then
                                    If UCase(strArray(j).Replace("^", "").Trim) = "PART-VIII - DETAILS OF TAX DEDUCTED AT SOURCE  U/S 194IA/ 194IB /194M/194S (FOR BUYER/TENANT OF PROPERTY /PERSON MAKING PAYMENT TO CONTRACTORS OR PROFESSIONALS/BUYER OF VIRTUAL DIGITAL ASSET)" Then
                                        ictr = j - 1
                                        Exit Select
                                    End If

                                    istrarray = strArray(j).Split(CChar("^"))

                                    If istrarray.Length > 4 Then
                                        ' Only lines whose field 1 evaluates to 4 reach
                                        ' FillTaxRefundRegister, with fields 5 and 6 passed
                                        ' through Val.
                                        If Val(istrarray(1)) = 4 Then
                                            Dim obj26AS = New cls26AStoIncHead
                                            obj26AS.FillTaxRefundRegister(Trim(istrarray(1)), Val(istrarray(5)), Val(istrarray(6)), IsDate(Format(CDate(istrarray(8)), "dd/MM/yyyy")), "")
                                        End If
                                    End If

                                End If

                            Next
                            ' As in the other sections, the cursor takes j, which is past the end
                            ' when no following heading was found.
                            ictr = j

                        ' Same pattern as the refund section: the scan starts on the heading, and
                        ' lines whose field 1 evaluates to 4 are registered.
                        Case "PART-VIII - DETAILS OF TAX DEDUCTED AT SOURCE  U/S 194IA/ 194IB /194M/194S (FOR BUYER/TENANT OF PROPERTY /PERSON MAKING PAYMENT TO CONTRACTORS OR PROFESSIONALS/BUYER OF VIRTUAL DIGITAL ASSET)"
                            For j = ictr To strArray.Length - 1
                                If strArray(j) <> "" Then
                                    ' The Part IX heading ends this section, leaving the cursor
                                    ' just before it.
                                    If UCase(strArray(j).Replace("^", "").Trim) = "PART-IX -DETAILS OF TRANSACTIONS/DEMAND PAYMENTS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM 26QE (FOR BUYER OF VIRTUAL DIGITAL ASSET)" Then
                                        ictr = j - 1
                                        Exit Select
                                    End If

                                    istrarray = strArray(j).Split(CChar("^"))

                                    If istrarray.Length > 4 Then
                                        If Val(istrarray(1)) = 4 Then
                                            Dim obj26AS = New cls26AStoIncHead
                                            ' Field 7 is passed as raw text here, without date
                                            ' formatting.
                                            obj26AS.FillTaxRefundRegister(Trim(istrarray(1)), Val(istrarray(5)), Val(istrarray(6)), istrarray(7), "")
                                        End If
                                    End If

                                End If

                            Next
                            ictr = j

                        Case "PART-X - TDS/TCS Defaults* (Processing of Statements)"

                            ' Steps over the heading and the column-title line.
                            ictr = ictr + 2
                            For j = ictr To strArray.Length - 1
                                If strArray(j) <> "" Then
                                    If UCase(strArray(j).Replace("^", "").Trim) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                        ictr = j - 1
                                        Exit Select
                                    End If

                                    istrarray = strArray(j).Split(CChar("^"))
                                    ' A line with more than five fields starts an inner scan from
                                    ' that same line. The scan stops at the first line that is
                                    ' exactly empty.
                                    If istrarray.Length > 5 Then
                                        For iCnt2 = j To strArray.Length - 1
                                            If strArray(iCnt2) <> "" Then
                                                If UCase(strArray(iCnt2).Trim) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                                    iCnt2 = iCnt2 + 1

                                                    istrarray2 = strArray(iCnt2).Split(CChar("^"))

                                                    If istrarray2.Length = 8 Then
                                                        If Grid_TDSDetailsrow >= sprTDS_Sheet1.RowCount - 1 Then
                                                            sprTDS_Sheet1.RowCount += 1
                                                        End If

                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 6).Text = istrarray2(2)
                                                        Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1

                                                    End If

                                                Else
                                                    If UCase(strArray(iCnt2).Replace("^", "").Trim) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                                        ictr = iCnt2 - 1
                                                        Exit Select

                                                    End If

                                                    istrarray2 = strArray(iCnt2).Split(CChar("^"))
                                                    ' In 8-field lines, field 2 goes to column 2, field
                                                    ' 3 to column 3, field 4 is the date, field 5 goes
                                                    ' to column 9, and field 6 to columns 10 and 11.
                                                    ' Every row is written as 194IA.
                                                    If istrarray2.Length = 8 Then

                                                        If CDbl(istrarray2(6)) < 0.0 Then
                                                            ReDim Preserve strcommited_array(icnt)
                                                            strcommited_array(icnt) = istrarray(2) & "|" & istrarray2(2) & "|" & Replace(istrarray2(7), "-", "") & "|" & Replace(istrarray2(8), "-", "")
                                                            icnt = icnt + 1
                                                            addcommitedtotds = True

                                                        Else
                                                            If Grid_TDSDetailsrow >= sprTDS_Sheet1.RowCount - 1 Then
                                                                sprTDS_Sheet1.RowCount += 1
                                                            End If
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = "Sales Of Immovable Property u/s 194IA"
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 1).Text = ("TDS")
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 2).Text = Trim(istrarray2(2))
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 3).Text = Trim(istrarray2(3))
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = ("194IA")
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 5).Text = Format(CDate(istrarray2(4)), "dd/MM/yyyy")
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 7).Text = Strings.Left(strFinancialYear, 4)
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 9).Text = istrarray2(5)
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 10).Text = Math.Round(Val(istrarray2(6)))
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 11).Text = Math.Round(Val(istrarray2(6)))
                                                            Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1

                                                        End If
                                                    End If
                                                End If

                                            Else
                                                Exit For

                                            End If
                                        Next
                                        ' Hands back the inner cursor to the outer scan.
                                        j = iCnt2

                                    End If

                                End If
                            Next
                            ictr = j

                            ' A second scan then runs from the current cursor and applies the same
                            ' rule as the refund section: lines whose field 1 evaluates to 4 are
                            ' registered, with the date in field 7 reformatted.
                            For j = ictr To strArray.Length - 1
                                If strArray(j) <> "" Then
                                    If UCase(strArray(j).Replace("^", "").Trim) = "PART-IX -DETAILS OF TRANSACTIONS/DEMAND PAYMENTS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM 26QE (FOR BUYER OF VIRTUAL DIGITAL ASSET)" Then
                                        ictr = j - 1
                                        Exit Select
                                    End If

                                    istrarray2 = strArray(j).Split(CChar("^"))

                                    If istrarray2.Length > 4 Then
                                        If Val(istrarray2(1)) = 4 Then
                                            Dim obj26AS = New cls26AStoIncHead
                                            obj26AS.FillTaxRefundRegister(Trim(istrarray2(1)), Val(istrarray2(5)), Val(istrarray2(6)), Format(CDate(istrarray2(7)), "dd/MM/yyyy"), "")
                                        End If
                                    End If

                                End If

                            Next
                            ictr = j

                        ' Heading matched, but nothing is imported.
                        Case "PART-IX -DETAILS OF TRANSACTIONS/DEMAND PAYMENTS UNDER PROVISO TO SUB-SECTION(1) OF SECTION 194S AS PER FORM 26QE (FOR BUYER OF VIRTUAL DIGITAL ASSET)"

                        Case "PART-X - TDS/TCS DEFAULTS* (PROCESSING OF STATEMENTS)"

                        ' Advance and self-assessment tax payments.
                        Case "PART C - DETAILS OF TAX PAID (OTHER THAN TDS OR TCS)"
                            ictr = ictr + 2
                            ' Yes deletes the assessee's rows for the year from all three tables
                            ' before anything is read, so a repeated import replaces the rows
                            ' instead of adding to them. No leaves flagAdvTax False, and this
                            ' section's lines are then passed over one by one.
                            If ShowDialogMSG("Do you want To Import Advance Tax And SA Tax Details.?") = DialogResult.Yes Then
                                flagAdvTax = True
                                ' The assessee number and AY are concatenated into the SQL text,
                                ' with AY inside quotes.
                                strSql = "DELETE  From AdvTaxDetails WHERE Assesseeno = " & intAssesseeNo.ToString & " And ay = '" & strAY & "'"
                                RunSql(strSql)
                                strSql = "DELETE FROM SATax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                                RunSql(strSql)
                                strSql = "DELETE FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                                RunSql(strSql)
                            End If

                            If flagAdvTax Then
                                ' iTaxRow is the write position in the tax detail form's grid. It
                                ' starts at 0, so rows written there replace that grid's rows from
                                ' the top.
                                Dim iTaxRow As Short = 0
                                For j = ictr To strArray.Length - 1
                                    If strArray(j) <> "" Then
                                        ' The Part D refund heading ends this section, leaving the
                                        ' cursor just before it.
                                        If UCase(strArray(j).Replace("^", "").Trim) = "PART D - DETAILS OF PAID REFUND" Then
                                            ictr = j - 1
                                            Exit Select
                                        End If

                                        istrarray2 = strArray(j).Split(CChar("^"))
                                        ' The BSR-to-bank dictionary is loaded the first time it
                                        ' is needed and reused after that.
                                        If Not (DicBank_BSR.Count > 0) Then
                                            GetBankFromBSR()
                                        End If
                                        ' Rows whose field 2 is "100" go to PopulateAdvance with a
                                        ' date and fields 7, 10 and 8. If field 9 is not a date,
                                        ' the row is read as shifted two places: the date from
                                        ' field 11 and fields 9, 12 and 10.
                                        If istrarray2(2) = "100" Then
                                            If IsDate(istrarray2(9)) Then
                                                PopulateAdvance(CDate(Format(CDate(istrarray2(9)), "dd/MM/yyyy")), istrarray2(7), istrarray2(10), istrarray2(8))
                                            Else
                                                PopulateAdvance(CDate(Format(CDate(istrarray2(11)), "dd/MM/yyyy")), istrarray2(9), istrarray2(12), istrarray2(10))
                                            End If
                                        Else
                                            ' Rows whose field 2 is "300" or "400" are recorded as
                                            ' tax paid, and any other value is ignored.
                                            If istrarray2(2) = "300" Or istrarray2(2) = "400" Then
                                                Dim strBankName As String = ""
                                                ' The bank name is looked up by the first three
                                                ' characters of field 10 when the field is longer
                                                ' than three characters. Otherwise, or when the code
                                                ' is not in the dictionary, the name stays empty.
                                                If istrarray2(10).ToString.Length > 3 Then
                                                    If DicBank_BSR.ContainsKey(istrarray2(10).ToString.Substring(0, 3)) Then
                                                        strBankName = DicBank_BSR(istrarray2(10).ToString.Substring(0, 3))
                                                    End If
                                                End If
                                                ' While the tax detail form is open, rows go into
                                                ' its grid and its change handler runs after each
                                                ' row. Otherwise each row is inserted directly into
                                                ' TaxPaidbeforeSelfAssessment.
                                                If My.Forms.frmTaxDetail.Visible Then
                                                    ' Keeps one spare row after iTaxRow in the other
                                                    ' form's grid.
                                                    If iTaxRow >= My.Forms.frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.RowCount - 1 Then
                                                        My.Forms.frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.RowCount += 1
                                                    End If
                                                    My.Forms.frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iTaxRow, 0).Text = strBankName
                                                    My.Forms.frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iTaxRow, 1).Text = istrarray2(10)
                                                    If IsDate(istrarray2(11)) Then
                                                        My.Forms.frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iTaxRow, 2).Value = Format(CDate(istrarray2(11)), "dd/MM/yyyy")
                                                    End If
                                                    My.Forms.frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iTaxRow, 3).Value = istrarray2(12)
                                                    My.Forms.frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iTaxRow, 4).Value = istrarray2(9)
                                                    ' Columns 1, 3 and 4 are written a second time, so
                                                    ' fields 8, 10 and 7 are what remain. Column 2 keeps
                                                    ' field 11's date unless field 9 is also a date.
                                                    My.Forms.frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iTaxRow, 1).Text = istrarray2(8)
                                                    If IsDate(istrarray2(9)) Then
                                                        My.Forms.frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iTaxRow, 2).Value = Format(CDate(istrarray2(9)), "dd/MM/yyyy")
                                                    End If
                                                    My.Forms.frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iTaxRow, 3).Value = istrarray2(10)
                                                    My.Forms.frmTaxDetail.sprTaxPaidBeforeSA_Sheet1.Cells(iTaxRow, 4).Value = istrarray2(7)
                                                    ' The grid's change handler is called directly, with
                                                    ' no sender or event arguments, after each row is
                                                    ' filled.
                                                    My.Forms.frmTaxDetail.sprTaxPaidBeforeSA_Change(Nothing, Nothing)
                                                Else
                                                    ' In the text values, backslashes and single quotes
                                                    ' are doubled so they stay inside the MySQL string
                                                    ' literals. The amount goes through Val, so text
                                                    ' that is not numeric is stored as 0.
                                                    strSql = "Insert into TaxPaidbeforeSelfAssessment (AssesseeNo,AY,BSRCode,DateOfPayment,ChallanSrNo,Amount,BankName)values(" & intAssesseeNo.ToString & ",'" & strAY.ToString & "','" & istrarray2(10).ToString.Replace("\", "\\").Replace("'", "''") & "','" & Format(CDate(istrarray2(11)), "") & "','" & istrarray2(12).ToString.Replace("\", "\\").Replace("'", "''") & "'," & Val(istrarray2(9)).ToString & ",'" & strBankName.Replace("\", "\\").Replace("'", "''") & "')"
                                                    RunSql(strSql)
                                                End If
                                                ' Advances for every "300" or "400" row, in both the
                                                ' grid branch and the insert branch.
                                                iTaxRow = iTaxRow + 1
                                            End If
                                        End If
                                    End If
                                Next
                                ictr = j
                            End If

                        ' Heading matched, but nothing is imported.
                        Case "PART E - DETAILS Of SFT TRANSACTION"

                        Case "PART F - DETAILS Of TAX DEDUCTED AT SOURCE On SALE Of IMMOVABLE Property U/S 194IA/ TDS On RENT Of Property U/S 194IB /TDS On PAYMENT To RESIDENT CONTRACTORS And PROFESSIONALS U/S 194M (For BUYER/TENANT Of Property /PAYER Of RESIDENT CONTRACTORS And PROFESSIONALS)"

                            ' Steps over the heading and the column-title line.
                            ictr = ictr + 2
                            For j = ictr To strArray.Length - 1
                                If strArray(j) <> "" Then
                                    If UCase(strArray(j).Replace("^", "").Trim) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                        ictr = j - 1
                                        Exit Select
                                    End If

                                    istrarray = strArray(j).Split(CChar("^"))
                                    ' As in the other 194IA block, an inner scan starts at this
                                    ' line and ends at the first line that is exactly empty.
                                    If istrarray.Length > 5 Then
                                        For iCnt2 = j To strArray.Length - 1
                                            If strArray(iCnt2) <> "" Then
                                                If UCase(strArray(iCnt2).Trim) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                                    iCnt2 = iCnt2 + 1

                                                    istrarray2 = strArray(iCnt2).Split(CChar("^"))

                                                    If istrarray2.Length = 8 Then
                                                        If Grid_TDSDetailsrow >= sprTDS_Sheet1.RowCount - 1 Then
                                                            sprTDS_Sheet1.RowCount += 1
                                                        End If

                                                        sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 6).Text = istrarray2(2)
                                                        Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1

                                                    End If

                                                Else
                                                    If UCase(strArray(iCnt2).Replace("^", "").Trim) = "PART G - TDS DEFAULTS (PROCESSING Of STATEMENTS)" Then
                                                        ictr = iCnt2 - 1
                                                        Exit Select

                                                    End If

                                                    istrarray2 = strArray(iCnt2).Split(CChar("^"))
                                                    ' In 8-field lines, field 2 goes to column 2, field
                                                    ' 3 to column 3, field 4 is the date (written only
                                                    ' when it parses), field 5 goes to column 9, and
                                                    ' field 6 to columns 10 and 11.
                                                    If istrarray2.Length = 8 Then

                                                        If CDbl(istrarray2(6)) < 0.0 Then
                                                            ReDim Preserve strcommited_array(icnt)
                                                            strcommited_array(icnt) = istrarray(2) & "|" & istrarray2(2) & "|" & Replace(istrarray2(7), "-", "") & "|" & Replace(istrarray2(8), "-", "")
                                                            icnt = icnt + 1
                                                            addcommitedtotds = True

                                                        Else
                                                            If Grid_TDSDetailsrow >= sprTDS_Sheet1.RowCount - 1 Then
                                                                sprTDS_Sheet1.RowCount += 1
                                                            End If
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 0).Text = "Sales Of Immovable Property u/s 194IA"
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 1).Text = ("TDS")
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 2).Text = Trim(istrarray2(2))
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 3).Text = Trim(istrarray2(3))
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 4).Text = ("194IA")
                                                            If IsDate(istrarray2(4)) Then
                                                                sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 5).Text = Format(CDate(istrarray2(4)), "dd/MM/yyyy")
                                                            End If

                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 7).Text = Strings.Left(strFinancialYear, 4)
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 9).Text = istrarray2(5)
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 10).Text = Math.Round(Val(istrarray2(6)))
                                                            sprTDS_Sheet1.Cells(Grid_TDSDetailsrow, 11).Text = Math.Round(Val(istrarray2(6)))
                                                            Grid_TDSDetailsrow = Grid_TDSDetailsrow + 1

                                                        End If
                                                    End If
                                                End If

                                            Else
                                                Exit For

                                            End If
                                        Next
                                        ' Hands back the inner cursor to the outer scan.
                                        j = iCnt2

                                    End If

                                End If
                            Next
                            ictr = j
                        Case "PART H - DETAILS Of TURNOVER As PER GSTR-3B"
                            ' The AssesseeNo = -1 query yields an empty table with the GSTDetails
                            ' schema to fill. The same strSql is later passed to UpdateDataSet to
                            ' save it.
                            strSql = "Select * from GSTDetails where AssesseeNo=-1"
                            dtgst = GetTable(strSql)

                            ictr = ictr + 2
                            ' iRowNo numbers the GST rows from 0 in file order.
                            Dim iRowNo As Short = 0
                            For j = ictr To strArray.Length - 1
                                ' The no-transactions marker must match the whole raw line
                                ' exactly. When it does, the section ends without asking about
                                ' GST.
                                If strArray(j) = "^^^*********** No Transactions Present **********^" Then
                                    Exit Select
                                End If
                                If strArray(j) <> "" Then
                                    If UCase(strArray(j).Replace("^", "").Trim) = "^PART F - DETAILS Of TAX DEDUCTED AT SOURCE On SALE Of IMMOVABLE Property U/S 194IA/ TDS On RENT Of Property U/S 194IB /TDS On PAYMENT To RESIDENT CONTRACTORS And PROFESSIONALS U/S 194M (For BUYER/TENANT Of Property /PAYER Of RESIDENT CONTRACTORS And PROFESSIONALS)" Then
                                        ictr = j - 1
                                        Exit Select
                                    End If
                                    ' Fields 1 to 6 hold the GSTIN, ARN, filing date, return
                                    ' period, taxable turnover and GST amount. The two amounts go
                                    ' through Val, so text that is not numeric becomes 0.
                                    istrarray = strArray(j).Split(CChar("^"))
                                    Dim newRow As DataRow = dtgst.NewRow()
                                    newRow("AssesseeNo") = intAssesseeNo.ToString
                                    newRow("AY") = strAY.ToString
                                    newRow("RowNo") = iRowNo.ToString
                                    newRow("GSTINNo") = istrarray(1)
                                    newRow("ARN") = istrarray(2)
                                    newRow("Dateoffiling") = Format(CDate(istrarray(3)), "dd/MM/yyyy")
                                    newRow("ReturnPeriod") = istrarray(4)
                                    newRow("TaxableTurnover") = Val(istrarray(5))
                                    newRow("GSTAmt") = Val(istrarray(6))

                                    dtgst.Rows.Add(newRow)
                                    iRowNo = iRowNo + 1
                                End If
                            Next
                            ictr = j
                            ' The prompt appears only when rows were collected. Yes deletes the
                            ' assessee's existing rows for the year and saves the new ones, while
                            ' No discards them.
                            If dtgst.Rows.Count > 0 Then
                                If ShowDialogMSG("Do you want To Import GST details also.") = DialogResult.Yes Then
                                    Dim str As String = "Delete from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
                                    RunSql(str)
                                    UpdateDataSet(strSql, dtgst)
                                End If
                            End If

                    End Select

                End If
            Next

            ' Removes the grid rows cancelled by the set-aside negative entries. Each record
            ' removes at most one row.
            If addcommitedtotds Then

                Dim datarowavailable As Boolean = False
                For icount As Long = 0 To strcommited_array.Length - 1
                    ' Fields are TAN, section, the first amount and the second amount, all without
                    ' minus signs.
                    istrarray = Split(strcommited_array(icount), "|")
                    datarowavailable = False
                    ' The bound is NonEmptyRowCount taken once when the loop starts, and the loop
                    ' exits right after a removal, so the shifted rows are never read in the same
                    ' pass.
                    For j = 0 To sprTDS_Sheet1.NonEmptyRowCount - 1

                        ' The first pass needs TAN, section, column 9 and column 10 to agree, with
                        ' both amounts rounded half to even. For example, a record
                        ' "T1|194J|10000.00|1000.00" removes a row holding T1, 194J, "10000.00"
                        ' and 1000, because Val gives 10000 and Round gives 10000.
                        If (sprTDS_Sheet1.Cells(j, 3).Text = istrarray(0)) And sprTDS_Sheet1.Cells(j, 4).Text = istrarray(1) And Val(sprTDS_Sheet1.Cells(j, 9).Value) = Math.Round(Val(istrarray(2))) And Val(sprTDS_Sheet1.Cells(j, 10).Value) = Math.Round(Val(istrarray(3))) Then
                            datarowavailable = True
                            sprTDS_Sheet1.RemoveRows(j, 1)
                            Exit For
                        End If
                    Next j
                    If datarowavailable = False Then
                        ' The second pass ignores column 9. For example, with an amount of
                        ' 10000.40 the row keeps the raw text "10000.40", which is not equal to
                        ' the rounded 10000, so the first pass fails and this pass matches on TAN,
                        ' section and the second amount alone.
                        For j = 0 To sprTDS_Sheet1.NonEmptyRowCount - 1

                            If (sprTDS_Sheet1.Cells(j, 3).Text = istrarray(0)) And sprTDS_Sheet1.Cells(j, 4).Text = istrarray(1) And Val(sprTDS_Sheet1.Cells(j, 10).Value) = Math.Round(Val(istrarray(3))) Then
                                datarowavailable = True
                                sprTDS_Sheet1.RemoveRows(j, 1)
                                Exit For
                            End If
                        Next j
                    End If

                Next icount

            End If
        Else
            MsgBox("Invalid File")
        End If
        ' Runs after both a recognised and an unrecognised header, recomputing from whatever the
        ' grid now holds.
        CalculateTDS()
    End Sub

End Class
