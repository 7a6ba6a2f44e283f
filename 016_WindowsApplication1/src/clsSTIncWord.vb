' Fills tables of tax-computation detail for one assessee and assessment year into a Word template
' held as a Syncfusion DocIO WordDocument. Each Private Shared method follows the same path. It
' writes a query into the shared StrSql, filtered by intAssesseeNo and strAY, and passes it to
' GetTable. If rows come back, it writes a heading at a named bookmark and fills one fixed table
' of section 0 row by row, growing it with AddRow. If no rows come back, it deletes the leading
' rows of that table instead. Each call overwrites StrSql, so afterwards it holds only the last
' query.
#Region "Reference"
Imports Syncfusion.DocIO.DLS
#End Region
Public Class clsSTIncWord
    ''' <summary>
    ''' Partners annex: fills table 14 of section 0 with one row per partner from BussPartner,
    ''' writing ten cells per row. characterformatsection styles the heading and characterformat
    ''' styles every cell. The four ByRef parameters are never reassigned here, so passing them
    ''' ByRef acts the same as ByVal.
    ''' </summary>
    Private Shared Sub PreviewPartnerDetailssync(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformatsection As WCharacterFormat, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        ' DISTINCT drops partner rows whose nine selected values repeat exactly, so a partner
        ' stored twice with identical figures prints once. The assessee number is concatenated as
        ' a bare number and the year inside quotes.
        StrSql = "SELECT distinct PartnerName,ProfitRatio,SalaryPaid,ProfitShare,SalRatio,PartnerSal,PartnerInt,CapitalBalance,PartnerPAN FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "'"
        Dim tbl As System.Data.DataTable = GetTable(StrSql)
        ' With no rows the bookmark gets no heading, and the Else branch trims the table instead.
        If tbl.Rows.Count > 0 Then
            bookmarkNavigator.MoveToBookmark("FirmPTName")
            bookmarkNavigator.InsertText("Annexure A : Firm Partners Details").ApplyCharacterFormat(characterformatsection)
            For Each row As System.Data.DataRow In tbl.Rows
                ' Ratios are scaled to percentages inside the DataTable itself before any cell is
                ' written, so columns 3 and 5 print the scaled value: a stored 0.25 becomes 25 and
                ' 0.5 becomes 50. Val reads a blank or non-numeric value as 0, so such a ratio
                ' prints as 0.
                row("ProfitRatio") = Val(row("ProfitRatio").ToString()) * 100
                row("SalRatio") = Val(row("SalRatio").ToString()) * 100
            Next
            ' rowIndex is a Short, so CShort(r + 2) throws an OverflowException once r + 2 passes
            ' 32767.
            Dim rowIndex As Short = 0
            Dim r As Integer = 0
            For r = 0 To tbl.Rows.Count - 1
                ' Data rows start at row index 2, below the two rows the code leaves untouched:
                ' record 0 goes to row 2, record 1 to row 3, and so on.
                rowIndex = CShort(r + 2)
                ' Tables(14) is the fifteenth table of the first section by zero-based position,
                ' and the same table is fetched again on each pass.
                Dim firmPartners As IWTable = document.Sections(0).Tables(14)
                Dim item_1 As WTextBody = Nothing
                ' The template supplies one data row, and a row is appended for every record but
                ' the last, so n records add n - 1 rows. With 3 records, passes 0 and 1 append
                ' rows 3 and 4, pass 2 appends nothing, and rows 2 to 4 hold the data. The row is
                ' appended before the current row is written so the next pass finds its row in
                ' place. AddRow(True, True) copies formatting and creates the cells, so columns 0
                ' to 9 can be indexed on the new row.
                If r < tbl.Rows.Count - 1 Then
                    firmPartners.AddRow(True, True)
                End If
                '9 sl
                item_1 = firmPartners(rowIndex, 0)
                ' The serial column counts from 1, so for r = 0 Val(r + 1) gives "1". AddParagraph
                ' appends a new paragraph to the cell body, so any text already in the template
                ' cell stays above the value.
                item_1.AddParagraph().AppendText(Val(r + 1).ToString()).ApplyCharacterFormat(characterformat)
                '9 name
                item_1 = firmPartners(rowIndex, 1)
                item_1.AddParagraph().AppendText(tbl.Rows(r).Item("PartnerName").ToString()).ApplyCharacterFormat(characterformat)
                '9 Pan
                item_1 = firmPartners(rowIndex, 2)
                item_1.AddParagraph().AppendText(tbl.Rows(r).Item("PartnerPAN").ToString()).ApplyCharacterFormat(characterformat)
                '9 ProfitRatio
                item_1 = firmPartners(rowIndex, 3)
                item_1.AddParagraph().AppendText(tbl.Rows(r).Item("ProfitRatio").ToString()).ApplyCharacterFormat(characterformat)
                '9  ProfitShare
                item_1 = firmPartners(rowIndex, 4)
                item_1.AddParagraph().AppendText(tbl.Rows(r).Item("ProfitShare").ToString()).ApplyCharacterFormat(characterformat)
                '9 SalRatio
                item_1 = firmPartners(rowIndex, 5)
                item_1.AddParagraph().AppendText(tbl.Rows(r).Item("SalRatio").ToString()).ApplyCharacterFormat(characterformat)
                '9 SalaryPaid
                item_1 = firmPartners(rowIndex, 6)
                item_1.AddParagraph().AppendText(tbl.Rows(r).Item("SalaryPaid").ToString()).ApplyCharacterFormat(characterformat)
                '9 PartnerSal
                item_1 = firmPartners(rowIndex, 7)
                item_1.AddParagraph().AppendText(tbl.Rows(r).Item("PartnerSal").ToString()).ApplyCharacterFormat(characterformat)
                '9 PartnerInt
                item_1 = firmPartners(rowIndex, 8)
                item_1.AddParagraph().AppendText(tbl.Rows(r).Item("PartnerInt").ToString()).ApplyCharacterFormat(characterformat)
                '9 CapitalBalance
                item_1 = firmPartners(rowIndex, 9)
                item_1.AddParagraph().AppendText(tbl.Rows(r).Item("CapitalBalance").ToString()).ApplyCharacterFormat(characterformat)
            Next r
            tbl.Dispose()
        Else
            ' With no partners the first three rows of table 14 are removed. Each RemoveAt(0)
            ' shifts the next row up to index 0, so three calls remove original rows 0, 1 and 2;
            ' any later rows stay.
            Dim table6 As IWTable = document.Sections(0).Tables(14)
            table6.Rows.RemoveAt(0)
            table6.Rows.RemoveAt(0)
            table6.Rows.RemoveAt(0)
        End If
    End Sub

    ''' <summary>
    ''' Deductor-wise TDS table: fills table 5 from TDSDetails, keeping only entries marked 'TDS',
    ''' with one row per deductor. Name and TAN are centred and the three amounts right-aligned. The
    ''' layout rules match the partner table: data from row 2, one template row, and n - 1 appended
    ''' rows.
    ''' </summary>
    Private Shared Sub PreviewTDSDetailssync(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformatsection As WCharacterFormat, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        ' GROUP BY DeductorName, DeductorTAN sums each amount per deductor. Two entries of 1000
        ' and 500 from the same name and TAN print as one row showing 1500, while one name with
        ' two TANs prints as two rows.
        StrSql = "SELECT DeductorName,DeductorTAN, sum(AmountPaid) As AmountPaid, sum(TaxDeducted) as TaxDeducted, sum(AmountClaimed) as AmountClaimed FROM TDSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND TDSTCS = 'TDS' AND AY = '" & strAY & "' group by DeductorName,DeductorTAN"
        Dim tbl As System.Data.DataTable = GetTable(StrSql)
        If tbl.Rows.Count > 0 Then
            Dim rowIndex As Short = 0
            Dim r As Integer = 0
            ' cellRange is reused for each cell so that alignment can be set on the paragraph that
            ' owns the text just appended.
            Dim cellRange As IWTextRange
            bookmarkNavigator.MoveToBookmark("TDSAmt")
            bookmarkNavigator.InsertText("Details of Tax Deducted at Source (Deductor wise)").ApplyCharacterFormat(characterformatsection)
            For r = 0 To tbl.Rows.Count - 1
                rowIndex = CShort(r + 2)
                Dim TDSTab As IWTable = document.Sections(0).Tables(5)
                Dim item_1 As WTextBody = Nothing
                If r < tbl.Rows.Count - 1 Then
                    TDSTab.AddRow(True, True)
                End If

                '5 SlNo 
                item_1 = TDSTab(rowIndex, 0)
                item_1.AddParagraph().AppendText(Val(r + 1).ToString()).ApplyCharacterFormat(characterformat)
                '5 DeductorName
                item_1 = TDSTab(rowIndex, 1)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(r).Item("DeductorName").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Center
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                '5 DeductorTAN
                item_1 = TDSTab(rowIndex, 2)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(r).Item("DeductorTAN").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Center
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                '5 AmountPaid
                item_1 = TDSTab(rowIndex, 3)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(r).Item("AmountPaid").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                '5 Tax Deducted
                item_1 = TDSTab(rowIndex, 4)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(r).Item("TaxDeducted").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                ' 5 Amount Claimed
                item_1 = TDSTab(rowIndex, 5)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(r).Item("AmountClaimed").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
            Next r
        Else
            ' An empty result removes the first three rows of table 5, and the TDSAmt bookmark
            ' gets no heading.
            Dim TDSTab112 As IWTable = document.Sections(0).Tables(5)
            TDSTab112.Rows.RemoveAt(0)
            TDSTab112.Rows.RemoveAt(0)
            TDSTab112.Rows.RemoveAt(0)
        End If
        tbl.Dispose()
    End Sub

    ''' <summary>
    ''' Self-assessment tax table: fills table 3 with payments from SATax and
    ''' TaxPaidbeforeSelfAssessment combined. Each row holds date, amount, bank, BSR code and
    ''' challan number.
    ''' </summary>
    Private Shared Sub PreviewSATaxDetailssync(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformatsection As WCharacterFormat, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        ' UNION merges both sources into one result and drops rows identical in all seven selected
        ' columns, so a payment recorded the same way in both tables appears once. With no ORDER
        ' BY, the query sets no order for the combined rows.
        StrSql = "SELECT AssesseeNo,AY,BankName,BSRCode,DateOfPayment,ChallanSrNo,Amount FROM SATax " &
        " WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' " &
        "UNION SELECT AssesseeNo,AY,BankName,BSRCode,DateOfPayment,ChallanSrNo,Amount FROM TaxPaidbeforeSelfAssessment" &
        " WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "'"
        Dim tbl As System.Data.DataTable = GetTable(StrSql)
        If tbl.Rows.Count > 0 Then
            ' numberOfsl plays the role rowIndex has in the other methods: record r goes to row r
            ' + 2.
            Dim numberOfsl As Short = 0
            bookmarkNavigator.MoveToBookmark("SATax")
            bookmarkNavigator.InsertText("Self Assessment Tax Details").ApplyCharacterFormat(characterformatsection)
            For r As Integer = 0 To tbl.Rows.Count - 1
                numberOfsl = CShort(r + 2)
                Dim SATable As IWTable = document.Sections(0).Tables(3)
                Dim item_1 As WTextBody = Nothing
                If r < tbl.Rows.Count - 1 Then
                    SATable.AddRow(True, True)
                End If
                '3 SLNO
                item_1 = SATable(numberOfsl, 0)
                item_1.AddParagraph().AppendText(Val(r + 1).ToString()).ApplyCharacterFormat(characterformat)
                '3 Date
                item_1 = SATable(numberOfsl, 1)
                ' DateOfPayment is printed through ToString, so its form depends on the column
                ' type returned and the current culture.
                Dim cellRange As IWTextRange = item_1.AddParagraph().AppendText(tbl.Rows(r).Item("DateOfPayment").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Center
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                '3 TaxPaidAmount
                item_1 = SATable(numberOfsl, 2)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(r).Item("Amount").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                ' 3 bankName
                item_1 = SATable(numberOfsl, 3)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(r).Item("BankName").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Center
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                '3 BSRCode
                item_1 = SATable(numberOfsl, 4)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(r).Item("BSRCode").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Center
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                '3 chal
                item_1 = SATable(numberOfsl, 5)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(r).Item("ChallanSrNo").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Center
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

            Next
        Else
            ' With no payments, the first three rows of table 3 are removed.
            Dim SatTable112 As IWTable = document.Sections(0).Tables(3)
            SatTable112.Rows.RemoveAt(0)
            SatTable112.Rows.RemoveAt(0)
            SatTable112.Rows.RemoveAt(0)
        End If
        tbl.Dispose()
    End Sub
    'Notes
    Private Shared Sub PreviewStOfIncNoteDetailssync(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformatsection As WCharacterFormat, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        ' Notes section: fills single-column table 21 with one row per note from Remarks, starting
        ' at row index 1 rather than 2. The heading at the Notes bookmark takes characterformat
        ' and each note takes characterformatsection, the opposite of the other methods.
        StrSql = "SELECT Notes FROM Remarks WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "'"
        Dim tbl As System.Data.DataTable = GetTable(StrSql)
        If tbl.Rows.Count > 0 Then
            Dim rowIndex As Short = 0
            bookmarkNavigator.MoveToBookmark("Notes")
            bookmarkNavigator.InsertText("Notes").
                    ApplyCharacterFormat(characterformat)
            For r As Integer = 0 To tbl.Rows.Count - 1
                ' Record r goes to row r + 1. With 2 notes, row 1 is the template row and row 2 is
                ' appended on the first pass.
                rowIndex = CShort(r + 1)
                Dim Note As IWTable = document.Sections(0).Tables(21)
                Dim item_1 As WTextBody = Nothing
                If r < tbl.Rows.Count - 1 Then
                    Note.AddRow(True, True)
                End If
                'Note text
                item_1 = Note(rowIndex, 0)
                Dim txtRange As IWTextRange = item_1.AddParagraph().AppendText(tbl.Rows(r).Item("Notes").ToString())
                txtRange.ApplyCharacterFormat(characterformatsection)
            Next r
        Else
            ' Only two rows are removed here, in line with the one-row offset used above.
            Dim N As IWTable = document.Sections(0).Tables(21)
            N.Rows.RemoveAt(0)
            N.Rows.RemoveAt(0)
        End If
        tbl.Dispose()
    End Sub
    ''' <summary>
    ''' Fills table 8 with one row per firm from BussIncomeFromFirm: name, PAN, profit percent and
    ''' share, salary and interest figures, and capital balance. Unlike the partner method, the
    ''' profit percent is printed as stored, without scaling.
    ''' </summary>
    Private Shared Sub PreviewBusinessIncomeFromFIRMsync(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformatsection As WCharacterFormat, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        ' SELECT * returns whatever columns the table has, and cells read them by name. A name
        ' that does not match any returned column makes the DataRow indexer throw an
        ' ArgumentException.
        StrSql = "SELECT * FROM BussIncomeFromFirm " &
                "WHERE BussIncomeFromFirm.AssesseeNo = " & intAssesseeNo.ToString() & " AND BussIncomeFromFirm.AY = '" & strAY & "'"
        Dim tblBIS As System.Data.DataTable = GetTable(StrSql)
        If tblBIS.Rows.Count > 0 Then
            bookmarkNavigator.MoveToBookmark("PertnersInterestAmt")
            bookmarkNavigator.InsertText("Salary Interest Allowable to Partners").ApplyCharacterFormat(characterformatsection)
            Dim rowIndex As Short = 0
            Dim r As Integer = 0
            For r = 0 To tblBIS.Rows.Count - 1
                rowIndex = CShort(r + 2)
                Dim IFList As IWTable = document.Sections(0).Tables(8)
                Dim item_1 As WTextBody = Nothing
                If r < tblBIS.Rows.Count - 1 Then
                    IFList.AddRow(True, True)
                End If
                '9 sl
                item_1 = IFList(rowIndex, 0)
                item_1.AddParagraph().AppendText(Val(r + 1).ToString()).ApplyCharacterFormat(characterformat)
                '9 Firm Name
                item_1 = IFList(rowIndex, 1)
                item_1.AddParagraph().AppendText(tblBIS.Rows(r).Item("FirmName").ToString()).ApplyCharacterFormat(characterformat)
                '9 Firm Pan
                item_1 = IFList(rowIndex, 2)
                item_1.AddParagraph().AppendText(tblBIS.Rows(r).Item("FirmPAN").ToString()).ApplyCharacterFormat(characterformat)
                '9 profit percent
                item_1 = IFList(rowIndex, 3)
                item_1.AddParagraph().AppendText(tblBIS.Rows(r).Item("ProfitPercent").ToString()).ApplyCharacterFormat(characterformat)
                '9 Profit Share
                item_1 = IFList(rowIndex, 4)
                item_1.AddParagraph().AppendText(tblBIS.Rows(r).Item("ProfitShare").ToString()).ApplyCharacterFormat(characterformat)
                '9 Total Salary Interest
                item_1 = IFList(rowIndex, 5)
                item_1.AddParagraph().AppendText(tblBIS.Rows(r).Item("TotalSalaryInterest").ToString()).ApplyCharacterFormat(characterformat)
                '9 Salary Actual
                item_1 = IFList(rowIndex, 6)
                item_1.AddParagraph().AppendText(tblBIS.Rows(r).Item("SalaryActual").ToString()).ApplyCharacterFormat(characterformat)
                '9 Salary Allowable
                item_1 = IFList(rowIndex, 7)
                item_1.AddParagraph().AppendText(tblBIS.Rows(r).Item("SalaryAllowable").ToString()).ApplyCharacterFormat(characterformat)
                '9 Interest Actual

                item_1 = IFList(rowIndex, 8)
                item_1.AddParagraph().AppendText(tblBIS.Rows(r).Item("InterestActual").ToString()).ApplyCharacterFormat(characterformat)

                '9 Capital Balance on 31st March
                item_1 = IFList(rowIndex, 9)
                item_1.AddParagraph().AppendText(tblBIS.Rows(r).Item("CapitalBalanceOn31stMarch").ToString()).ApplyCharacterFormat(characterformat)
            Next r
        Else
            ' With no firms, the first three rows of table 8 are removed.
            Dim IF123 As IWTable = document.Sections(0).Tables(8)
            IF123.Rows.RemoveAt(0)
            IF123.Rows.RemoveAt(0)
            IF123.Rows.RemoveAt(0)
        End If
        tblBIS.Dispose()
    End Sub

    'Set Off Current Loss 
    Private Shared Sub PreviewCYLADetailssync(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformatsection As WCharacterFormat, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        ' Current-year loss set-off: fills table 9 from CurrSetOff. The source of income is
        ' centred in column 0 and five amount columns follow, right-aligned; there is no serial
        ' column.
        StrSql = "SELECT * FROM CurrSetOff WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "'"
        Dim rowIndex As Short = 0
        Dim cellRange As IWTextRange
        Dim tbl As System.Data.DataTable = GetTable(StrSql)
        If tbl.Rows.Count > 0 Then
            bookmarkNavigator.MoveToBookmark("CYLAAmt")
            bookmarkNavigator.InsertText("Set Off Current Losses").ApplyCharacterFormat(characterformatsection)
            ' curYr counts records, not years: record curYr goes to row curYr + 2.
            For curYr As Integer = 0 To tbl.Rows.Count - 1
                rowIndex = CShort(curYr + 2)
                Dim CurrSetOffTable As IWTable = document.Sections(0).Tables(9)
                Dim item_1 As WTextBody = Nothing
                If curYr < tbl.Rows.Count - 1 Then
                    CurrSetOffTable.AddRow(True, True)
                End If
                '9 source of income
                item_1 = CurrSetOffTable(rowIndex, 0)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(curYr).Item("SourceOfIncome").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Center
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center


                '9 IncomeOfCurIncome
                item_1 = CurrSetOffTable(rowIndex, 1)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(curYr).Item("IncomeOfCurIncome").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                '9 HPLossSetOff
                item_1 = CurrSetOffTable(rowIndex, 2)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(curYr).Item("HPLossSetOff").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                '9 BussLoss
                item_1 = CurrSetOffTable(rowIndex, 3)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(curYr).Item("BussLoss").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                ' 9 OSLoss
                item_1 = CurrSetOffTable(rowIndex, 4)
                ' The name is spelled OSLOss here. DataRow lookup by name ignores case unless two
                ' columns differ only by case, so an OSLoss column also matches.
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(curYr).Item("OSLOss").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                '9 Current Year Income
                item_1 = CurrSetOffTable(rowIndex, 5)
                cellRange = item_1.AddParagraph().AppendText(tbl.Rows(curYr).Item("CurrYearIncome").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
            Next curYr
        Else
            ' With no rows, the first three rows of table 9 are removed.
            Dim AYCLATable As IWTable = document.Sections(0).Tables(9)
            AYCLATable.Rows.RemoveAt(0)
            AYCLATable.Rows.RemoveAt(0)
            AYCLATable.Rows.RemoveAt(0)
        End If
        tbl.Dispose()
    End Sub

    'Set Off B/F Loss 
    Private Shared Sub PreviewBFLADetailssync(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformatsection As WCharacterFormat, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        ' Brought-forward loss set-off: fills table 11 from BfLossesSetOff, with the source plus
        ' five figures per row. No alignment is set, so cell paragraphs keep their default.
        StrSql = "SELECT * FROM BfLossesSetOff WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "'"
        Dim tblBF As System.Data.DataTable = GetTable(StrSql)
        If tblBF.Rows.Count > 0 Then
            bookmarkNavigator.MoveToBookmark("BFLAAmt")
            bookmarkNavigator.InsertText("Set off Brought Forward Losses").ApplyCharacterFormat(characterformatsection)
            ' numberOfRows holds the last index, not the count: 4 records give 3, and the loop
            ' runs r = 0 to 3.
            Dim numberOfRows As Integer = tblBF.Rows.Count - 1
            Dim rowIndex As Short = 0
            For r As Integer = 0 To numberOfRows
                rowIndex = CShort(r + 2)
                ' The local named tbl is the Word table here, while the data sit in tblBF.
                Dim tbl As IWTable = document.Sections(0).Tables(11)
                If r < tblBF.Rows.Count - 1 Then
                    tbl.AddRow(True, True)
                End If
                Dim item_1 As WTextBody = Nothing
                '9 Source of Income
                item_1 = tbl(rowIndex, 0)
                item_1.AddParagraph().AppendText(tblBF.Rows(r).Item("SourceOfIncome").ToString()).ApplyCharacterFormat(characterformat)
                '9 Inc after setoff
                item_1 = tbl(rowIndex, 1)
                item_1.AddParagraph().AppendText(tblBF.Rows(r).Item("IncomeAfterSetOff").ToString()).ApplyCharacterFormat(characterformat)
                '9 BFLoss
                item_1 = tbl(rowIndex, 2)
                item_1.AddParagraph().AppendText(tblBF.Rows(r).Item("BFLoss").ToString()).ApplyCharacterFormat(characterformat)
                '9 BF Depriciation
                item_1 = tbl(rowIndex, 3)
                item_1.AddParagraph().AppendText(tblBF.Rows(r).Item("BFDepriciation").ToString()).ApplyCharacterFormat(characterformat)
                '9 BF Allowance
                item_1 = tbl(rowIndex, 4)
                item_1.AddParagraph().AppendText(tblBF.Rows(r).Item("BFAllowance").ToString()).ApplyCharacterFormat(characterformat)
                '9 Current YearI ncome
                item_1 = tbl(rowIndex, 5)
                item_1.AddParagraph().AppendText(tblBF.Rows(r).Item("CurrYearIncome").ToString()).ApplyCharacterFormat(characterformat)
            Next
        Else
            ' With no rows, the first three rows of table 11 are removed.
            Dim bfETable As IWTable = document.Sections(0).Tables(11)
            bfETable.Rows.RemoveAt(0)
            bfETable.Rows.RemoveAt(0)
            bfETable.Rows.RemoveAt(0)
        End If
        tblBF.Dispose()
    End Sub
    'Unabsorbed Depreciation & Allowance u/s 35(4)
    Private Shared Sub PreviewUnabsorbedDepreciationsync(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformatsection As WCharacterFormat, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        ' Unabsorbed depreciation: fills table 10 from UnabsorbedDepreciation. Each row shows
        ' depreciation and allowance brought forward, set off and carried forward.
        StrSql = "SELECT * FROM UnabsorbedDepreciation WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "'"
        Dim tblUD As System.Data.DataTable = GetTable(StrSql)
        If tblUD.Rows.Count > 0 Then
            Dim rowIndex As Short = 0
            bookmarkNavigator.MoveToBookmark("UnobsrDep")
            bookmarkNavigator.InsertText("Unabsorbed Depreciation & Allowance u/s 35(4)").
                    ApplyCharacterFormat(characterformatsection)
            For r As Integer = 0 To tblUD.Rows.Count - 1
                rowIndex = CShort(r + 2)
                Dim UnAbsoedDepTab As IWTable = document.Sections(0).Tables(10)
                Dim item As WTextBody = Nothing
                If r < tblUD.Rows.Count - 1 Then
                    UnAbsoedDepTab.AddRow(True, True)
                End If
                '10 assyear
                item = UnAbsoedDepTab(rowIndex, 0)
                ' Column 0 prints each record's AY column. The query keeps only rows whose AY
                ' equals strAY, so this column repeats the filtered year on every row.
                item.AddParagraph().AppendText(tblUD.Rows(r).Item("AY").ToString()).ApplyCharacterFormat(characterformat)
                '10 dep bf
                item = UnAbsoedDepTab(rowIndex, 1)
                item.AddParagraph().AppendText(tblUD.Rows(r).Item("DepAmtofBroForward").ToString()).ApplyCharacterFormat(characterformat)
                '10 set off
                item = UnAbsoedDepTab(rowIndex, 2)
                item.AddParagraph().AppendText(tblUD.Rows(r).Item("DepAmtofSetoff").ToString()).ApplyCharacterFormat(characterformat)
                '10 dep cr
                item = UnAbsoedDepTab(rowIndex, 3)
                item.AddParagraph().AppendText(tblUD.Rows(r).Item("DepAmtCarriedForward").ToString()).ApplyCharacterFormat(characterformat)
                '10 all bf
                item = UnAbsoedDepTab(rowIndex, 4)
                item.AddParagraph().AppendText(tblUD.Rows(r).Item("AllowAmtofBroForward").ToString()).ApplyCharacterFormat(characterformat)
                '10 set off
                item = UnAbsoedDepTab(rowIndex, 5)
                item.AddParagraph().AppendText(tblUD.Rows(r).Item("AllowAmtofSetoff").ToString()).ApplyCharacterFormat(characterformat)
                '10 carr fwd
                item = UnAbsoedDepTab(rowIndex, 6)
                item.AddParagraph().AppendText(tblUD.Rows(r).Item("AllowAmtCarriedForward").ToString()).ApplyCharacterFormat(characterformat)
            Next r
        Else
            ' Four leading rows are removed here, one more than in the three-row tables.
            Dim AYUDTable As IWTable = document.Sections(0).Tables(10)
            AYUDTable.Rows.RemoveAt(0)
            AYUDTable.Rows.RemoveAt(0)
            AYUDTable.Rows.RemoveAt(0)
            AYUDTable.Rows.RemoveAt(0)
        End If
        tblUD.Dispose()
    End Sub

    'Compensation Computation
    Private Shared Sub PreviewCompensationDetailssync(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformatsection As WCharacterFormat, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        ' Compensation working: fills table 13 from SalCompensation with eleven columns per row,
        ' from taxable AY to average tax rate. TaxableAY IS NOT NULL keeps only rows with a
        ' taxable year. If every row lacks one, the table is trimmed as if empty.
        StrSql = "SELECT * FROM SalCompensation WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' AND TaxableAY IS Not Null"
        Dim tblComp As System.Data.DataTable = GetTable(StrSql)
        If tblComp.Rows.Count > 0 Then
            bookmarkNavigator.MoveToBookmark("CompensWork")
            bookmarkNavigator.InsertText("Compensation Working").
                    ApplyCharacterFormat(characterformatsection)
            Dim rowIndex As Short = 0
            For r As Integer = 0 To tblComp.Rows.Count - 1
                '10 assyear 
                rowIndex = CShort(r + 2)
                Dim CompensationTab As IWTable = document.Sections(0).Tables(13)
                Dim item As WTextBody = Nothing
                If r < tblComp.Rows.Count - 1 Then
                    CompensationTab.AddRow(True, True)
                End If
                item = CompensationTab(rowIndex, 0)
                item.AddParagraph().AppendText(tblComp.Rows(r).Item("TaxableAY").ToString()).ApplyCharacterFormat(characterformat)
                '10 taxableincome
                item = CompensationTab(rowIndex, 1)
                item.AddParagraph().AppendText(tblComp.Rows(r).Item("TaxableIncome").ToString()).ApplyCharacterFormat(characterformat)
                '10 taxable 
                item = CompensationTab(rowIndex, 2)
                item.AddParagraph().AppendText(tblComp.Rows(r).Item("TaxableCompensation").ToString()).ApplyCharacterFormat(characterformat)
                '10 net inc
                item = CompensationTab(rowIndex, 3)
                item.AddParagraph().AppendText(tblComp.Rows(r).Item("NetIncome").ToString()).ApplyCharacterFormat(characterformat)
                '10 inc tax payble
                item = CompensationTab(rowIndex, 4)
                item.AddParagraph().AppendText(tblComp.Rows(r).Item("IncomeTaxPayable").ToString()).ApplyCharacterFormat(characterformat)
                '10 reb
                item = CompensationTab(rowIndex, 5)
                item.AddParagraph().AppendText(tblComp.Rows(r).Item("Rebate").ToString()).ApplyCharacterFormat(characterformat)
                '10 tax
                item = CompensationTab(rowIndex, 6)
                item.AddParagraph().AppendText(tblComp.Rows(r).Item("TaxAfterRebate").ToString()).ApplyCharacterFormat(characterformat)
                '10 surch
                item = CompensationTab(rowIndex, 7)
                item.AddParagraph().AppendText(tblComp.Rows(r).Item("Surcharge").ToString()).ApplyCharacterFormat(characterformat)
                '10 ecess
                item = CompensationTab(rowIndex, 8)
                item.AddParagraph().AppendText(tblComp.Rows(r).Item("EduCess").ToString()).ApplyCharacterFormat(characterformat)
                '10 tax
                item = CompensationTab(rowIndex, 9)
                item.AddParagraph().AppendText(tblComp.Rows(r).Item("TaxPayable").ToString()).ApplyCharacterFormat(characterformat)
                '10 tax rate
                item = CompensationTab(rowIndex, 10)
                item.AddParagraph().AppendText(tblComp.Rows(r).Item("AverageTaxRate").ToString()).ApplyCharacterFormat(characterformat)
            Next r
        Else
            ' With no rows, the first three rows of table 13 are removed.
            Dim sCTable As IWTable = document.Sections(0).Tables(13)
            sCTable.Rows.RemoveAt(0)
            sCTable.Rows.RemoveAt(0)
            sCTable.Rows.RemoveAt(0)
        End If
        tblComp.Dispose()
    End Sub

    'Interest u/s 234B
    Private Shared Sub PreviewInterest234Detailssync(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformatsection As WCharacterFormat, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        ' Interest 234B: fills table 7 from Interest234B. Each row holds a serial, month and year,
        ' then four amounts right-aligned; the month and year cells keep their default alignment.
        StrSql = "SELECT * FROM Interest234B " &
                "WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "'"
        Dim tblIS234 As System.Data.DataTable = GetTable(StrSql)
        If tblIS234.Rows.Count > 0 Then
            Dim cellRange As IWTextRange
            Dim rowIndex As Short = 0
            bookmarkNavigator.MoveToBookmark("InterestAmt")
            bookmarkNavigator.InsertText("Interest 234B Details").ApplyCharacterFormat(characterformatsection)
            ' Rows print in the order the query returns them; with no ORDER BY, the month sequence
            ' is whatever the database yields.
            For r As Integer = 0 To tblIS234.Rows.Count - 1
                rowIndex = CShort(r + 2)
                Dim Interest234Tab As IWTable = document.Sections(0).Tables(7)
                Dim item_1 As WTextBody = Nothing
                If r < tblIS234.Rows.Count - 1 Then
                    Interest234Tab.AddRow(True, True)
                End If
                '7 sl
                item_1 = Interest234Tab(rowIndex, 0)
                item_1.AddParagraph().AppendText(Val(r + 1).ToString()).ApplyCharacterFormat(characterformat)
                '7 month 
                item_1 = Interest234Tab(rowIndex, 1)
                item_1.AddParagraph().AppendText(tblIS234.Rows(r).Item("Month").ToString()).ApplyCharacterFormat(characterformat)
                '7 year
                item_1 = Interest234Tab(rowIndex, 2)
                item_1.AddParagraph().AppendText(tblIS234.Rows(r).Item("Year").ToString()).ApplyCharacterFormat(characterformat)
                '7 bal taxpayble
                item_1 = Interest234Tab(rowIndex, 3)
                cellRange = item_1.AddParagraph().AppendText(tblIS234.Rows(r).Item("BalTaxPayable").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                '7 interest234 
                item_1 = Interest234Tab(rowIndex, 4)
                cellRange = item_1.AddParagraph().AppendText(tblIS234.Rows(r).Item("Interest234B").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                '7 interest
                item_1 = Interest234Tab(rowIndex, 5)
                cellRange = item_1.AddParagraph().AppendText(tblIS234.Rows(r).Item("Interest").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                '7 bal int
                item_1 = Interest234Tab(rowIndex, 6)
                cellRange = item_1.AddParagraph().AppendText(tblIS234.Rows(r).Item("BalInterest").ToString())
                cellRange.ApplyCharacterFormat(characterformat)
                'Set the alignment to Right
                cellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
            Next r
        Else
            ' The Else branch declares its own Interest234Tab in a separate scope and removes the
            ' first three rows of table 7.
            Dim Interest234Tab As IWTable = document.Sections(0).Tables(7)
            Interest234Tab.Rows.RemoveAt(0)
            Interest234Tab.Rows.RemoveAt(0)
            Interest234Tab.Rows.RemoveAt(0)
        End If
        tblIS234.Dispose()
    End Sub


End Class
