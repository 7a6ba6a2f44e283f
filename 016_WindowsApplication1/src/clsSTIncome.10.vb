' Fills sections of a Crystal Reports income statement for the current assessee (intAssesseeNo)
' and assessment year (strAY). Each Preview method runs one query and shows or suppresses a named
' section by whether rows came back. It then hands the same table to a matching subreport.
' MATCDetails and BusinessOtherDetails instead write values into individual report objects through
' SetCrText, taken from a grid on frmTaxDetail or from summed book-account figures. Every method
' builds its query in StrSql before running it, so StrSql only ever holds the most recent query.
Imports Syncfusion
Imports System
Imports System.Data
Imports System.Linq
Imports System.Drawing.Printing
Imports System.Web.Mail
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Linq.Enumerable
Imports System.Data.SqlClient
Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Parsing
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocToPDFConverter

Imports iTextSharp.text
Imports iTextSharp.text.pdf

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Imports Microsoft.Office.Interop
Imports ElvaTec
Imports BriteRex21
Imports WAProAPI

Partial Public Class clsSTIncome

    ''' <summary>
    ''' Copies the credit grid on frmTaxDetail into numbered report objects, one numbered group per
    ''' grid column from column 5 onward.
    ''' </summary>
    Private Shared Sub MATCDetails(ByRef Report As ReportClass)
        Dim i As Short
        Dim k As Short
        ' Column 5 maps to suffix 1, so the loop runs only when the sheet has at least six
        ' non-empty columns. Otherwise nothing is written.
        For i = 5 To frmTaxDetail.sprTaxCredit115JAA_Sheet1.NonEmptyColumnCount - 1
            ' The column header becomes the year caption for that slot, e.g. column 6 sets "AY2".
            SetCrText(Report, "AY" & (i - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Columns(i).Label)
            ' A column is copied only if one of rows 1 to 6 parses to a non-zero number; Val turns
            ' blank or non-numeric text into 0. Row 0 and rows 7 to 9 play no part in this test,
            ' but they are still copied below.
            If (Val(frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(6, i).Value) <> 0) Or (Val(frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(5, i).Value) <> 0) _
            Or (Val(frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(4, i).Value) <> 0) Or (Val(frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(3, i).Value) <> 0) _
            Or (Val(frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(1, i).Value) <> 0) Or (Val(frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(2, i).Value) <> 0) Then
                For k = 1 To 10
                    ' The object name is "txt", then the row number k, then the column slot. For
                    ' column 5, grid rows 0 to 9 go to "txt11" through "txt101". For column 6,
                    ' they go to "txt12" through "txt102".
                    SetCrText(Report, "txt" & k & (i - 4).ToString, frmTaxDetail.sprTaxCredit115JAA_Sheet1.Cells(k - 1, i).Text)
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills the business financial summary and the liability and asset lines. The layout depends
    ''' on the assessment year: from 2018-19 the lines come from BussBSDetails, and before that from
    ''' four fixed book-account fields.
    ''' </summary>
    Private Shared Sub BusinessOtherDetails(ByRef Report As ReportClass)
        Dim cntRow As Short
        ' This is a plain string comparison. It orders years correctly only while strAY keeps the
        ' same "YYYY-YY" shape, e.g. "2017-18" sorts below "2018-19" at the fourth character.
        If strAY >= "2018-19" Then
            ' This aggregate has no GROUP BY, so it returns exactly one row. When nothing matches,
            ' the sums come back NULL rather than no row.
            StrSql = "SELECT sum(TotaLTurnover) as TotaLTurnover, sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' "
            ' The SQL Server and MySQL branches do the same work through different reader types.
            ' Only the reader type and its close differ.
            If blnIsMySql = False Then
                Dim drd As SqlDataReader
                drd = GetReader(StrSql)
                If drd.HasRows = True Then
                    drd.Read()
                    ' A NULL sum turns into an empty string, which Val reads as 0. So an assessee
                    ' with no book data leaves the section untouched.
                    If Val(drd("TotaLTurnover").ToString.Trim()) > 0 Or Val(drd("GrossReceipts").ToString()) > 0 Then
                        ' cntRow acts as a flag here. It starts at 0 and is set to 2 only when
                        ' turnover or receipts are positive, which is what unlocks the
                        ' balance-sheet block below.
                        cntRow = 2
                        Report.ReportDefinition.Sections("FinancialBusiness").SectionFormat.EnableSuppress = False
                        SetCrText(Report, "txtGrossProfit", drd.Item("GrossProfit").ToString.Trim())
                        SetCrText(Report, "txtGrossReceipt", drd.Item("GrossReceipts").ToString.Trim())
                        SetCrText(Report, "txtExpenses", drd.Item("Expences").ToString.Trim())
                        SetCrText(Report, "txtNetProfit", drd.Item("NotMaintained").ToString.Trim())
                    End If
                End If
                drd.Close()
            Else
                Dim Myrdr As MySql.Data.MySqlClient.MySqlDataReader
                Myrdr = GetReaderMysql(StrSql)
                If Myrdr.HasRows = True Then
                    Myrdr.Read()
                    If Val(Myrdr("TotaLTurnover").ToString.Trim()) > 0 Or Val(Myrdr("GrossReceipts").ToString()) > 0 Then
                        cntRow = 2
                        Report.ReportDefinition.Sections("FinancialBusiness").SectionFormat.EnableSuppress = False
                        SetCrText(Report, "txtGrossProfit", Myrdr.Item("GrossProfit").ToString.Trim())
                        SetCrText(Report, "txtGrossReceipt", Myrdr.Item("GrossReceipts").ToString.Trim())
                        SetCrText(Report, "txtExpenses", Myrdr.Item("Expences").ToString.Trim())
                        SetCrText(Report, "txtNetProfit", Myrdr.Item("NotMaintained").ToString.Trim())
                    End If
                End If
                Myrdr.Close()
            End If

            ' The section is only ever unsuppressed in this method, never suppressed. When the
            ' test fails, it keeps whatever state it already had.
            If cntRow = 2 Then
                Report.ReportDefinition.Sections("FinancialBusiness").SectionFormat.EnableSuppress = False
                Dim dtstemp2 As DataTable
                Dim iCount As Short
                Dim jCount As Short
                ' The query groups by SrNo as well as the descriptions, so each serial number
                ' yields its own row, ordered by SrNo.
                StrSql = "Select LiaDescriptions,sum(LiaAmount) as LiaAmount,AssDescriptions,sum(AssAmount) as AssAmount  from BussBSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'group by LiaDescriptions,AssDescriptions,SrNo order by SrNo "
                dtstemp2 = GetTable(StrSql)
                iCount = 1
                jCount = 1
                ' cntRow is reused as the row index. Its flag value is no longer needed at this
                ' point.
                For cntRow = 0 To dtstemp2.Rows.Count - 1
                    ' Liabilities and assets keep separate counters, so zero amounts leave no
                    ' gaps. For example, row 0 with a liability of 500 and asset 0, then row 1
                    ' with liability 0 and asset 300, fill txtD11/txtA11 from row 0 and
                    ' txtD21/txtA21 from row 1.
                    If Val(dtstemp2.Rows(cntRow)("LiaAmount").ToString()) <> 0 Then
                        SetCrText(Report, "txtD1" & iCount.ToString, dtstemp2.Rows(cntRow)("LiaDescriptions").ToString())
                        SetCrText(Report, "txtA1" & iCount.ToString, dtstemp2.Rows(cntRow)("LiaAmount").ToString())
                        iCount = iCount + 1
                    End If
                    If Val(dtstemp2.Rows(cntRow)("AssAmount").ToString()) <> 0 Then
                        SetCrText(Report, "txtD2" & jCount.ToString, dtstemp2.Rows(cntRow)("AssDescriptions").ToString())
                        SetCrText(Report, "txtA2" & jCount.ToString, dtstemp2.Rows(cntRow)("AssAmount").ToString())
                        jCount = jCount + 1
                    End If
                Next
                dtstemp2.Dispose()
            End If
        Else
            ' Years before 2018-19 have no balance-sheet table. Debtors, creditors, stock and cash
            ' are summed straight from BookAccountDetails instead.
            StrSql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained,sum(SundryDebtors)as SundryDebtors,sum(SundryCreditors)as SundryCreditors,sum(StockInTrade)as StockInTrade,sum(CashBalance)as CashBalance FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' "
            If blnIsMySql = False Then
                Dim drd As SqlDataReader
                drd = GetReader(StrSql)
                If drd.HasRows = True Then
                    drd.Read()
                    ' This branch tests gross profit and sundry debtors, not turnover and receipts
                    ' as in the newer layout.
                    If Val(drd.Item("GrossProfit").ToString.Trim()) > 0 Or Val(drd.Item("SundryDebtors").ToString.Trim()) > 0 Then
                        Report.ReportDefinition.Sections("FinancialBusiness").SectionFormat.EnableSuppress = False
                        SetCrText(Report, "txtGrossProfit", drd.Item("GrossProfit").ToString.Trim())
                        SetCrText(Report, "txtGrossReceipt", drd.Item("GrossReceipts").ToString.Trim())
                        SetCrText(Report, "txtExpenses", drd.Item("Expences").ToString.Trim())
                        SetCrText(Report, "txtNetProfit", drd.Item("NotMaintained").ToString.Trim())
                        ' The four balance lines get fixed captions in slots 1 to 4 of the
                        ' liability column, whatever the amounts are.
                        SetCrText(Report, "txtD11", "Sundry Debtors")
                        SetCrText(Report, "txtA11", drd.Item("SundryDebtors").ToString.Trim())
                        SetCrText(Report, "txtD12", "Sundry Creditors")
                        SetCrText(Report, "txtA12", drd.Item("SundryCreditors").ToString.Trim())
                        SetCrText(Report, "txtD13", "Stock in Trade")
                        SetCrText(Report, "txtA13", drd.Item("StockInTrade").ToString.Trim())
                        SetCrText(Report, "txtD14", "Cash Balance")
                        SetCrText(Report, "txtA14", drd.Item("CashBalance").ToString.Trim())
                    End If
                End If
                drd.Close()
            Else
                Dim MyRdr As MySql.Data.MySqlClient.MySqlDataReader
                MyRdr = GetReaderMysql(StrSql)
                If MyRdr.HasRows = True Then
                    MyRdr.Read()
                    If Val(MyRdr.Item("GrossProfit").ToString.Trim()) > 0 Or Val(MyRdr.Item("SundryDebtors").ToString.Trim()) > 0 Then
                        Report.ReportDefinition.Sections("FinancialBusiness").SectionFormat.EnableSuppress = False
                        SetCrText(Report, "txtGrossProfit", MyRdr.Item("GrossProfit").ToString.Trim())
                        SetCrText(Report, "txtGrossReceipt", MyRdr.Item("GrossReceipts").ToString.Trim())
                        SetCrText(Report, "txtExpenses", MyRdr.Item("Expences").ToString.Trim())
                        SetCrText(Report, "txtNetProfit", MyRdr.Item("NotMaintained").ToString.Trim())
                        SetCrText(Report, "txtD11", "Sundry Debtors")
                        SetCrText(Report, "txtA11", MyRdr.Item("SundryDebtors").ToString.Trim())
                        SetCrText(Report, "txtD12", "Sundry Creditors")
                        SetCrText(Report, "txtA12", MyRdr.Item("SundryCreditors").ToString.Trim())
                        SetCrText(Report, "txtD13", "Stock in Trade")
                        SetCrText(Report, "txtA13", MyRdr.Item("StockInTrade").ToString.Trim())
                        SetCrText(Report, "txtD14", "Cash Balance")
                        SetCrText(Report, "txtA14", MyRdr.Item("CashBalance").ToString.Trim())
                    End If
                End If
                MyRdr.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the interest details section only when Interest234B has rows for this assessee and
    ''' year.
    ''' </summary>
    Private Shared Sub PreviewInterest234Details(ByRef Report As ReportClass)
        StrSql = "SELECT * FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim DtInt234 As DataTable
        DtInt234 = GetTable(StrSql)
        If DtInt234.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("InterestDetails").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("InterestDetails").SectionFormat.EnableSuppress = True
        End If
        ' This reaches the subreport through the Subreports collection, where the other methods
        ' use OpenSubreport. The data source is set even when the table is empty.
        Report.Subreports("Int234BDetails").SetDataSource(DtInt234)
        DtInt234.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the bank list for the bank subreport. It can optionally append Schedule B bank
    ''' entries to it.
    ''' </summary>
    Private Shared Sub PreviewBankDetails(ByRef Report As ReportClass)
        ' Bank rows are filtered by assessee only, not by assessment year.
        StrSql = "SELECT * FROM Bank WHERE AssesseeNo = " & intAssesseeNo.ToString
        Dim DtBankDetails As DataTable
        Dim ShowAllBank As Boolean = False
        DtBankDetails = GetTable(StrSql)
        ' ShowAllBank stays False unless dtOption has a row keyed 'ShowAllBank'. Only the first
        ' such row's KeyValue is checked.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'ShowAllBank'").Length > 0 Then
                If dtOption.Select("KeyName = 'ShowAllBank'")(0).Item("KeyValue") = True Then
                    ShowAllBank = True
                End If
            End If
        End If
        ' Schedule B rows are added as new rows of the Bank table itself, so both sources feed the
        ' same subreport.
        If ShowAllBank = True Then
            Dim dtstemp As New DataTable
            Dim dtr As DataRow
            Dim iCount As Integer
            StrSql = "Select * from SchBBank Where AssesseeNo=" & intAssesseeNo.ToString
            dtstemp = GetTable(StrSql)
            For iCount = 0 To dtstemp.Rows.Count - 1
                dtr = DtBankDetails.NewRow()
                dtr("BankName") = dtstemp.Rows(iCount)("BankName").ToString()
                dtr("AccountNumber") = dtstemp.Rows(iCount)("AccountNumber").ToString()
                ' Column names differ between the two tables. IFSC goes into IFSCCode, and
                ' BalanceAmount is placed in the AccountType column.
                dtr("IFSCCode") = dtstemp.Rows(iCount)("IFSC").ToString()
                dtr("AccountType") = dtstemp.Rows(iCount)("BalanceAmount").ToString()
                DtBankDetails.Rows.Add(dtr)
            Next
        End If
        ' Unlike the other sections, no section is suppressed here. The subreport receives the
        ' table whether or not it has rows.
        Report.OpenSubreport("BankDetails").SetDataSource(DtBankDetails)
        DtBankDetails.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the notes section only when Remarks holds a row for this assessee and year, and passes
    ''' the Notes column to the subreport.
    ''' </summary>
    Private Shared Sub PreviewStOfIncNoteDetails(ByRef Report As ReportClass)
        StrSql = "SELECT Notes FROM Remarks WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim DtStNote As DataTable
        DtStNote = GetTable(StrSql)
        If DtStNote.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("StOfIncNoteDetails").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("StOfIncNoteDetails").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport(("StOfIncNote")).SetDataSource(DtStNote)
        DtStNote.Dispose()
    End Sub

    ''' <summary>
    ''' Advance tax payments drive both the section's visibility and the AdvanceTax subreport.
    ''' </summary>
    Private Shared Sub PreviewAdvanceTaxDetails(ByRef Report As ReportClass)
        StrSql = "SELECT * FROM AdvTaxDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim DtAdvanceTax As DataTable
        DtAdvanceTax = GetTable(StrSql)
        If DtAdvanceTax.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("AdvanceTaxDetails").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("AdvanceTaxDetails").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("AdvanceTax").SetDataSource(DtAdvanceTax)
        DtAdvanceTax.Dispose()
    End Sub

    ''' <summary>
    ''' Merges tax payments from three tables into one list for the SATax subreport.
    ''' </summary>
    Private Shared Sub PreviewSATaxDetails(ByRef Report As ReportClass)
        ' UNION drops duplicate rows, so a payment recorded identically in two of these tables is
        ' listed once. ITRUTaxDetails rows get the literal text 'BankName' as their bank, and
        ' their columns are renamed to match the other two selects.
        StrSql = "SELECT AssesseeNo,AY,BankName,BSRCode,DateOfPayment,ChallanSrNo,Amount FROM SATax " & _
                 " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'" & _
                 " UNION SELECT AssesseeNo,AY,BankName,BSRCode,DateOfPayment,ChallanSrNo,Amount FROM TaxPaidbeforeSelfAssessment" & _
                 " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'" & _
                 " UNION Select AssesseeNo,AY,'BankName' as BankName ,BSRCode,paymdate as DateOfPayment, Challanno as ChallanSrNo,Amt as Amount FROM ITRUTaxDetails" & _
                 " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim DtSATax As DataTable
        DtSATax = GetTable(StrSql)
        If DtSATax.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("SATaxDetails").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("SATaxDetails").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("SATax").SetDataSource(DtSATax)
        DtSATax.Dispose()
    End Sub

    Private Shared Sub PreviewTDSDetails(ByRef Report As ReportClass)
        ' Totals are grouped per deductor name and TAN, so several entries from one deductor print
        ' as a single line. Only rows flagged 'TDS' are included.
        StrSql = "SELECT DeductorName,DeductorTAN, sum(AmountPaid) As AmountPaid, sum(TaxDeducted) as TaxDeducted, sum(AmountClaimed) as AmountClaimed,sum(AmountCarryfd)as AmountCarryfd" & _
                 " FROM TDSDetails" & _
                 " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND TDSTCS = 'TDS' AND AY = '" & strAY & "'" & _
                 " group by DeductorName,DeductorTAN"
        Dim DtTDSDetails As DataTable
        DtTDSDetails = GetTable(StrSql)
        If DtTDSDetails.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("TDSInformation").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("TDSInformation").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("TDS").SetDataSource(DtTDSDetails)
        DtTDSDetails.Dispose()

    End Sub

    ''' <summary>
    ''' This mirrors the TDS query for rows flagged 'TCS', but without the carried-forward total.
    ''' </summary>
    Private Shared Sub PreviewTCSDetails(ByRef Report As ReportClass)
        StrSql = "SELECT DeductorName,DeductorTAN, sum(AmountPaid) As AmountPaid, sum(TaxDeducted) as TaxDeducted, sum(AmountClaimed) as AmountClaimed" & _
       " FROM TDSDetails" & _
       " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND TDSTCS = 'TCS' AND AY = '" & strAY & "'" & _
       " group by DeductorName,DeductorTAN"
        Dim DtTCSDetails As DataTable
        DtTCSDetails = GetTable(StrSql)
        If DtTCSDetails.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("TCSDetails").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("TCSDetails").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("TCS").SetDataSource(DtTCSDetails)
        DtTCSDetails.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the income-from-firm section only when BussIncomeFromFirm has rows for this assessee
    ''' and year.
    ''' </summary>
    Private Shared Sub PreviewBusinessIncomeFromFIRM(ByRef Report As ReportClass)
        StrSql = "SELECT * FROM BussIncomeFromFirm WHERE BussIncomeFromFirm.AssesseeNo = " & intAssesseeNo.ToString & " AND BussIncomeFromFirm.AY = '" & strAY & "'"
        Dim DtBussIncomeFromFirm As DataTable
        DtBussIncomeFromFirm = GetTable(StrSql)
        If DtBussIncomeFromFirm.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("IncomeFromFirm").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("IncomeFromFirm").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("BussIncomeFromFirm").SetDataSource(DtBussIncomeFromFirm)
        DtBussIncomeFromFirm.Dispose()
    End Sub

    ''' <summary>
    ''' Current-year set-off rows decide whether the CYLA section shows, and they feed its
    ''' subreport.
    ''' </summary>
    Private Shared Sub PreviewCYLADetails(ByRef Report As ReportClass)
        StrSql = "SELECT * FROM CurrSetOff WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim DtCYLA As DataTable
        DtCYLA = GetTable(StrSql)
        If DtCYLA.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("CYLADetails").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("CYLADetails").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("CYLA").SetDataSource(DtCYLA)
        DtCYLA.Dispose()

    End Sub

    ''' <summary>
    ''' Unabsorbed depreciation rows decide whether that section shows, and they feed its subreport.
    ''' As elsewhere, the table is passed even when it is empty.
    ''' </summary>
    Private Shared Sub PreviewUnabsorbedDepreciation(ByRef Report As ReportClass)
        StrSql = "SELECT * FROM UnabsorbedDepreciation WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim DtUnabsorbedDepreciation As DataTable
        DtUnabsorbedDepreciation = GetTable(StrSql)
        If DtUnabsorbedDepreciation.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("UnabsorbedDep").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("UnabsorbedDep").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("UnabsorbedDepreciation").SetDataSource(DtUnabsorbedDepreciation)
        DtUnabsorbedDepreciation.Dispose()
    End Sub
End Class
