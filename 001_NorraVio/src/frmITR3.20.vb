' Fills the balance-sheet grid on the ITR form from two database tables for the current assessee.
' A first query sums itemised rows from BussBSDetails for the assessment year (strAY) into four
' summary rows: 82 for debtors, 83 for creditors, 84 for inventories and 85 for cash. A second
' pass copies summed FinBSIndOrHUF figures for the financial year (strFY) into their own rows, all
' in column 6. It then adds that table's totals onto those same four rows, so each one holds the
' combined amount from both tables. It relies on the form-level fields strsql, intAssesseeNo,
' strAY and strFY, and on the shared Connect helper for queries.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports ElvaTec
Imports NorraVio.TPITRMod1
Imports System.Drawing.Printing
Imports System.Windows.Forms.SendKeys
Imports System.Data.SqlClient
Imports System.Data
Imports System.Math
Imports System.Object

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.CellType.CalendarCellType
Imports FarPoint.Win.Spread.CellText
Imports FarPoint.Win.Spread.SuperEditCellTypeBase
Imports FarPoint.Win.Spread.CellType.MaskCellType
Imports FarPoint.Win.Spread.CellType.CheckBoxCellType
Imports FarPoint.Win.Spread.CellType.ComboBoxCellType
Imports FarPoint.Win.Spread.CellType.EnhancedComboBoxCellType
Imports FarPoint.Win.Spread.CellType.NumberCellType
Imports FarPoint.Win.Spread.CellType.CurrencyCellType
Imports FarPoint.Win.Spread.CellType.DateTimeCellType
Imports FarPoint.Win.Spread.CellType.TimeCellType
Imports FarPoint.Win.Spread.CellType.TextCellType
Imports FarPoint.Win.Spread.CellType.PercentCellType
Imports FarPoint.Win.Spread.CellType.GridCellType
Imports FarPoint.Win.Spread.CellType.EnhancedTextCellType
Imports FarPoint.Win.Spread.CellText.TextCellText
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows 82 to 85 are zeroed first because both passes only add to them; without the reset, a
    ''' second call would double the previous totals. Every other target row is overwritten, not
    ''' accumulated, so it keeps its old value only when no FinBSIndOrHUF record exists for the
    ''' year.
    ''' </summary>
    Private Sub FillScheduleBS()
        'Fill Dynamic Liability Details from BussBSDetails table
        'FOR LIABILITY RECORD
        sprBalanceSheet_Sheet1.Cells(82, 6).Value = 0
        sprBalanceSheet_Sheet1.Cells(83, 6).Value = 0
        sprBalanceSheet_Sheet1.Cells(84, 6).Value = 0
        sprBalanceSheet_Sheet1.Cells(85, 6).Value = 0

        ' Single quotes in the year are doubled so the value stays inside the SQL string literal.
        ' The assessee number is inserted unquoted as a numeric literal.
        strsql = "select * from BussBSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "'"
        Dim icols As Integer
        Dim dt As DataTable = Connect.GetTable(strsql)
        Dim icnt As Short
        ' Each detail row is tested against both the liability and the asset description in two
        ' separate Select blocks. A single row can therefore add to a liability total and an asset
        ' total at once. Descriptions must match the literals exactly, including case and hyphens;
        ' any other text is ignored.
        For icnt = 0 To dt.Rows.Count - 1
            Select Case dt.Rows(icnt).Item("LiaDescriptions").ToString
                Case "Sundry Creditors"
                    ' Val turns the cell's current value and the row amount into Doubles, so a
                    ' non-numeric amount counts as 0. For example, two Sundry Creditors rows of
                    ' 1000 and 250 leave cell (83, 6) at 1250.
                    sprBalanceSheet_Sheet1.Cells(83, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(83, 6).Value) + Val(dt.Rows(icnt).Item("LiaAmount").ToString)
            End Select
            ' Inventories and Cash-in-Hand come only from the asset description, mirroring how
            ' creditors come only from the liability side.
            Select Case dt.Rows(icnt).Item("AssDescriptions").ToString
                Case "Sundry Debtors"
                    sprBalanceSheet_Sheet1.Cells(82, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(82, 6).Value) + Val(dt.Rows(icnt).Item("AssAmount").ToString)
                Case "Inventories"
                    sprBalanceSheet_Sheet1.Cells(84, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(84, 6).Value) + Val(dt.Rows(icnt).Item("AssAmount").ToString)
                Case "Cash-in-Hand"
                    sprBalanceSheet_Sheet1.Cells(85, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(85, 6).Value) + Val(dt.Rows(icnt).Item("AssAmount").ToString)
            End Select
        Next icnt

        ' Only this first query checks whether any balance-sheet record exists for the financial
        ' year. Note that this table is keyed by FY, while the detail table above is keyed by AY.
        strsql = "SELECT * FROM FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY, "'", "''") & "'"
        ' The detail rows are discarded here, and the variable is then reused for the existence
        ' check.
        dt.Clear()
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        ' The check is needed because an aggregate SUM without GROUP BY always returns one row,
        ' even when nothing matches. Skipping the second query when no records exist leaves the
        ' grid with only the first pass's totals, instead of blank cells.
        If dt.Rows.Count > 0 Then
            ' Summing every column merges several records for the same assessee and year into one
            ' set of figures. A column whose values are all null sums to null, so its cell text
            ' comes out blank.
            strsql = "select sum(PropritorCapital)as PropritorCapital,sum(RevaluationReserve) as RevaluationReserve, sum(CapitalReserve) as CapitalReserve,sum(StatutaryReserve) as StatutaryReserve,sum(AnyOtherReserve) as AnyOtherReserve,sum(ForeginCurrencyLoan) as ForeginCurrencyLoan,sum(SecLoanFromBank) as SecLoanFromBank, sum(SecLoanFromOther) as SecLoanFromOther,sum(UnSecLoanFromBank) as UnSecLoanFromBank,sum(UnSecLoanFromOther) as UnSecLoanFromOther,sum(DeferredtaxLiability) as DeferredtaxLiability,sum(GrossBlock) as GrossBlock,sum(Depriciation) as Depriciation,sum(CapitalWorkInProgress) as CapitalWorkInProgress,sum(QuotedGovtOthSecurities) as QuotedGovtOthSecurities,sum(UnquotedGovtOthSecurities) as UnquotedGovtOthSecurities,sum(EquityShare) as EquityShare,sum(PreferenceShare) as PreferenceShare, sum(Debenture) as Debenture,sum(PackagingMaterial) as PackagingMaterial,sum(RawMaterial) as RawMaterial,sum(StockInProcess) as StockInProcess,sum(FinishedGood) as FinishedGood,sum(SundryDebtors) as SundryDebtors,sum(CashInHand) as CashInHand,sum(BalanceWithBank) as BalanceWithBank,sum(OtherCurrentAsset) as OtherCurrentAsset,sum(AdvanceRecoverable) as AdvanceRecoverable,sum(Deposits) as Deposits,sum(BalanceWithTaxAuthorities) as BalanceWithTaxAuthorities,sum(SundryCreditors) as SundryCreditors,sum(LiabilityForLeasedAsset) as LiabilityForLeasedAsset,sum(InterestAccured) as InterestAccured,sum(InterestAccuredDueOnLoan) as InterestAccuredDueOnLoan,sum(ProvisionForIT) as ProvisionForIT,sum(ProvisionForFBT) as ProvisionForFBT,sum(ProvisionForWT) as ProvisionForWT,sum(ProvisionForLeaveEncashment) as ProvisionForLeaveEncashment,sum(OtherProvision) as OtherProvision,sum(MiscExpend) as MiscExpend,sum(DeferredTaxAsset) as DeferredTaxAsset,sum(PLAccount) as PLAccount,sum(AmtTotalSundryDebtors) as AmtTotalSundryDebtors,sum(AmtTotalSundryCreaditors) as AmtTotalSundryCreaditors,sum(AmtTotalStockInTrade) as AmtTotalStockInTrade,sum(AmtCashBalance) as AmtCashBalance from FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY, "'", "''") & "'"
            dt = Connect.GetTable(strsql)
            If dt.Rows.Count > 0 Then
                ' Column 6 is the same amount column the first pass used, which lets rows 82 to 85
                ' below add onto those totals.
                icols = 6
                Dim nrow As Integer
                ' The aggregate returns a single row, so this loop body runs once in practice.
                For nrow = 0 To dt.Rows.Count - 1
                    ' Row numbers are fixed positions in the balance-sheet layout. The gaps
                    ' between them, such as 2 and 7 to 10, are rows this method leaves untouched.
                    sprBalanceSheet_Sheet1.Cells(1, icols).Text = dt.Rows(nrow)("PropritorCapital").ToString
                    sprBalanceSheet_Sheet1.Cells(3, icols).Text = dt.Rows(nrow)("RevaluationReserve").ToString
                    sprBalanceSheet_Sheet1.Cells(4, icols).Text = dt.Rows(nrow)("CapitalReserve").ToString
                    sprBalanceSheet_Sheet1.Cells(5, icols).Text = dt.Rows(nrow)("StatutaryReserve").ToString
                    sprBalanceSheet_Sheet1.Cells(6, icols).Text = dt.Rows(nrow)("AnyOtherReserve").ToString
                    sprBalanceSheet_Sheet1.Cells(11, icols).Text = dt.Rows(nrow)("ForeginCurrencyLoan").ToString

                    sprBalanceSheet_Sheet1.Cells(13, icols).Text = dt.Rows(nrow)("SecLoanFromBank").ToString
                    sprBalanceSheet_Sheet1.Cells(14, icols).Text = dt.Rows(nrow)("SecLoanFromOther").ToString
                    sprBalanceSheet_Sheet1.Cells(18, icols).Text = dt.Rows(nrow)("UnSecLoanFromBank").ToString
                    sprBalanceSheet_Sheet1.Cells(19, icols).Text = dt.Rows(nrow)("UnSecLoanFromOther").ToString
                    sprBalanceSheet_Sheet1.Cells(22, icols).Text = dt.Rows(nrow)("DeferredtaxLiability").ToString
                    sprBalanceSheet_Sheet1.Cells(25, icols).Text = dt.Rows(nrow)("GrossBlock").ToString
                    sprBalanceSheet_Sheet1.Cells(26, icols).Text = dt.Rows(nrow)("Depriciation").ToString
                    sprBalanceSheet_Sheet1.Cells(28, icols).Text = dt.Rows(nrow)("CapitalWorkInProgress").ToString()
                    sprBalanceSheet_Sheet1.Cells(32, icols).Text = dt.Rows(nrow)("QuotedGovtOthSecurities").ToString()
                    sprBalanceSheet_Sheet1.Cells(33, icols).Text = dt.Rows(nrow)("UnquotedGovtOthSecurities").ToString()
                    sprBalanceSheet_Sheet1.Cells(36, icols).Text = dt.Rows(nrow)("EquityShare").ToString()
                    sprBalanceSheet_Sheet1.Cells(37, icols).Text = dt.Rows(nrow)("PreferenceShare").ToString()
                    sprBalanceSheet_Sheet1.Cells(38, icols).Text = dt.Rows(nrow)("Debenture").ToString()
                    sprBalanceSheet_Sheet1.Cells(44, icols).Text = dt.Rows(nrow)("PackagingMaterial").ToString()
                    sprBalanceSheet_Sheet1.Cells(45, icols).Text = dt.Rows(nrow)("RawMaterial").ToString()
                    sprBalanceSheet_Sheet1.Cells(46, icols).Text = dt.Rows(nrow)("StockInProcess").ToString()
                    sprBalanceSheet_Sheet1.Cells(47, icols).Text = dt.Rows(nrow)("FinishedGood").ToString()
                    sprBalanceSheet_Sheet1.Cells(49, icols).Text = dt.Rows(nrow)("SundryDebtors").ToString
                    sprBalanceSheet_Sheet1.Cells(51, icols).Text = dt.Rows(nrow)("CashInHand").ToString()
                    sprBalanceSheet_Sheet1.Cells(52, icols).Text = dt.Rows(nrow)("BalanceWithBank").ToString
                    sprBalanceSheet_Sheet1.Cells(54, icols).Text = dt.Rows(nrow)("OtherCurrentAsset").ToString
                    sprBalanceSheet_Sheet1.Cells(57, icols).Text = dt.Rows(nrow)("AdvanceRecoverable").ToString
                    sprBalanceSheet_Sheet1.Cells(58, icols).Text = dt.Rows(nrow)("Deposits").ToString
                    sprBalanceSheet_Sheet1.Cells(59, icols).Text = dt.Rows(nrow)("BalanceWithTaxAuthorities").ToString
                    sprBalanceSheet_Sheet1.Cells(64, icols).Text = dt.Rows(nrow)("SundryCreditors").ToString
                    sprBalanceSheet_Sheet1.Cells(65, icols).Text = dt.Rows(nrow)("LiabilityForLeasedAsset").ToString
                    sprBalanceSheet_Sheet1.Cells(66, icols).Text = dt.Rows(nrow)("InterestAccured").ToString
                    sprBalanceSheet_Sheet1.Cells(67, icols).Text = dt.Rows(nrow)("InterestAccuredDueOnLoan").ToString
                    sprBalanceSheet_Sheet1.Cells(70, icols).Text = dt.Rows(nrow)("ProvisionForIT").ToString
                    sprBalanceSheet_Sheet1.Cells(71, icols).Text = dt.Rows(nrow)("ProvisionForLeaveEncashment").ToString
                    sprBalanceSheet_Sheet1.Cells(72, icols).Text = dt.Rows(nrow)("OtherProvision").ToString
                    sprBalanceSheet_Sheet1.Cells(76, icols).Text = dt.Rows(nrow)("MiscExpend").ToString
                    sprBalanceSheet_Sheet1.Cells(77, icols).Text = dt.Rows(nrow)("DeferredTaxAsset").ToString
                    sprBalanceSheet_Sheet1.Cells(78, icols).Text = dt.Rows(nrow)("PLAccount").ToString
                    ' Each of these four rows keeps the first pass's sum and adds this table's
                    ' total. For example, debtor details of 1500 plus AmtTotalSundryDebtors of 200
                    ' give 1700. The Double result is stored as text through the implicit
                    ' conversion that Option Strict Off allows.
                    sprBalanceSheet_Sheet1.Cells(82, icols).Text = Val(sprBalanceSheet_Sheet1.Cells(82, icols).Value) + Val(dt.Rows(nrow)("AmtTotalSundryDebtors").ToString)
                    sprBalanceSheet_Sheet1.Cells(83, icols).Text = Val(sprBalanceSheet_Sheet1.Cells(83, icols).Value) + Val(dt.Rows(nrow)("AmtTotalSundryCreaditors").ToString)
                    sprBalanceSheet_Sheet1.Cells(84, icols).Text = Val(sprBalanceSheet_Sheet1.Cells(84, icols).Value) + Val(dt.Rows(nrow)("AmtTotalStockInTrade").ToString)
                    ' After this row, all four summary cells hold combined totals from both
                    ' tables.
                    sprBalanceSheet_Sheet1.Cells(85, icols).Text = Val(sprBalanceSheet_Sheet1.Cells(85, icols).Value) + Val(dt.Rows(nrow)("AmtCashBalance").ToString)
                Next nrow
            End If
        End If
    End Sub

End Class
