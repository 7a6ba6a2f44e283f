' Validates the share-capital (SH) and asset-liability (AL) schedule rows held in dtScheduleSH_AL
' against the Yes/No answers on the Nature of Company sheet, and records one message for each
' problem found. CheckScheduleSH first checks three Nature of Company answers against whether the
' matching schedule tables contain any rows at all. It then walks each schedule table section by
' section, testing required columns for blank text and date columns with IsDate. Every problem is
' tagged on sprValidation_Sheet1 and passed to WriteErrorFile at the current line index, which
' moves up by one per message. The final index is returned so the caller can continue writing
' after it.
Imports Microsoft.Office.Interop
Imports System.Math
Imports System
Imports System.Data
Imports System.Data.OleDb
Partial Public Class frmITR6_19
    Inherits Form

    ''' <summary>
    ''' Takes the validation row where the first message should go and returns the row just past the
    ''' last one written. With no problems the input comes back unchanged, so 12 in gives 12 out.
    ''' Three problems starting at 12 use rows 12, 13 and 14 and return 15. The checks run in a
    ''' fixed order: first the Nature of Company cross-checks, then SH-1, SH-2, AL-1 and AL-2 row
    ''' checks. Messages therefore come out grouped by schedule in that order, and each one's
    ''' position depends on how many problems were written before it.
    ''' </summary>
    Private Function CheckScheduleSH(ByVal lnLineNumber As Integer) As Integer

        ' Select needs the table to have SchType and SchName columns, and each loop below reads
        ' SchCol1 up to SchCol14 by name. Every one of those columns must therefore exist, because
        ' the DataRow indexer throws for an unknown column name. The empty sort string leaves the
        ' row order to DataTable.Select. That does not matter for this first scan, because it only
        ' asks whether any matching name is present.
        Dim dr() As DataRow = dtScheduleSH_AL.Select("SchType = 'SH'", "")

        ' One flag is reused by three presence scans in turn (SH-1, AL-1 and AL-2). It is set back
        ' to False before each scan, so a hit from an earlier schedule cannot hide a missing later
        ' one.
        Dim blnDataExit As Boolean = False
        ' Holds only the message for the current problem. Each failing check overwrites it just
        ' before passing it to WriteErrorFile, so no text carries over from one problem to the
        ' next.
        Dim strError As String = ""


        ' When the table has no SH rows at all, the loop is skipped and the flag stays False,
        ' which counts as SH-1 not filled.
        If dr.Length > 0 Then 'Equity Share Capital form

            ' Any one of the three SH-1 table names is enough to mark SH-1 as filled. The SH-2
            ' names are not in this list, so a table holding only SH-2 rows leaves the flag False.
            For Each dRow As DataRow In dr
                If dRow("SchName") = "DtlsSHEndPreviousYearUC" Or dRow("SchName") = "DtlsEquityShareEndPrvYr" Or dRow("SchName") = "SHDtlsAnyTimePrevYearUC" Then
                    ' Only presence matters, not a count, so the loop stops at the first matching
                    ' row.
                    blnDataExit = True
                    Exit For
                End If
            Next
        End If
        ' A missing SH-1 is reported only when cell (8,1) reads exactly No and cell (7,1) reads
        ' exactly Yes. The test compares the displayed Text, so any other text, including a blank
        ' answer, raises nothing here. Example: no SH rows, row 7 Yes and row 8 No gives one
        ' message; the same data with row 7 No gives none.
        If blnDataExit = False And sprNatureOFCompany_Sheet1.Cells(8, 1).Text = "No" And sprNatureOFCompany_Sheet1.Cells(7, 1).Text = "Yes" Then
            strError = "Part-A Gen-2: Nature of Company Sr.No 9 Selected No but Schedule SH-1 not filled."
            ' Column 0 receives the numeric tag 1 and column 1 the control name
            ' sprNatureOFCompany. All four Nature of Company messages in this method use this
            ' pair, while every schedule-row message further down uses 27 and btnSH. The values
            ' are stored exactly as shown and only written here.
            sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 1
            sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "sprNatureOFCompany"
            ' The tags are set before WriteErrorFile is called with the same index, so the tags
            ' and the written message share one row number on the validation sheet.
            WriteErrorFile(lnLineNumber, strError)
            ' Moving the index on after each message keeps the next problem from landing on this
            ' row. Every error block in the method ends with this same step, so one message always
            ' uses exactly one index.
            lnLineNumber += 1
        End If
        ' This is the opposite case: SH-1 rows exist while cell (8,1) reads Yes. Cell (7,1) is not
        ' consulted here. Example: one DtlsSHEndPreviousYearUC row with row 8 set to Yes gives
        ' this message. The same row with row 8 set to No passes both tests, because the first
        ' test needs the flag to be False.
        If blnDataExit = True And sprNatureOFCompany_Sheet1.Cells(8, 1).Text = "Yes" Then
            strError = "Part-A Gen-2: Nature of Company Sr.No 9 Selected Yes and Schedule SH-1 are filled."
            sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 1
            sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "sprNatureOFCompany"
            WriteErrorFile(lnLineNumber, strError)
            lnLineNumber += 1
        End If

        ' The AL rows fetched here feed both presence scans that follow, AL-1 and AL-2. Each scan
        ' checks the same array against a different list of table names.
        dr = dtScheduleSH_AL.Select("SchType = 'AL'", "")
        ' Cleared here because the flag may still be True from the SH-1 scan above.
        blnDataExit = False

        ' Ten table names, all ending in UC, count as AL-1 being filled. The first comparison
        ' converts with ToString and the others compare the field value directly. Either way, the
        ' value must equal one of the names exactly.
        For Each dRow As DataRow In dr
            If dRow("SchName").ToString = "DtlsBldLandResHouseUC" Or dRow("SchName") = "DtlsBldLandNotResHouseUC" Or _
            dRow("SchName") = "DtlsListedEquitySharesUC" Or dRow("SchName") = "DtlsUnListedEquitySharesUC" Or _
            dRow("SchName") = "DtlsOtherSecuritiesUC" Or dRow("SchName") = "DtlsCapitalContributionOthEntityUC" Or _
            dRow("SchName") = "DtlsLoansAdvancesUC" Or dRow("SchName") = "DtlsVehiclestransportUC" Or dRow("SchName") = "DtlsJewelleryArchCollectionsUC" Or _
            dRow("SchName") = "DtlsLiabilitiesUC" Then
                ' Presence of a single AL-1 row of any of these ten kinds is enough for the AL-1
                ' cross-checks below.
                blnDataExit = True
                Exit For
            End If
        Next
        ' Cell (9,1) controls AL-1 in both directions. Yes with no AL-1 rows gives a message, and
        ' No with AL-1 rows gives another. Since the flag is either True or False, at most one of
        ' the two can fire for a given answer.
        If blnDataExit = False And sprNatureOFCompany_Sheet1.Cells(9, 1).Text = "Yes" Then
            strError = "Part-A Gen-2: Nature of Company Sr.No 10 Selected Yes but Schedule AL-1 not filled."
            sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 1
            sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "sprNatureOFCompany"
            WriteErrorFile(lnLineNumber, strError)
            lnLineNumber += 1
        End If
        ' This is the mirror of the previous test: rows exist but the answer is No. A blank or
        ' other answer in cell (9,1) produces neither message.
        If blnDataExit = True And sprNatureOFCompany_Sheet1.Cells(9, 1).Text = "No" Then
            strError = "Part-A Gen-2: Nature of Company Sr.No 10 Selected No but Schedule AL-1 are filled."
            sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 1
            sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "sprNatureOFCompany"
            WriteErrorFile(lnLineNumber, strError)
            lnLineNumber += 1
        End If


        ' The flag is reset because dr still holds the same AL rows. Without the reset, a match
        ' from the AL-1 scan would wrongly count as AL-2 being filled.
        blnDataExit = False
        ' Nine table names, all ending in SU, count as AL-2 being filled. Rows whose names appear
        ' only in the AL-1 list do not set the flag here.
        For Each dRow As DataRow In dr
            If dRow("SchName").ToString = "DtlsBldLandResHouseSU" Or dRow("SchName") = "DtlsBldLandNotResHouseSU" Or _
            dRow("SchName") = "DtlsLoansAdvancesSU" Or dRow("SchName") = "DtlsCapitalContributionSU" Or _
             dRow("SchName") = "DtlsAcqustSharesSecuritiesSU" Or dRow("SchName") = "DtlsVehiclestransportSU" Or dRow("SchName") = "DtlsJewelleryAcquiredSU" Or _
            dRow("SchName") = "DtlsArchaeologicalCollctSU" Or dRow("SchName") = "DtlsLiabilitiesSU" Then
                blnDataExit = True
                Exit For
            End If
        Next
        ' Cell (10,1) is checked in one direction only: Yes with no AL-2 rows gives a message.
        ' AL-2 rows that exist while the answer is No pass without any message from this method.
        If blnDataExit = False And sprNatureOFCompany_Sheet1.Cells(10, 1).Text = "Yes" Then
            strError = "Part-A Gen-2: Nature of Company Sr.No 11 Selected Yes but Schedule AL-2 not filled."
            sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 1
            sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "sprNatureOFCompany"
            WriteErrorFile(lnLineNumber, strError)
            lnLineNumber += 1
        End If
        'Equity Share Capital form

        dr = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'", "")
        ' SH-1 A table. From here on, each section filters one SchName and checks each of its rows
        ' column by column, and every section runs whatever the Nature of Company answers were.
        ' Here columns 1, 2, 3, 5 and 7 to 10 must be non-blank and column 6 must parse as a date;
        ' column 4 is not checked. The counter i is reset before every section, so row numbers in
        ' messages restart at 1 for each table.
        i = 0
        For Each dRow As DataRow In dr

            '1. Name Of Shareholder
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule SH-1 A . Details of shareholding : Enter Name Of Shareholder"
                ' Each schedule-row message is tagged 27 with btnSH, whichever schedule it came
                ' from. Only the message text tells the sections and rows apart.
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Residential Status
            If dRow("SchCol2").ToString = "" Then
                ' Adding 1 turns the zero-based counter into the one-based number the user sees.
                ' For example, the third row returned by Select has i = 2 and is reported as row
                ' no 3. The number is the row's position within the filtered result, not an index
                ' into any other grid.
                strError = "Schedule SH-1 A . Details of shareholding : Select Residential Status in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Type Of Shares
            If dRow("SchCol3").ToString = "" Then
                ' A row with several blank columns produces one message per blank column. A
                ' completely empty SH-1 A row fails all nine checks and moves the index on by
                ' nine.
                strError = "Schedule SH-1 A . Details of shareholding : Select Type of Shares in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. PAN
            If dRow("SchCol5").ToString = "" Then
                ' This is a blank test only, so any non-empty text passes whatever its form. A
                ' DBNull field converts to an empty string through ToString, so a null counts as
                ' missing.
                strError = "Schedule SH-1 A . Details of shareholding : Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Date Of Allotment
            If Not IsDate(dRow("SchCol6").ToString) Then
                ' IsDate returns False for both empty and unparseable text, so one message covers
                ' a missing date and a malformed one. Which formats parse depends on the current
                ' culture settings of the running process. Example: a blank field or the text abc
                ' in column 6 both produce this message.
                strError = "Schedule SH-1 A . Details of shareholding : Enter correct Date of Allotment in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. No Of Shares Held
            If dRow("SchCol7").ToString = "" Then
                ' Numeric fields are tested only for presence. Text such as 0, or text that is not
                ' a number at all, still passes, and no arithmetic is done on these values
                ' anywhere in the method.
                strError = "Schedule SH-1 A . Details of shareholding : Enter No of shares held in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '8. Face Value Per share
            If dRow("SchCol8").ToString = "" Then
                ' The checks inside one row are independent of each other, so a blank face value
                ' is reported even when the share count beside it is also blank. One message is
                ' written for each.
                strError = "Schedule SH-1 A . Details of shareholding : Enter face value pr Share in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '9. Issue Price Per Share
            If dRow("SchCol9").ToString = "" Then
                strError = "Schedule SH-1 A . Details of shareholding : Enter Issue Price pr Share in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '10. Amount Received
            If dRow("SchCol10").ToString = "" Then
                ' This is the last column checked for SH-1 A. Any columns after SchCol10 in the
                ' table are not read in this section.
                strError = "Schedule SH-1 A . Details of shareholding : Enter Amount Received in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            ' The counter moves on once per row, after all the column checks, so every message for
            ' one row carries the same row number.
            i += 1
        Next

        ' SH-1 B table. It is checked like SH-1 A: columns 1, 2, 3, 5 and 7 to 10 must be
        ' non-blank, column 6 must parse as a date, and column 4 is skipped. The column numbers
        ' mean different fields here, though; column 8, for example, holds application money
        ' rather than face value. Checks cannot be moved between sections without rereading the
        ' labels.
        dr = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'", "")
        ' The reset is needed because i still holds the row count from SH-1 A. Without it, the
        ' first SH-1 B row would be reported under a higher number.
        i = 0
        For Each dRow As DataRow In dr

            '1. Name of Applicant
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule SH-1 B .Details of equity share: Enter Name of Applicantin row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Residential Status
            If dRow("SchCol2").ToString = "" Then
                ' Blank residential status is reported per row. Example: rows 1 and 3 both blank
                ' give two messages, saying row no 1 and row no 3.
                strError = "Schedule SH-1 B .Details of equity share: Select Residential Status in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Type Of Shares
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule SH-1 B .Details of equity share: Select Type Of Shares in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. PAN
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule SH-1 B .Details of equity share: Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Date on which application made
            If Not IsDate(dRow("SchCol6").ToString) Then
                ' The application date in column 6 goes through IsDate just as the allotment date
                ' does in SH-1 A, so an empty field fails here as well.
                strError = "Schedule SH-1 B .Details of equity share: Enter correct Date of Application in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. Nimber Of Shares 
            If dRow("SchCol7").ToString = "" Then
                strError = "Schedule SH-1 B .Details of equity share: Enter Number of Shares in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '8. Amount of application money received
            If dRow("SchCol8").ToString = "" Then
                ' Presence only; the amount is never compared with the share count or the price in
                ' the other columns.
                strError = "Schedule SH-1 B .Details of equity share: Enter application money received in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '9. Face Value per share
            If dRow("SchCol9").ToString = "" Then
                strError = "Schedule SH-1 B .Details of equity share: Enter Face Value per Share in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '10. Purposed Issue Price
            If dRow("SchCol10").ToString = "" Then
                ' This is the last column checked for SH-1 B, which gives nine checks per row in
                ' total.
                strError = "Schedule SH-1 B .Details of equity share: Enter Purposed issue Price in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If


            i += 1
        Next


        ' SH-1 C table. It has twelve checks per row: columns 1 to 8 and 11 to 12 must be
        ' non-blank, and columns 9 and 10 must both parse as dates. Unlike SH-1 A and B, the PAN
        ' sits in column 4 here and is checked there, so no column is skipped between 1 and 12.
        dr = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'", "")
        ' Restarts row numbering for SH-1 C, so its first row reports as row no 1.
        i = 0
        For Each dRow As DataRow In dr

            '1. Name Of Shareholder
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Name Of Shareholder in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Residential Status
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Select Residential Status in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Type of Shares
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Select types of Shares in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. PAN
            If dRow("SchCol4").ToString = "" Then
                ' Because this table puts the PAN in column 4, a blank column 5 here means a
                ' missing share count rather than a missing PAN.
                strError = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. No Of Shares
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter No of Shares Held in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Face Value Per share
            If dRow("SchCol6").ToString = "" Then
                strError = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter face value per share in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. Issue Price Per share
            If dRow("SchCol7").ToString = "" Then
                strError = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Issue price per sharein row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '8. PaidUp Value
            If dRow("SchCol8").ToString = "" Then
                strError = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter paid Up Value in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '9. Date Of Allotment
            If Not IsDate(dRow("SchCol9").ToString) Then
                ' Both dates in this table use IsDate. A fully empty row fails both, adding two
                ' date messages to the ten blank-field ones, for twelve in all.
                strError = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Correct Date of Allotment in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '10. Date Of Cease
            If Not IsDate(dRow("SchCol10").ToString) Then
                ' The cease date is required on every SH-1 C row. No check here compares it with
                ' the allotment date in column 9.
                strError = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Date of Cease in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '11. Mode Of Cessation
            If dRow("SchCol11").ToString = "" Then
                ' The mode of cessation is tested only for presence. Its value is not used to
                ' decide whether the next column is required.
                strError = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter Mode of Cessation in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '12. PAN Of New SH
            If dRow("SchCol12").ToString = "" Then
                ' The new shareholder's PAN in column 12 is demanded on every row, whatever column
                ' 11 contains. No check in this section depends on another column's value.
                strError = "Schedule SH-1 C .Details of shareholders who is not a shareholder : Enter PAN of new Shareholder in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            ' This is the final step of the SH-1 C row loop. The SH-2 sections that follow use a
            ' separate set of table names.
            i += 1
        Next


        '''''''''''''Schedule SH-2


        dr = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'", "")
        ' SH-2 A table. It has ten checks per row: columns 1, 2, 3, 5 and 7 to 11 must be
        ' non-blank, and column 6 must parse as a date. Column 4 is not checked. Unlike the SH-1
        ' tables, column 2 here holds the shareholder category and column 11 the share premium.
        i = 0
        For Each dRow As DataRow In dr

            '1. Name of Shareholder
            If dRow("SchCol1").ToString = "" Then
                ' Unlike the first SH-1 A message, this one carries the row number like every
                ' other row message below.
                strError = "Schedule SH-2 A .Details of shareholding : Enter Name of Shareholder in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Category of Shareholder
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule SH-2 A .Details of shareholding : Select Category of Shareholder in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Type Of Share 
            If dRow("SchCol3").ToString = "" Then
                ' Each message names the section (SH-2 A) and the field, so a reader can find the
                ' exact entry from the text alone even though every row shares the same tags.
                strError = "Schedule SH-2 A .Details of shareholding : select type of Share in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. PAN
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule SH-2 A .Details of shareholding :  Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Date Of Allotment
            If Not IsDate(dRow("SchCol6").ToString) Then
                ' An allotment date that is present but cannot be parsed fails here exactly as a
                ' missing one does.
                strError = "Schedule SH-2 A .Details of shareholding : Enter correct Date of allotment in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. No Of Shares Held
            If dRow("SchCol7").ToString = "" Then
                strError = "Schedule SH-2 A .Details of shareholding : Enter no of shares held in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '8. Face Value Per Share
            If dRow("SchCol8").ToString = "" Then
                strError = "Schedule SH-2 A .Details of shareholding : Enter Face value Per Share in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If


            '9. Issue Price Per share
            If dRow("SchCol9").ToString = "" Then
                strError = "Schedule SH-2 A .Details of shareholding : Enter issue price per share in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If


            '10.Paid up value per Share
            If dRow("SchCol10").ToString = "" Then
                ' Paid-up value per share is required whether or not the issue price in column 9
                ' is filled, because each column is checked on its own.
                strError = "Schedule SH-2 A .Details of shareholding : Enter Paid up value per Share in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '11.Share premium
            If dRow("SchCol11").ToString = "" Then
                ' Column 11 is the last one read for SH-2 A. A fully empty row gives ten messages.
                strError = "Schedule SH-2 A .Details of shareholding : Enter Share Premium in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            i += 1
        Next

        ' SH-2 B table. Each row is checked on columns 1, 2, 3, 5, 6 (as a date) and 7 to 11.
        ' Column 4 is skipped, as in SH-2 A. Although the nearby code comments name allotment and
        ' shares held, the messages describe applications, and the checks follow the columns
        ' rather than the labels.
        dr = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'", "")
        ' The counter restarts for this section, so SH-2 A rows do not shift the row numbers shown
        ' for SH-2 B.
        i = 0
        For Each dRow As DataRow In dr

            '1. Name of Shareholder
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule SH-2 B .Details of share app money pending : Enter Name of Applicant in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Category of Shareholder
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule SH-2 B .Details of share app money pending : Select Category of Applicant in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Type Of Share 
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule SH-2 B .Details of share app money pending : Select types of shares in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. PAN
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule SH-2 B .Details of share app money pending : Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Date Of Allotment
            If Not IsDate(dRow("SchCol6").ToString) Then
                ' Column 6 here holds the application date and must pass IsDate. For example,
                ' blank text and abc both fail it.
                strError = "Schedule SH-2 B .Details of share app money pending : Enter Correct Date of application in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. No Of Shares Held
            If dRow("SchCol7").ToString = "" Then
                strError = "Schedule SH-2 B .Details of share app money pending : Enter No of Shares Applied in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '8. Face Value Per Share
            If dRow("SchCol8").ToString = "" Then
                strError = "Schedule SH-2 B .Details of share app money pending : Enter Face value per Share in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If


            '9. Issue Price Per share
            If dRow("SchCol9").ToString = "" Then
                strError = "Schedule SH-2 B .Details of share app money pending : Enter Purposed issue Price in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If


            '10.Share Application Money
            If dRow("SchCol10").ToString = "" Then
                ' Share application money and its premium in column 11 are separate required
                ' fields. A row with only one of them filled still gets one message.
                strError = "Schedule SH-2 B .Details of share app money pending : Enter Share Application Money in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '11.Enter Share Application Premium
            If dRow("SchCol11").ToString = "" Then
                strError = "Schedule SH-2 B .Details of share app money pending : Enter Share Application Premium in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            ' After this loop, every SH-2 B row has been checked against ten columns.
            i += 1
        Next


        ' SH-2 C table. It has twelve checks per row, with dates in columns 5 and 10 rather than 9
        ' and 10 as in SH-1 C. Columns 1 to 4 and 6 to 9, 11 and 12 must be non-blank. The
        ' allotment date comes right after the PAN in column 4.
        dr = dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'", "")
        ' Restarts numbering for SH-2 C.
        i = 0
        For Each dRow As DataRow In dr

            '1. Name Of Shareholder
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Name Of Shareholder in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Category of Shareholder
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule SH-2 C .shareholders who is not a shareholder : Select category of Shareholder in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Type of Shares
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule SH-2 C .shareholders who is not a shareholder : Select type of Shares in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. PAN
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule SH-2 C .shareholders who is not a shareholder : Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Date Of Allotment
            If Not IsDate(dRow("SchCol5").ToString) Then
                ' Column 5 is the allotment date in this table. In SH-1 C the same position holds
                ' the share count and gets only a blank check.
                strError = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Correct Date of Allotment in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. No Of Shares Held
            If dRow("SchCol6").ToString = "" Then
                strError = "Schedule SH-2 C .shareholders who is not a shareholder : Enter No of Shares Held in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. Face Value Per share
            If dRow("SchCol7").ToString = "" Then
                ' The face value moves to column 7 here, one column earlier than in SH-1 C,
                ' because the allotment date was placed in column 5.
                strError = "Schedule SH-2 C .shareholders who is not a shareholder :  Enter Face Value per Share in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '8. Issue Price Per Share
            If dRow("SchCol8").ToString = "" Then
                strError = "Schedule SH-2 C .shareholders who is not a shareholder :Enter Issue Price per Share in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '9. PaidUp Value
            If dRow("SchCol9").ToString = "" Then
                strError = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Paid up value per Share in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '10.date of which cease to be Shareholder
            If Not IsDate(dRow("SchCol10").ToString) Then
                ' The cease date must parse on every row, so an SH-2 C row without one always
                ' produces this message.
                strError = "Schedule SH-2 C .shareholders who is not a shareholder : Enter date of which cease to be Shareholder in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '11. Mode Of Cessation
            If dRow("SchCol11").ToString = "" Then
                strError = "Schedule SH-2 C .shareholders who is not a shareholder : Enter Mode of Cessation in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '12. PAN Of New SH
            If dRow("SchCol12").ToString = "" Then
                ' Column 12 is required on every row, whatever mode of cessation column 11
                ' records.
                strError = "Schedule SH-2 C .shareholders who is not a shareholder : Enter PAN in if Transfer in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            ' This is the last SH row loop. The schedule AL sections follow, each again filtering
            ' one SchName.
            i += 1
        Next
        'Schedule AL-- Form UC 


        'Schedule AL-1


        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'", "")
        ' AL-1 A table. Columns 1 to 5 must each be non-blank. Column 3, the acquisition date,
        ' gets only a blank test here, so any non-empty text passes it. A fully empty row gives
        ' five messages.
        i = 0
        For Each dRow As DataRow In dr

            '1. Address
            If dRow("SchCol1").ToString = "" Then
                ' AL rows are tagged 27 with btnSH too, the same pair the SH messages use.
                strError = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Address in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Pin
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule AL-1 A .Details of building or land appurtenant  : Enter PIN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Date Of Aquasition
            If dRow("SchCol3").ToString = "" Then
                ' Because this date column is only tested for empty text, a value that IsDate
                ' would reject passes this section.
                strError = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Date of Aquasition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Cost Of Aquisition
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Cost of aquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Purpose For Which Used
            If dRow("SchCol5").ToString = "" Then
                ' The purpose in column 5 is the last field read for AL-1 A; further columns in
                ' the row are ignored.
                strError = "Schedule AL-1 A .Details of building or land appurtenant  : Enter Purpose for Which used in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            i += 1
        Next

        'Schedule AL-1 B

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'", "")
        ' AL-1 B table. It uses the same five blank tests as AL-1 A on columns 1 to 5, and the
        ' acquisition date in column 3 gets no IsDate check. Only the section text in the messages
        ' differs from AL-1 A.
        i = 0
        ' Because every loop goes over the rows returned by Select, an empty result skips the loop
        ' and produces no messages for that section.
        For Each dRow As DataRow In dr

            '1. Address
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-1 B .land or building not in residential house : Enter Address in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Pin
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule AL-1 B .land or building not in residential house : Enter PIN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Date Of Aquasition
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule AL-1 B .land or building not in residential house : Enter Date of Aquasition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Cost Of Aquisition
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-1 B .land or building not in residential house : Enter Cost of aquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Purpose For Which Used
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule AL-1 B .land or building not in residential house : Enter Purpose for Which used in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            i += 1
        Next

        'Schedule AL-1 C 

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'", "")
        ' AL-1 C table. Only three columns are checked: 1 (share count), 2 (type) and 3 (cost).
        ' Any other columns in these rows can be blank without a message. A fully empty row gives
        ' three messages.
        i = 0
        For Each dRow As DataRow In dr

            '1. No Of Shares
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-1 C .Details of listed equity shares : Enter Number of Shares in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Type Of Shares
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule AL-1 C .Details of listed equity shares : Enter Types of Shares in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Cost Of Aquisition
            If dRow("SchCol3").ToString = "" Then
                ' Cost of acquisition is the last field checked for AL-1 C.
                strError = "Schedule AL-1 C .Details of listed equity shares : Enter Cost of aquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            i += 1
        Next

        'Schedule AL-1 D

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'", "")
        ' AL-1 D table. Columns 1 to 4, 12 and 13 are blank-tested and columns 5 to 11 are not
        ' read. A fully empty row gives six messages, two of which repeat the wording used for
        ' columns 3 and 4.
        i = 0
        For Each dRow As DataRow In dr

            '1. Company Name
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Company Name in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. PAN
            If dRow("SchCol2").ToString = "" Then
                ' The PAN is in column 2 here. In SH-1 A it is in column 5, so each table's layout
                ' has to be checked on its own.
                strError = "Schedule AL-1 D .Details of Unlisted equity shares : Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. No Of Shares
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule AL-1 D .Details of Unlisted equity shares : Enter No of Shares in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Cost Of Aquisition
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Cost of Aquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. No Of Shares
            If dRow("SchCol12").ToString = "" Then
                ' Column 12 is reported with the same words as column 3. The message text alone
                ' therefore does not show which of the two was blank.
                strError = "Schedule AL-1 D .Details of Unlisted equity shares : Enter No of Shares in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Cost Of Aquisition
            If dRow("SchCol13").ToString = "" Then
                strError = "Schedule AL-1 D .Details of Unlisted equity shares : Enter Cost of Aquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            i += 1
        Next

        'Schedule AL-1 E

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'", "")
        ' AL-1 E table. Columns 1, 3, 4, 5, 13 and 14 are blank-tested, while column 2 and columns
        ' 6 to 12 are not read. A fully empty row gives six messages.
        i = 0
        For Each dRow As DataRow In dr

            '1. Types Of Securities
            If dRow("SchCol1").ToString = "" Then
                ' The type of securities is tested only for being non-blank. Its value does not
                ' change which other columns are required.
                strError = "Schedule AL-1 E .Details of Other Securities : Select Types of Securities in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Listed Unlisted
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule AL-1 E .Details of Other Securities : Select Listed or Unlisted in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. No Of Securities
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-1 E .Details of Other Securities : Enter No. of Securities in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Cost Of Aquisition
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule AL-1 E .Details of Other Securities : Enter Cost of aquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. No Of Securities
            If dRow("SchCol13").ToString = "" Then
                ' Column 13 uses the same message text as column 4, and column 14 the same as
                ' column 5.
                strError = "Schedule AL-1 E .Details of Other Securities : Enter No. of Securities in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. Cost Of Aquisition
            If dRow("SchCol14").ToString = "" Then
                strError = "Schedule AL-1 E .Details of Other Securities : Enter Cost of aquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            i += 1
        Next


        'Schedule AL-1 F

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'", "")
        ' AL-1 F table. All seven columns from 1 to 7 are blank-tested, with no date checks. The
        ' opening balance, contribution, withdrawal, profit or loss and closing balance are each
        ' required but never added up against each other.
        i = 0
        For Each dRow As DataRow In dr

            '1. Name of Entity
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Name of Entity in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. PAN
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule AL-1 F .Details of capital contribution to other entity: Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Opening Balance
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Opening Balance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Amount Countributed
            If dRow("SchCol4").ToString = "" Then
                ' A value of 0 counts as filled. Only empty text or a null field raises this
                ' message.
                strError = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount Countributed in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If


            '5. Amount Withdraw
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount Withdrawn in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Amount Of Profit Loss
            If dRow("SchCol6").ToString = "" Then
                strError = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Amount of Profit/Loss in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. Closing Balance
            If dRow("SchCol7").ToString = "" Then
                ' No check compares the closing balance with the opening balance plus the
                ' movements in columns 4 to 6; only its presence is tested.
                strError = "Schedule AL-1 F .Details of capital contribution to other entity: Enter Closing Balance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            i += 1
        Next


        'Schedule AL-1 G

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'", "")
        ' AL-1 G table. Columns 1 to 8 are each blank-tested, giving eight messages for a fully
        ' empty row. The interest rate in column 8 is checked for presence only, not for range.
        i = 0
        For Each dRow As DataRow In dr

            '1. Name of Person
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-1 G . Details of  Loans & Advances : Enter Name of Person in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. PAN
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule AL-1 G . Details of  Loans & Advances : Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Opening Balance
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule AL-1 G . Details of  Loans & Advances : Enter Opening Balance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Amount Received
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-1 G . Details of  Loans & Advances : Enter Amount Received in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Amount Paid
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule AL-1 G . Details of  Loans & Advances : Enter Amount Paid in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Intrest Credited
            If dRow("SchCol6").ToString = "" Then
                ' The message says "if any", but the check still raises it whenever column 6 is
                ' blank; an empty field is not accepted as no interest.
                strError = "Schedule AL-1 G . Details of  Loans & Advances : Enter Intrest Credited if any in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. Closing balance
            If dRow("SchCol7").ToString = "" Then
                strError = "Schedule AL-1 G . Details of  Loans & Advances : Enter Closing balance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '8. Rate Of intreat
            If dRow("SchCol8").ToString = "" Then
                ' The rate is not parsed, so text such as 12 percent or abc passes as long as it
                ' is not empty.
                strError = "Schedule AL-1 G . Details of  Loans & Advances : Enter Rate of interest in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            i += 1
        Next

        'Schedule AL-1 H

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'", "")
        ' AL-1 H table. Columns 1, 3, 4 and 6 are blank-tested and column 5 must parse as a date;
        ' column 2 is not read. This is the first AL-1 section with an IsDate check, so its date
        ' column rejects text that AL-1 A would accept.
        i = 0
        For Each dRow As DataRow In dr

            '1. Particular Of Asset
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Select Particular of Asset in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Registration No Of vehicle
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Registration No of Vehicle in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Cost of Acquisition
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Cost of aquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            '5 Date of acquisition
            If Not IsDate(dRow("SchCol5").ToString) Then
                ' Unlike the land sections, this acquisition date must parse. A blank field and
                ' unreadable text both produce this message.
                strError = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter correct date of aquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Purpose Of Used
            If dRow("SchCol6").ToString = "" Then
                ' This is the last check for AL-1 H. A fully empty row gives five messages.
                strError = "Schedule AL-1 H .Details of motor vehicle, aircraft, yacht : Enter Purpose for which used in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            i += 1
        Next
        'Schedule AL-1 I

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'", "")
        i = 0
        For Each dRow As DataRow In dr

            '1. Particular Of Asset
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Select Particular of Asset in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Quantity
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Quantity in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Cost Of Aquisition
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Cost of aquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Date Of Aquisition
            If Not IsDate(dRow("SchCol5").ToString) Then
                ' The date check uses IsDate on the text form of the field, so the result follows
                ' the culture the application runs under.
                strError = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter correct date of aquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Purpose Of Used
            If dRow("SchCol6").ToString = "" Then
                strError = "Schedule AL-1 I .Details of Jewellery, archaeological collections : Enter Purpose for which used in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            i += 1
        Next


        'Schedule AL-1 J

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'", "")
        ' AL-1 J table. It has the same eight blank tests on columns 1 to 8 as AL-1 G, with no
        ' date checks. The balances and the rate are checked only for presence.
        i = 0
        For Each dRow As DataRow In dr

            '1. Name Of Person
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-1 J .Details of liabilities : Enter Name of Person in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Pan
            If dRow("SchCol2").ToString = "" Then
                ' The PAN in column 2 is tested only for being non-blank, so its length and format
                ' are not examined.
                strError = "Schedule AL-1 J .Details of liabilities : Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Opening Balance
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule AL-1 J .Details of liabilities : Enter Opening Balance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Amount Received
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-1 J .Details of liabilities : Enter Amount Received in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Amount Paid
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule AL-1 J .Details of liabilities : Enter Amount Paid in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Intrest Credited
            If dRow("SchCol6").ToString = "" Then
                strError = "Schedule AL-1 J .Details of liabilities : Enter Intrest Credited in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7.  Closing Balance
            If dRow("SchCol7").ToString = "" Then
                strError = "Schedule AL-1 J .Details of liabilities : Enter Closing Balance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '8.  Rate Of Intrest
            If dRow("SchCol8").ToString = "" Then
                ' This is the last AL-1 check. The AL-2 sections below use the SU table names.
                strError = "Schedule AL-1 J .Details of liabilities : Enter Rate of Intrest in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            i += 1
        Next


        'Schedule AL-2


        'Schedule AL-2 A

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'", "")
        ' AL-2 A table. Columns 1, 2 and 4 to 6 are blank-tested and column 3 must parse as a
        ' date. The matching AL-1 A section only blank-tests its date, so the same value can pass
        ' there and fail here.
        i = 0
        For Each dRow As DataRow In dr

            '1. Address
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Address in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. PIN
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter PIN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Date Of aquisition
            If Not IsDate(dRow("SchCol3").ToString) Then
                ' The acquisition date must parse. Example: empty text and the text abc each
                ' produce one message for the row.
                strError = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Date of acquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. cost of acquisition
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter cost of acquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Purposed for which used
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Purposed for which used in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Wheather Transffered on
            If dRow("SchCol6").ToString = "" Then
                ' Column 6 must hold some answer about transfer. Its value is not used to require
                ' or skip any other column.
                strError = "Schedule AL-2 A .Details of shareholding at end of the previous year : Enter Wheather Transffered on or before in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            i += 1
        Next

        'Schedule AL-2 B

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'", "")
        ' AL-2 B table. It has the same six checks as AL-2 A, with a date in column 3 and blank
        ' tests on columns 1, 2, 4, 5 and 6. Only the section wording in the messages differs.
        i = 0
        ' The filter is on SchName only within SchType AL, so rows are matched by exact table name
        ' and nothing else.
        For Each dRow As DataRow In dr

            '1. Address
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-2 B . Details of land or building  : Enter Address in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Pin
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule AL-2 B . Details of land or building : Enter PIN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Date Of acquisition
            If Not IsDate(dRow("SchCol3").ToString) Then
                strError = "Schedule AL-2 B . Details of land or building : Enter Date of acquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. cost of acquisition
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-2 B . Details of land or building : Enter cost of acquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Purposed for which used
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule AL-2 B . Details of land or building : Enter Purposed for which used in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Wheather Transffered on
            If dRow("SchCol6").ToString = "" Then
                strError = "Schedule AL-2 B . Details of land or building : Enter Wheather Transffered on or before in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            i += 1
        Next

        'Schedule AL-2 C

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'", "")
        ' AL-2 C table. Columns 1, 2, 4, 5, 6, 8 and 9 are blank-tested and column 3 must parse as
        ' a date; column 7 is not read. A fully empty row gives eight messages.
        i = 0
        For Each dRow As DataRow In dr

            '1. Name of Person
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Name of person in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Pan
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Date Of Loan and advance
            If Not IsDate(dRow("SchCol3").ToString) Then
                strError = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Date of Loan and advance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Amount Of Loan
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Amount of Loan in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Amount 
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Amount in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Wheather Loan/Advance Repaid
            If dRow("SchCol6").ToString = "" Then
                ' Whatever column 6 says about repayment, the closing balance in column 8 is still
                ' required by the next check.
                strError = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Wheather Loan/Advance Repaid in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. Closing Valance if not Repaid
            If dRow("SchCol8").ToString = "" Then
                strError = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Closing Balance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '8. Rate of Intrest
            If dRow("SchCol9").ToString = "" Then
                ' The interest rate in column 9 is the last field read for AL-2 C.
                strError = "Schedule AL-2 C .  Details of  Loans & Advances  : Enter Rate of Intrest in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            i += 1
        Next

        'Schedule AL-2 D

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'", "")
        ' AL-2 D table. Columns 1, 2 and 4 to 7 are blank-tested and column 3 must parse as a
        ' date, giving seven checks per row. The contribution date makes this table stricter than
        ' AL-1 F, which has no date check.
        i = 0
        For Each dRow As DataRow In dr

            '1. Name Of Entity
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-2 D .Details of capital contribution: Enter Name of Entity in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Pan 
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule AL-2 D .Details of capital contribution: Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Date Of Capital contribution
            If Not IsDate(dRow("SchCol3").ToString) Then
                ' A contribution date that fails IsDate is reported the same way as one that is
                ' missing.
                strError = "Schedule AL-2 D .Details of capital contribution: Enter Date of Capital contribution in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Amount of Countribution
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-2 D .Details of capital contribution: Enter Amount of Countribution in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Enter Amount Withdraw
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule AL-2 D .Details of capital contribution  : Enter Amount Withdrawn in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Profit Loss
            If dRow("SchCol6").ToString = "" Then
                strError = "Schedule AL-2 D .Details of capital contribution  : Enter Amount of Profitt/ Loss in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. Closing Balence
            If dRow("SchCol7").ToString = "" Then
                ' The closing balance is required even when the contribution and withdrawal
                ' columns are empty.
                strError = "Schedule AL-2 D .Details of capital contribution  : Enter Closing Balance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            i += 1
        Next

        'Schedule AL-2 E

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'", "")
        ' AL-2 E table. Columns 1, 2, 3, 5, 6, 8 and 10 are blank-tested and column 7 must parse
        ' as a date; columns 4 and 9 are not read. A fully empty row gives eight messages.
        i = 0
        For Each dRow As DataRow In dr

            '1. Name Of Entity
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Name of Entity in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Pan
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Type Of Shares
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule AL-2 E .Details of acquisition of shares and securities: Select Type of Shares in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Number Of Shares
            If dRow("SchCol5").ToString = "" Then
                ' The share count sits in column 5, and the skipped column 4 lies between the type
                ' and the count.
                strError = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter No of Shares/Securities acquired in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Cost Of Aqusution
            If dRow("SchCol6").ToString = "" Then
                strError = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Cost of acquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Date of Aquasition
            If Not IsDate(dRow("SchCol7").ToString) Then
                ' Here the date is in column 7, after the cost, unlike AL-2 A to D where it is in
                ' column 3.
                strError = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Date of acquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. Wheather Transfered or before
            If dRow("SchCol8").ToString = "" Then
                strError = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter Wheather Transfered in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '8. Closing Balance
            If dRow("SchCol10").ToString = "" Then
                ' Column 10 is required on every row, whatever column 8 says about transfer.
                strError = "Schedule AL-2 E .Details of acquisition of shares and securities: Enter if yes then closing balance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            i += 1
        Next

        'Schedule AL-2 F

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'", "")
        ' AL-2 F table. Columns 1, 3, 4, 6 and 7 are blank-tested and column 5 must parse as a
        ' date; column 2 is skipped. This follows the AL-1 H layout with an extra required
        ' transfer column.
        i = 0
        For Each dRow As DataRow In dr

            '1. Particular Of Asset
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Particular of Asset in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Registration No Of vehicle
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Reg. No of Vehicle in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Cost of Acquisition
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Cost of acquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4.Date Of acquisition
            If Not IsDate(dRow("SchCol5").ToString) Then
                ' As in AL-1 H, the acquisition date in column 5 goes through IsDate.
                strError = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Enter Date of acquition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Purposed for which used
            If dRow("SchCol6").ToString = "" Then
                strError = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Purpose for which used  in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Wheather Transfered 
            If dRow("SchCol7").ToString = "" Then
                ' This transfer answer is the last field read for AL-2 F. A fully empty row gives
                ' six messages.
                strError = "Schedule AL-2 F . Details of motor vehicle, aircraft, yacht: Select Wheather transferred in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            i += 1
        Next

        'Schedule AL-2 G

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'", "")
        ' AL-2 G table. Columns 1, 2, 3, 5, 6 and 8 are blank-tested and column 4 must parse as a
        ' date; column 7 is not read. The quantity is in column 2 here, unlike AL-1 I, which keeps
        ' it in column 3.
        i = 0
        For Each dRow As DataRow In dr

            '1. Particular Of Asset
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-2 G .Details of Jewellery acquired : Select Particular of Asset in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Quantity
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule AL-2 G .Details of Jewellery acquired : Enter quantity in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. cost of aquisition
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule AL-2 G .Details of Jewellery acquired : Enter cost of acquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Date Of Acquisition
            If Not IsDate(dRow("SchCol4").ToString) Then
                ' The date is in column 4, one column earlier than in the other asset sections, so
                ' a layout change in this table has to be updated here separately.
                strError = "Schedule AL-2 G .Details of Jewellery acquired : Enter Date of acquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Purposed For Which Used
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule AL-2 G .Details of Jewellery acquired : Select purposed for which used  in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. Wheather Transfered
            If dRow("SchCol6").ToString = "" Then
                strError = "Schedule AL-2 G .Details of Jewellery acquired : Select Wheather Transferrd in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. Closing Balance
            If dRow("SchCol8").ToString = "" Then
                ' The closing balance in column 8 is required whatever the transfer answer in
                ' column 6 says.
                strError = "Schedule AL-2 G .Details of Jewellery acquired : Enter closing balance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            i += 1
        Next


        'Schedule AL-2 H

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'", "")
        ' AL-2 H table. Columns 1, 3, 4, 6, 7 and 9 are blank-tested and column 5 must parse as a
        ' date; columns 2 and 8 are not read. A fully empty row gives seven messages.
        i = 0
        For Each dRow As DataRow In dr

            '1. Particular Of asset
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Select Particular of asset in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. Quantity
            If dRow("SchCol3").ToString = "" Then
                strError = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter quantity in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Cost Of aquisition
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter cost of acquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Date Of Acquisiton
            If Not IsDate(dRow("SchCol5").ToString) Then
                ' The date check on column 5 matches AL-2 F, so the shared layout of these two
                ' tables extends to the date position.
                strError = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter Date of acquisition in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Purpose Of Used
            If dRow("SchCol6").ToString = "" Then
                strError = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: select purpose for which used in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Wheather Transferred
            If dRow("SchCol7").ToString = "" Then
                strError = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Select wheather transferrd in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. CLosing Balance
            If dRow("SchCol9").ToString = "" Then
                ' The closing balance is read from column 9 here, not column 8 as in AL-2 G.
                strError = "Schedule AL-2 H . Details of archaeological collections, drawings, paintings: Enter closing balance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            i += 1
        Next

        'Schedule AL-2 I

        dr = dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'", "")
        i = 0
        For Each dRow As DataRow In dr

            '1. Name of Person
            If dRow("SchCol1").ToString = "" Then
                strError = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Name of Person in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '2. PAN
            If dRow("SchCol2").ToString = "" Then
                strError = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter PAN in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '3. Opening Balance
            If dRow("SchCol3").ToString = "" Then
                ' The opening balance is tested only for being non-empty, so zero and negative
                ' text both pass.
                strError = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Opening Balance  in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '4. Amount Received
            If dRow("SchCol4").ToString = "" Then
                strError = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Amount Received in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '5. Amount Paid
            If dRow("SchCol5").ToString = "" Then
                strError = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Amount Paid in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '6. interest Credited
            If dRow("SchCol6").ToString = "" Then
                strError = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter interest Credited in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '7. Closing Balance
            If dRow("SchCol7").ToString = "" Then
                strError = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Closing Balance in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If

            '8. Rate of interest
            If dRow("SchCol8").ToString = "" Then
                ' This is the final column check of the method. The index it leaves behind is the
                ' one returned below.
                strError = "Schedule AL-2 I .Details of liabilities,Details of loans,deposits : Enter Rate of Intrest in row no " & (i + 1).ToString
                sprValidation_Sheet1.Cells(lnLineNumber, 0).Tag = 27
                sprValidation_Sheet1.Cells(lnLineNumber, 1).Tag = "btnSH"
                WriteErrorFile(lnLineNumber, strError)
                lnLineNumber += 1
            End If
            i += 1
        Next

        ' The returned index is the input plus the total number of messages written. Example:
        ' called with 20, one SH-1 B row with a blank PAN and one AL-2 C row whose date reads abc
        ' add two messages, at rows 20 and 21, and the method returns 22.
        Return lnLineNumber
    End Function
End Class
