' Fills a Crystal Reports income statement with data for the assessee in intAssesseeNo and, in
' most routines, the assessment year in strAY. Most routines follow one pattern: build a query in
' the shared StrSql, load it with GetTable, show or hide a named report section depending on
' whether rows came back, then bind the table to a subreport. BusinessOtherDetails reads through
' SQL Server or MySQL readers depending on blnIsMySql and writes single text objects through
' SetCrText. MATCDetails copies cells from the sprTaxCredit115JAA grid on frmTaxDetail into the
' report. Each routine overwrites StrSql, so its value only reflects the last routine that ran.
Imports System.Data.SqlClient
Imports WindowsApplication1.Connect
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class clsSTIncome
    ''' <summary>
    ''' Reads the grid by column: each column from index 5 onward is one year. The report object
    ''' suffix is intRow - 4, so column 5 feeds "AY1", "txt11" … "txt101", and column 7 feeds "AY3",
    ''' "txt13" … "txt103". Cell rows 0 to 9 map to the txt1 to txt10 prefixes.
    ''' </summary>
    Private Shared Sub MATCDetails(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportClass)
        ' The upper bound is NonEmptyColumnCount - 1, so if the sheet has five or fewer non-empty
        ' columns the loop body never runs.
        For intRow As Short = 5 To CShort(frmTaxDetail.sprTaxCredit115JAA_Sheet1.NonEmptyColumnCount - 1)
            ' The year label is written for every column, even when the cell values below are
            ' skipped.
            SetCrText(Report, "AY" & (intRow - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Columns(intRow).Label)
            ' The Then branch is empty, so the cells are copied only when at least one of rows 1
            ' to 6 is nonzero. Val turns blank or non-numeric cells into 0. Rows 0, 7, 8 and 9 are
            ' not part of this test.
            If Val(frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(6, intRow).Value) = 0 And _
            Val(frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(5, intRow).Value) = 0 And Val(frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(4, intRow).Value) = 0 And _
            Val(frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(3, intRow).Value) = 0 And Val(frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(1, intRow).Value) = 0 And _
            Val(frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(2, intRow).Value) = 0 Then
            Else
                ' Uses the cell's formatted Text, not its Value, so the report shows what the grid
                ' displays.
                SetCrText(Report, "txt1" & (intRow - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(0, intRow).Text)
                SetCrText(Report, "txt2" & (intRow - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(1, intRow).Text)
                SetCrText(Report, "txt3" & (intRow - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(2, intRow).Text)
                SetCrText(Report, "txt4" & (intRow - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(3, intRow).Text)
                SetCrText(Report, "txt5" & (intRow - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(4, intRow).Text)
                SetCrText(Report, "txt6" & (intRow - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(5, intRow).Text)
                SetCrText(Report, "txt7" & (intRow - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(6, intRow).Text)
                SetCrText(Report, "txt8" & (intRow - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(7, intRow).Text)
                SetCrText(Report, "txt9" & (intRow - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(8, intRow).Text)
                SetCrText(Report, "txt10" & (intRow - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(9, intRow).Text)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills the business financial section. The year test is an ordinal string comparison, which
    ''' works because the AY strings have the same width, for example "2017-18" &lt; "2018-19" is
    ''' True. Older years get fixed sundry-balance rows. Later years fill the same txtD/txtA slots
    ''' from BussBSDetails.
    ''' </summary>
    Private Shared Sub BusinessOtherDetails(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportClass)
        If strAY < "2018-19" Then
            ' An aggregate query with no GROUP BY returns one row even when no records match, with
            ' NULL sums. Those read back as empty strings, which Val treats as 0, so the threshold
            ' test below is what really gates the section.
            StrSql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained,sum(SundryDebtors)as SundryDebtors,sum(SundryCreditors)as SundryCreditors,sum(StockInTrade)as StockInTrade,sum(CashBalance)as CashBalance FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' "
            If blnIsMySql = False Then
                Dim dr As SqlDataReader = GetReader(StrSql)
                If dr.HasRows = True Then
                    dr.Read()
                    ' The section is un-suppressed only for a positive gross profit or positive
                    ' sundry debtors. Otherwise its suppression is left as the report already had
                    ' it.
                    If Val(dr("GrossProfit").ToString.Trim) > 0 Or Val(dr("SundryDebtors").ToString.Trim) > 0 Then
                        CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("FinancialBusiness").SectionFormat.EnableSuppress = False
                        SetCrText(Report, "txtGrossProfit", dr("GrossProfit").ToString.Trim)
                        SetCrText(Report, "txtGrossReceipt", dr("GrossReceipts").ToString.Trim)
                        SetCrText(Report, "txtExpenses", dr("Expences").ToString.Trim)
                        SetCrText(Report, "txtNetProfit", dr("NotMaintained").ToString.Trim)
                        ' Fixed captions go into the txtD11–txtD14 slots, the same objects the
                        ' later-year branch fills from liability rows.
                        SetCrText(Report, "txtD11", "Sundry Debtors")
                        SetCrText(Report, "txtA11", dr("SundryDebtors").ToString.Trim)
                        SetCrText(Report, "txtD12", "Sundry Creditors")
                        SetCrText(Report, "txtA12", dr("SundryCreditors").ToString.Trim)
                        SetCrText(Report, "txtD13", "Stock in Trade")
                        SetCrText(Report, "txtA13", dr("StockInTrade").ToString.Trim)
                        SetCrText(Report, "txtD14", "Cash Balance")
                        SetCrText(Report, "txtA14", dr("CashBalance").ToString.Trim)
                    End If
                End If
                ' The reader is closed whether or not it had rows.
                dr.Close()
            Else
                ' Mirrors the SQL Server branch line for line, using the MySQL reader returned by
                ' GetReaderMysql.
                Dim drmysql As MySql.Data.MySqlClient.MySqlDataReader = GetReaderMysql(StrSql)
                If drmysql.HasRows = True Then
                    drmysql.Read()
                    If Val(drmysql("GrossProfit").ToString.Trim) > 0 Or Val(drmysql("SundryDebtors").ToString.Trim) > 0 Then
                        CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("FinancialBusiness").SectionFormat.EnableSuppress = False
                        SetCrText(Report, "txtGrossProfit", drmysql("GrossProfit").ToString.Trim)
                        SetCrText(Report, "txtGrossReceipt", drmysql("GrossReceipts").ToString.Trim)
                        SetCrText(Report, "txtExpenses", drmysql("Expences").ToString.Trim)
                        SetCrText(Report, "txtNetProfit", drmysql("NotMaintained").ToString.Trim)
                        SetCrText(Report, "txtD11", "Sundry Debtors")
                        SetCrText(Report, "txtA11", drmysql("SundryDebtors").ToString.Trim)
                        SetCrText(Report, "txtD12", "Sundry Creditors")
                        SetCrText(Report, "txtA12", drmysql("SundryCreditors").ToString.Trim)
                        SetCrText(Report, "txtD13", "Stock in Trade")
                        SetCrText(Report, "txtA13", drmysql("StockInTrade").ToString.Trim)
                        SetCrText(Report, "txtD14", "Cash Balance")
                        SetCrText(Report, "txtA14", drmysql("CashBalance").ToString.Trim)
                    End If
                End If
                drmysql.Close()
            End If
        Else
            ' For later years the query adds TotaLTurnover and drops the balance columns, because
            ' those come from BussBSDetails afterwards.
            StrSql = "SELECT sum(TotaLTurnover) as TotaLTurnover, sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' "
            ' Starts at 0. It becomes 2 only when turnover or gross receipts are positive, and
            ' only then is the balance-sheet detail loaded.
            Dim flagBusProf As Short
            If blnIsMySql = False Then
                Dim dr As SqlDataReader = GetReader(StrSql)
                If dr.HasRows = True Then
                    dr.Read()
                    If Val(dr("TotaLTurnover").ToString.Trim) > 0 Or Val(dr("GrossReceipts").ToString) > 0 Then
                        flagBusProf = 2
                        CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("FinancialBusiness").SectionFormat.EnableSuppress = False
                        SetCrText(Report, "txtGrossProfit", dr("GrossProfit").ToString.Trim)
                        SetCrText(Report, "txtGrossReceipt", dr("GrossReceipts").ToString.Trim)
                        SetCrText(Report, "txtExpenses", dr("Expences").ToString.Trim)
                        SetCrText(Report, "txtNetProfit", dr("NotMaintained").ToString.Trim)
                    End If
                End If
                dr.Close()
            Else
                Dim drmysql As MySql.Data.MySqlClient.MySqlDataReader = GetReaderMysql(StrSql)
                If drmysql.HasRows = True Then
                    drmysql.Read()
                    If Val(drmysql("TotaLTurnover").ToString.Trim) > 0 Or Val(drmysql("GrossReceipts").ToString) > 0 Then
                        flagBusProf = 2
                        CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("FinancialBusiness").SectionFormat.EnableSuppress = False
                        SetCrText(Report, "txtGrossProfit", drmysql("GrossProfit").ToString.Trim)
                        SetCrText(Report, "txtGrossReceipt", drmysql("GrossReceipts").ToString.Trim)
                        SetCrText(Report, "txtExpenses", drmysql("Expences").ToString.Trim)
                        SetCrText(Report, "txtNetProfit", drmysql("NotMaintained").ToString.Trim)
                    End If
                End If
                drmysql.Close()
            End If
            If flagBusProf = 2 Then
                CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("FinancialBusiness").SectionFormat.EnableSuppress = False
                ' Grouping also by SrNo keeps each numbered line separate and lets the ORDER BY
                ' keep the stored line order.
                StrSql = "Select LiaDescriptions,sum(LiaAmount) as LiaAmount,AssDescriptions,sum(AssAmount) as AssAmount  from BussBSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'group by LiaDescriptions,AssDescriptions,SrNo order by SrNo "
                ' This table is loaded with GetTable whatever the value of blnIsMySql.
                Dim DtBB As DataTable = GetTable(StrSql)
                ' Independent 1-based slot counters pack non-zero liabilities into txtD1n/txtA1n
                ' and non-zero assets into txtD2n/txtA2n. Example: LiaAmount values 500, 0, 300
                ' fill slots 1 and 2, and the zero row uses no slot. A tenth slot would produce
                ' "txtD110".
                Dim flagLia, flagAss As Short
                flagLia = 1
                flagAss = 1
                For i As Short = 0 To DtBB.Rows.Count - 1
                    ' Liability and asset amounts are tested separately, so one row can fill a
                    ' liability slot while skipping its asset slot.
                    If Val(DtBB.Rows(i)("LiaAmount").ToString) <> 0 Then
                        SetCrText(Report, "txtD1" & flagLia.ToString, DtBB.Rows(i)("LiaDescriptions").ToString)
                        SetCrText(Report, "txtA1" & flagLia.ToString, DtBB.Rows(i)("LiaAmount").ToString)
                        flagLia = flagLia + 1
                    End If
                    If Val(DtBB.Rows(i)("AssAmount").ToString) <> 0 Then
                        SetCrText(Report, "txtD2" & flagAss.ToString, DtBB.Rows(i)("AssDescriptions").ToString)
                        SetCrText(Report, "txtA2" & flagAss.ToString, DtBB.Rows(i)("AssAmount").ToString)
                        flagAss = flagAss + 1
                    End If
                Next
                DtBB.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the interest section only when Interest234B has rows for this assessee and year. The
    ''' table is bound either way, so the subreport always gets a source.
    ''' </summary>
    Private Shared Sub PreviewInterest234Details(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportClass)
        StrSql = "SELECT * FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dt As DataTable = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("InterestDetails").SectionFormat.EnableSuppress = False
        Else
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("InterestDetails").SectionFormat.EnableSuppress = True
        End If
        ' Reaches the subreport through ReportDocument.Subreports by name rather than
        ' OpenSubreport. The subreport name differs from the section name.
        CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).Subreports("Int234BDetails").SetDataSource(dt)
        dt.Dispose()
    End Sub
    ''' <summary>
    ''' Bank rows are filtered by assessee only, not by year. Schedule bank rows can be appended
    ''' depending on an option.
    ''' </summary>
    Private Shared Sub PreviewBankDetails(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportClass)
        StrSql = "SELECT * FROM Bank WHERE AssesseeNo = " & intAssesseeNo.ToString
        Dim dtblBank As DataTable = GetTable(StrSql)

        Dim blnBnkSch As Boolean = False
        ' dtOption holds KeyName/KeyValue pairs. If ShowAllBank is missing or not True, blnBnkSch
        ' stays False and only Bank rows are shown.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'ShowAllBank'").Length > 0 Then
                ' KeyValue is compared with True through late binding, so the stored value must
                ' convert to a Boolean.
                If dtOption.Select("KeyName = 'ShowAllBank'")(0)("KeyValue") = True Then
                    blnBnkSch = True
                End If
            End If
        End If
        If blnBnkSch Then
            ' The new DataTable is replaced by the result of GetTable on the next statement.
            Dim dtBnk As New DataTable
            StrSql = "Select * from SchBBank Where AssesseeNo=" & intAssesseeNo.ToString
            dtBnk = GetTable(StrSql)
            Dim dr As DataRow
            For i As Integer = 0 To dtBnk.Rows.Count - 1
                ' NewRow uses the Bank table's columns, so each SchBBank row is reshaped into Bank
                ' column names.
                dr = dtblBank.NewRow
                dr("BankName") = dtBnk.Rows(i)("BankName").ToString
                dr("AccountNumber") = dtBnk.Rows(i)("AccountNumber").ToString
                ' SchBBank stores the code under IFSC, and it is copied into the Bank column
                ' IFSCCode.
                dr("IFSCCode") = dtBnk.Rows(i)("IFSC").ToString
                ' The AccountType column of appended rows receives the BalanceAmount text, so that
                ' field shows the balance for schedule rows.
                dr("AccountType") = dtBnk.Rows(i)("BalanceAmount").ToString
                ' The rows are added only to the in-memory table bound to the subreport; nothing
                ' is written back to the database.
                dtblBank.Rows.Add(dr)
            Next
        End If

        If dtblBank.Rows.Count > 0 Then
        Else
        End If
        ' No section is suppressed here, so the BankDetails subreport is bound even when it has no
        ' rows.
        Report.OpenSubreport("BankDetails").SetDataSource(dtblBank)
        dtblBank.Dispose()

    End Sub
    ''' <summary>
    ''' Only the Notes column is loaded. The note section is shown only when a Remarks row exists
    ''' for this assessee and year.
    ''' </summary>
    Private Shared Sub PreviewStOfIncNoteDetails(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportClass)
        StrSql = "SELECT Notes FROM Remarks WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dtblSOINote As DataTable = GetTable(StrSql)
        If dtblSOINote.Rows.Count > 0 Then
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("StOfIncNoteDetails").SectionFormat.EnableSuppress = False
        Else
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("StOfIncNoteDetails").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("StOfIncNote").SetDataSource(dtblSOINote)
        dtblSOINote.Dispose()
    End Sub
    ''' <summary>
    ''' Binds every AdvTaxDetails column for the assessee and year, and hides the section when there
    ''' are none.
    ''' </summary>
    Private Shared Sub PreviewAdvanceTaxDetails(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportClass)
        StrSql = "SELECT * FROM AdvTaxDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dtblAdvTax As DataTable = GetTable(StrSql)
        If dtblAdvTax.Rows.Count > 0 Then
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("AdvanceTaxDetails").SectionFormat.EnableSuppress = False
        Else
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("AdvanceTaxDetails").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("AdvanceTax").SetDataSource(dtblAdvTax)
        dtblAdvTax.Dispose()
    End Sub
    Private Shared Sub PreviewSATaxDetails(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportClass)
        ' UNION merges three payment tables into one column layout. Columns are renamed to match,
        ' and the third table supplies the literal text 'BankName' as its bank name. UNION also
        ' drops rows that are identical in all seven columns across the tables.
        StrSql = "SELECT AssesseeNo,AY,BankName,BSRCode,DateOfPayment,ChallanSrNo,Amount FROM SATax " & _
                 " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'" & _
                 " UNION SELECT AssesseeNo,AY,BankName,BSRCode,DateOfPayment,ChallanSrNo,Amount FROM TaxPaidbeforeSelfAssessment" & _
                 " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'" & _
                 " UNION Select AssesseeNo,AY,'BankName' as BankName ,BSRCode,paymdate as DateOfPayment, Challanno as ChallanSrNo,Amt as Amount FROM ITRUTaxDetails" & _
                 " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dtblSATax As DataTable = GetTable(StrSql)
        ' The section is hidden only when none of the three tables has a matching row.
        If dtblSATax.Rows.Count > 0 Then
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("SATaxDetails").SectionFormat.EnableSuppress = False
        Else
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("SATaxDetails").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("SATax").SetDataSource(dtblSATax)
        dtblSATax.Dispose()
    End Sub
    Private Shared Sub PreviewTDSDetails(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportClass)
        ' Grouping by deductor name and TAN sums repeated entries from the same deductor into one
        ' row. Only rows marked TDS are included.
        StrSql = "SELECT DeductorName,DeductorTAN, sum(AmountPaid) As AmountPaid, sum(TaxDeducted) as TaxDeducted, sum(AmountClaimed) as AmountClaimed,sum(AmountCarryfd)as AmountCarryfd" & _
                 " FROM TDSDetails" & _
                 " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND TDSTCS = 'TDS' AND AY = '" & strAY & "' group by DeductorName,DeductorTAN"
        Dim dtblTDS As DataTable = GetTable(StrSql)
        If dtblTDS.Rows.Count > 0 Then
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("TDSInformation").SectionFormat.EnableSuppress = False
        Else
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("TDSInformation").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("TDS").SetDataSource(dtblTDS)
        dtblTDS.Dispose()
    End Sub
    ''' <summary>
    ''' Uses the same TDSDetails table with TDSTCS = 'TCS'. It does not sum AmountCarryfd, so the
    ''' TCS subreport has one column fewer than the TDS one.
    ''' </summary>
    Private Shared Sub PreviewTCSDetails(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportClass)
        StrSql = "SELECT DeductorName,DeductorTAN, sum(AmountPaid) As AmountPaid, sum(TaxDeducted) as TaxDeducted, sum(AmountClaimed) as AmountClaimed" & _
                 " FROM TDSDetails" & _
                 " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND TDSTCS = 'TCS' AND AY = '" & strAY & "' group by DeductorName,DeductorTAN"
        Dim dtblTCS As DataTable = GetTable(StrSql)
        If dtblTCS.Rows.Count > 0 Then
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("TCSDetails").SectionFormat.EnableSuppress = False
        Else
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("TCSDetails").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("TCS").SetDataSource(dtblTCS)
        dtblTCS.Dispose()
    End Sub
    ''' <summary>
    ''' Columns are qualified with the table name, but the filter is the same assessee-and-year test
    ''' used elsewhere.
    ''' </summary>
    Private Shared Sub PreviewBusinessIncomeFromFIRM(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportClass)
        StrSql = "SELECT * FROM BussIncomeFromFirm WHERE BussIncomeFromFirm.AssesseeNo = " & intAssesseeNo.ToString & " AND BussIncomeFromFirm.AY = '" & strAY & "'"
        Dim dtblIncFirm As DataTable = GetTable(StrSql)
        If dtblIncFirm.Rows.Count > 0 Then
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("IncomeFromFirm").SectionFormat.EnableSuppress = False
        Else
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("IncomeFromFirm").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("BussIncomeFromFirm").SetDataSource(dtblIncFirm)
        dtblIncFirm.Dispose()
    End Sub
    ''' <summary>
    ''' Loads the current-year set-off rows into the CYLA subreport and shows its section only when
    ''' rows exist.
    ''' </summary>
    Private Shared Sub PreviewCYLADetails(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportClass)
        StrSql = "SELECT * FROM CurrSetOff WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dtblCurrIncome As DataTable = GetTable(StrSql)
        If dtblCurrIncome.Rows.Count > 0 Then
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("CYLADetails").SectionFormat.EnableSuppress = False
        Else
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("CYLADetails").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("CYLA").SetDataSource(dtblCurrIncome)
        dtblCurrIncome.Dispose()
    End Sub
    ''' <summary>
    ''' The section is named UnabsorbedDep and the subreport UnabsorbedDepreciation, so both names
    ''' must exist in the report template or these calls fail.
    ''' </summary>
    Private Shared Sub PreviewUnabsorbedDepreciation(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportClass)
        StrSql = "SELECT * FROM UnabsorbedDepreciation WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dtblUnabsorbed As DataTable = GetTable(StrSql)
        If dtblUnabsorbed.Rows.Count > 0 Then
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("UnabsorbedDep").SectionFormat.EnableSuppress = False
        Else
            CType(Report, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("UnabsorbedDep").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("UnabsorbedDepreciation").SetDataSource(dtblUnabsorbed)
        dtblUnabsorbed.Dispose()
    End Sub

End Class
