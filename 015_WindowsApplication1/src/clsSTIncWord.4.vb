' Fills Word report tables with profit-and-loss and balance-sheet figures for a business whose
' books are not maintained, and chooses the caption for the net profit or loss row of the
' computation table. BusinessNotMaintainedDetails finds its two tables by name in
' STTableCollection. It sums figures through a SQL Server or MySQL reader, picked by blnIsMySql,
' and appends rows with AddRowWithData before removing each table's original first row.
' ReportAddNetProfitLossRows looks up the multi-business flag and a customized business title,
' then builds the caption from assessee status, the sign of NetProfitLoss and BookOfAccount. Both
' methods overwrite the shared StrSql and read shared fields such as intAssesseeNo and strAY, so
' StrSql holds the last query run.
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf
Imports System.Data.OleDb
Imports BriteRex

Partial Public Class clsSTIncWord
    ''' <summary>
    ''' Writes the books-not-maintained profit-and-loss block and, when applicable, the
    ''' balance-sheet block into the first section's tables. Assessment years from 2018-19 onward
    ''' take the balance sheet from BussBSDetails line items. Earlier years take four fixed
    ''' balance-sheet figures from the same BookAccountDetails row as the profit-and-loss figures.
    ''' </summary>
    Private Shared Sub BusinessNotMaintainedDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim PlTable As IWTable
        ' The table index is the position of the name in STTableCollection, so that list must hold
        ' "PLAccountNotMaintain" at the same position as the matching table in the document's
        ' first section.
        PlTable = document.Sections(0).Tables(STTableCollection.IndexOf("PLAccountNotMaintain"))

        Dim BsTable As IWTable
        BsTable = document.Sections(0).Tables(STTableCollection.IndexOf("BalanceSheetNotMaintain"))

        ' rInt becomes 2 only when profit-and-loss rows were written in the 2018-19-onward branch,
        ' and that value alone opens the balance-sheet query further down.
        Dim rInt As Short
        Dim aInt As Short

        ' Assessment years are compared as text. With the same "YYYY-YY" shape, "2019-20" sorts
        ' after "2018-19" and takes this branch, while "2017-18" takes the Else branch.
        If strAY >= "2018-19" Then
            ' SUM without GROUP BY folds every BookAccountDetails row for the assessee and year
            ' into one row. Single quotes in strAY are doubled so the year stays inside its
            ' literal.
            StrSql = "SELECT sum(TotaLTurnover) as TotaLTurnover, sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "' "
            If blnIsMySql = False Then
                Dim DrBS As SqlClient.SqlDataReader
                DrBS = GetReader(StrSql)
                ' An aggregate query still returns one row when nothing matches, with NULL sums;
                ' those become empty strings through ToString, and Val turns them into 0.
                If DrBS.HasRows = True Then
                    DrBS.Read()
                    ' Rows are written only when turnover or gross receipts is positive. If both
                    ' sum to 0 or are NULL, the table just loses its first row.
                    If Val(DrBS.Item("TotaLTurnover").ToString.Trim) > 0 Or Val(DrBS.Item("GrossReceipts").ToString) > 0 Then
                        ' The heading row differs from the data rows that follow only in its
                        ' seventeenth Boolean flag being True.
                        AddRowWithData(PlTable, "P/L Account (Books Not-Maintained)", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                        rInt = 2
                        AddRowWithData(PlTable, "Gross Profit", DrBS.Item("GrossProfit").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(PlTable, "Gross Receipt", DrBS.Item("GrossReceipts").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(PlTable, "Expenses", DrBS.Item("Expences").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(PlTable, "Net Profit", DrBS.Item("NotMaintained").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        ' The table's original first row is removed only after the new rows are
                        ' appended, leaving just the appended rows. If the reader has no rows at
                        ' all, no row is removed.
                        PlTable.Rows.RemoveAt(0)
                    Else
                        PlTable.Rows.RemoveAt(0)
                    End If
                End If
                ' The reader is closed on every path, including when it had no rows.
                DrBS.Close()

            Else
                ' Same logic as the SQL Server branch above, read through the MySQL reader
                ' returned by GetReaderMysql.
                Dim myReader As MySql.Data.MySqlClient.MySqlDataReader
                myReader = GetReaderMysql(StrSql)
                If myReader.HasRows = True Then
                    myReader.Read()
                    If Val(myReader.Item("TotaLTurnover").ToString.Trim) > 0 Or Val(myReader.Item("GrossReceipts").ToString) > 0 Then
                        AddRowWithData(PlTable, "P/L Account (Books Not-Maintained)", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                        rInt = 2
                        AddRowWithData(PlTable, "Gross Profit", myReader.Item("GrossProfit").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(PlTable, "Gross Receipt", myReader.Item("GrossReceipts").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(PlTable, "Expenses", myReader.Item("Expences").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(PlTable, "Net Profit", myReader.Item("NotMaintained").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        PlTable.Rows.RemoveAt(0)
                    Else
                        PlTable.Rows.RemoveAt(0)
                    End If
                End If
                myReader.Close()
            End If
            ' The balance sheet is written only when the profit-and-loss block was written.
            ' Otherwise its table just loses its first row.
            If rInt = 2 Then
                ' Grouping by both descriptions and SrNo, and ordering by SrNo, keeps the entry
                ' order. Each result row carries one liability line and one asset line side by
                ' side, summed within that group.
                StrSql = "Select LiaDescriptions,sum(LiaAmount) as LiaAmount,AssDescriptions,sum(AssAmount) as AssAmount  from BussBSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "'group by LiaDescriptions,AssDescriptions,SrNo order by SrNo "
                Dim dt As DataTable
                dt = GetTable(StrSql)
                ' Unlike the profit-and-loss heading, this balance-sheet heading is added before
                ' the data is checked. It therefore appears even when every amount turns out to be
                ' zero.
                AddRowWithData(BsTable, "Balance Sheet (Books Not-Maintained)", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                Dim TotalLiA, TotalAss As Double
                Dim aIndx As Short
                ' The first pass writes only liabilities and skips zero amounts. For example,
                ' amounts 500, 0 and 250 give two rows and a total of 750.
                For aIndx = 0 To dt.Rows.Count - 1
                    If Val(dt.Rows(aIndx).Item("LiaAmount").ToString) = 0 Then GoTo SkipLia
                    AddRowWithData(BsTable, dt.Rows(aIndx).Item("LiaDescriptions").ToString, dt.Rows(aIndx).Item("LiaAmount").ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    TotalLiA = TotalLiA + Val(dt.Rows(aIndx).Item("LiaAmount").ToString)
' This label acts as a continue for the liability loop, so a zero amount neither prints nor adds
' to the total.
SkipLia:
                Next
                ' The liabilities total row is written after all liability lines and before any
                ' asset line. It sets the third and thirteenth flags, like the assets total row
                ' below.
                AddRowWithData(BsTable, "Total capital and liabilities", TotalLiA.ToString, "", "", False, False, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False)

                ' The second pass over the same rows writes the asset side with the same
                ' zero-skipping and totalling rule.
                For aIndx = 0 To dt.Rows.Count - 1
                    If Val(dt.Rows(aIndx).Item("AssAmount").ToString) = 0 Then GoTo SkipAS
                    AddRowWithData(BsTable, dt.Rows(aIndx).Item("AssDescriptions").ToString, dt.Rows(aIndx).Item("AssAmount").ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    TotalAss = TotalAss + Val(dt.Rows(aIndx).Item("AssAmount").ToString)
SkipAS:
                Next
                AddRowWithData(BsTable, "Total assets", TotalAss.ToString, "", "", False, False, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False)
                dt.Dispose()

                ' As with the profit-and-loss table, the original first row is dropped last, so
                ' the table holds only the rows appended above.
                BsTable.Rows.RemoveAt(0)
            Else
                BsTable.Rows.RemoveAt(0)
            End If
        Else
            ' Before 2018-19, the four balance-sheet figures are summed from BookAccountDetails
            ' alongside the profit-and-loss figures. No second query is needed.
            StrSql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained,sum(SundryDebtors)as SundryDebtors,sum(SundryCreditors)as SundryCreditors,sum(StockInTrade)as StockInTrade,sum(CashBalance)as CashBalance FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And ay = '" & Replace(strAY, "'", "''") & "' "
            If blnIsMySql = False Then
                Dim DrBS As SqlClient.SqlDataReader
                DrBS = GetReader(StrSql)
                If DrBS.HasRows = True Then
                    DrBS.Read()

                    ' This branch tests gross profit or sundry debtors, not turnover. A positive
                    ' value in either writes both tables from the same row.
                    If Val(DrBS.Item("GrossProfit").ToString.Trim) > 0 Or Val(DrBS.Item("SundryDebtors").ToString.Trim) > 0 Then
                        AddRowWithData(PlTable, "P/L Account (Books Not-Maintained)", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                        AddRowWithData(PlTable, "Gross Profit", DrBS.Item("GrossProfit").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(PlTable, "Gross Receipt", DrBS.Item("GrossReceipts").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(PlTable, "Expenses", DrBS.Item("Expences").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(PlTable, "Net Profit", DrBS.Item("NotMaintained").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                        AddRowWithData(BsTable, "Balance Sheet (Books Not-Maintained)", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                        AddRowWithData(BsTable, "Sundry Debtors", DrBS.Item("SundryDebtors").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(BsTable, "Sundry Creditors", DrBS.Item("SundryCreditors").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(BsTable, "Stock in Trade", DrBS.Item("StockInTrade").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(BsTable, "Cash Balance", DrBS.Item("CashBalance").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        ' Both tables drop their original first row whether or not data was
                        ' written, but only when the query returned a row.
                        PlTable.Rows.RemoveAt(0)
                        BsTable.Rows.RemoveAt(0)
                    Else
                        PlTable.Rows.RemoveAt(0)
                        BsTable.Rows.RemoveAt(0)
                    End If
                End If
                DrBS.Close()
            Else
                ' Same logic as the SQL Server branch above, read through the MySQL reader
                ' returned by GetReaderMysql.
                Dim myReader As MySql.Data.MySqlClient.MySqlDataReader
                myReader = GetReaderMysql(StrSql)
                If myReader.HasRows = True Then
                    myReader.Read()

                    If Val(myReader.Item("GrossProfit").ToString.Trim) > 0 Or Val(myReader.Item("SundryDebtors").ToString.Trim) > 0 Then
                        AddRowWithData(PlTable, "P/L Account (Books Not-Maintained)", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                        AddRowWithData(PlTable, "Gross Profit", myReader.Item("GrossProfit").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(PlTable, "Gross Receipt", myReader.Item("GrossReceipts").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(PlTable, "Expenses", myReader.Item("Expences").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(PlTable, "Net Profit", myReader.Item("NotMaintained").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                        AddRowWithData(BsTable, "Balance Sheet (Books Not-Maintained)", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)
                        AddRowWithData(BsTable, "Sundry Debtors", myReader.Item("SundryDebtors").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(BsTable, "Sundry Creditors", myReader.Item("SundryCreditors").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(BsTable, "Stock in Trade", myReader.Item("StockInTrade").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(BsTable, "Cash Balance", myReader.Item("CashBalance").ToString.Trim, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        PlTable.Rows.RemoveAt(0)
                        BsTable.Rows.RemoveAt(0)
                    Else
                        PlTable.Rows.RemoveAt(0)
                        BsTable.Rows.RemoveAt(0)
                    End If
                End If
                myReader.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Chooses the caption for the net profit or loss row and adds one row to ComputationTable. The
    ''' caption depends on whether the nature of business counts as a business or a profession,
    ''' whether the assessee is a firm, the sign of NetProfitLoss, and BookOfAccount.
    ''' </summary>
    Private Shared Sub ReportAddNetProfitLossRows(ByRef dtReport As DataTable, intIndex As Short)
        Dim NetProfitTitles As String
        StrSql = "SELECT MultiBuss FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "'"
        Dim MultiBuss As String
        ' GetSqlvalue returns the flag as a string. Later it is used directly as an If condition,
        ' so Visual Basic converts it to Boolean and the stored value must read as True/False or
        ' as a number.
        MultiBuss = GetSqlvalue(StrSql, Nothing)

        Dim strMaintainTitle As String
        ' The customize table maps a nature-of-business name in Col1 to a display title in Col2.
        ' Single quotes in the name are doubled for the literal.
        StrSql = "SELECT Col2 FROM customize where Col1='" & Replace(NatureOfBusiness, "'", "''") & "'"
        strMaintainTitle = GetSqlvalue(StrSql, Nothing)
        ' When no customized title is found, the raw NatureOfBusiness is matched against the case
        ' lists instead.
        strMaintainTitle = If(strMaintainTitle = "", NatureOfBusiness, strMaintainTitle)

        ' The first Case list gets profit-and-loss captions and the second gets
        ' income-and-expenditure captions. Profession captions start with three spaces.
        Select Case strMaintainTitle
            Case "Retail Trading", "Wholesale Trading", "Retail & Wholesale Trading", "Manufacturing", "Manufacturing cum Trading", "Broker", "Civil Construction (Contractor)", "Plying & Hiring of Goods Carriage", "Money Lending", "Educational Institute,", "IT Services", "Trading in commodity derivatives(Not to be treated as speculative transation)", "Business"
                ' UCase makes the firm test case-insensitive. For example, "Partnership firm"
                ' becomes "PARTNERSHIP FIRM" and matches.
                If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                    If NetProfitLoss >= 0 Then
                        ' Firms with several businesses get "before Interest and Salary to
                        ' Partners". Single-business firms get "after".
                        If MultiBuss Then
                            If BookOfAccount = "Not-Maintained" Then
                                NetProfitTitles = "Profit as per estimated P&L a/c before Interest and Salary to Partners"
                            Else
                                NetProfitTitles = "Profit as per P&L a/c before Interest and Salary to Partners"
                            End If
                        Else
                            If BookOfAccount = "Not-Maintained" Then
                                NetProfitTitles = "Profit as per estimated P&L a/c after Interest and Salary to Partners"
                            Else
                                NetProfitTitles = "Profit as per P&L a/c after Interest and Salary to Partners"
                            End If
                        End If
                    Else
                        If MultiBuss Then
                            If BookOfAccount = "Not-Maintained" Then
                                NetProfitTitles = "Loss as per estimated P&L a/c before Interest and Salary to Partners"
                            Else
                                NetProfitTitles = "Loss as per P&L a/c before Interest and Salary to Partners"
                            End If
                        Else
                            If BookOfAccount = "Not-Maintained" Then
                                NetProfitTitles = "Loss as per estimated P&L a/c after Interest and Salary to Partners"
                            Else
                                NetProfitTitles = "Loss as per P&L a/c after Interest and Salary to Partners"
                            End If
                        End If
                    End If
                Else
                    ' Non-firm assessees get the business name in the caption only when books are
                    ' not maintained. Maintained or audited books get a generic caption.
                    If NetProfitLoss >= 0 Then
                        If BookOfAccount = "Not-Maintained" Then
                            ' Only one fixed LicenseUserId gets the "on estimated basis" wording.
                            ' Every other user sees just "Income from" followed by the business
                            ' name.
                            If LicenseUserId = "licensee@mail.example" Then
                                NetProfitTitles = "Income from " & NatureOfBusiness & " on estimated basis"
                            Else
                                NetProfitTitles = "Income from " & NatureOfBusiness.ToString
                            End If
                        Else
                            NetProfitTitles = "Net Profit as per Profit & Loss a/c"
                        End If
                    Else
                        If BookOfAccount = "Not-Maintained" Then
                            NetProfitTitles = "Estimated Loss from " & NatureOfBusiness
                        Else
                            NetProfitTitles = "Net Loss as per Profit & Loss a/c"
                        End If
                    End If
                End If

            Case "LIC Agent", "Agents of Govt. Bonds & Securities", "Speculation Business", "Chartered Accountant", "Lawyer", "Tax Practitioner", "Doctor", "Pathologists", "Engineer", "Architect", "Accountant", "Actor", "Artist", "Athlete", "Author", "Musician", "Playwright", "Sportman", "Singer", "Sculptor", "Profession"
                If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                    If NetProfitLoss >= 0 Then
                        If MultiBuss Then
                            If BookOfAccount = "Not-Maintained" Then
                                NetProfitTitles = "   Income as per estimated Income & Exp a/c before Interest and Salary to Partners"
                            Else
                                NetProfitTitles = "   Income as per Income & Exp a/c before Interest and Salary to Partners"

                            End If
                        Else
                            If BookOfAccount = "Not-Maintained" Then
                                NetProfitTitles = "   Income as per estimated Income & Exp a/c after Interest and Salary to Partners"
                            Else
                                NetProfitTitles = "   Income as per Income & Exp a/c after Interest and Salary to Partners"

                            End If
                        End If
                    Else
                        If MultiBuss Then
                            If BookOfAccount = "Not-Maintained" Then
                                NetProfitTitles = "   Loss as per estimated Income & Exp a/c before Interest and Salary to Partners"
                            Else
                                NetProfitTitles = "   Loss as per Income & Exp a/c before Interest and Salary to Partners"
                            End If
                        Else
                            If BookOfAccount = "Not-Maintained" Then
                                NetProfitTitles = "   Loss as per estimated Income & Exp a/c after Interest and Salary to Partners"
                            Else
                                NetProfitTitles = "   Loss as per Income & Exp a/c after Interest and Salary to Partners"
                            End If
                        End If
                    End If
                Else
                    ' A zero NetProfitLoss takes the income wording because the test is >= 0, but
                    ' no row is written for zero at the end.
                    If NetProfitLoss >= 0 Then
                        If BookOfAccount = "Not-Maintained" Then
                            NetProfitTitles = "   Income from profession of " & NatureOfBusiness
                        Else
                            NetProfitTitles = "   Net Income as per Income & Expenditure a/c"
                        End If
                    Else
                        If BookOfAccount = "Not-Maintained" Then
                            NetProfitTitles = "   Estimated Loss from profession of " & NatureOfBusiness
                        Else
                            NetProfitTitles = "   Net Loss as per Income & Expenditure a/c"
                        End If
                    End If
                End If
        End Select
        ' Audited books add the audit section after a comma to whichever caption was chosen above,
        ' for example "Net Loss as per Profit & Loss a/c, Audited u/s " followed by AuditSection.
        If BookOfAccount = "Audited" Then
            NetProfitTitles = NetProfitTitles & ", Audited u/s " & AuditSection
        End If

        ' The amount goes in the third column with the second flag set. A net result of exactly 0
        ' writes no row at all.
        If NetProfitLoss <> 0 Then AddRowWithData(ComputationTable, NetProfitTitles, "", NetProfitLoss, "", False, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
    End Sub
End Class
