' Rebuilds the TaxRate table as a fixed set of rows, one per AY from 2027-28 back to 1995-96, each
' holding income slabs and rates, co-op slabs and rates, and two surcharge income/rate pairs.
' TaxRateTable first empties the table through RunSql. It then builds one long SQL string in the
' shared BriteRexMain.StrSql field and sends it in a single ExecuteNonQuery on whichever
' connection BriteRexMain.blnIsMySql selects. The SQL Server branch uses bracketed T-SQL INSERTs
' joined with no separator, and the MySQL branch uses semicolon-terminated INSERTs. Each branch
' has its own copy of every row, so a changed figure has to be typed into both.
Imports MySql.Data.MySqlClient

Partial Public Class ClsCreateTable

#Region " TaxRate TABLE "
    'Added on 06032025
    Public Shared Sub TaxRateTable()
        'Added on 06032025

        BriteRexMain.StrSql = "delete from TaxRate"
        ' The table is emptied before any rows are added, so running the method again replaces the
        ' data instead of adding a second copy of every AY. This call comes before On Error Resume
        ' Next, so how a failure here surfaces depends on RunSql rather than on this method.
        ' StrSql is overwritten with the INSERT batch below, so the delete text does not survive
        ' past this call.
        RunSql(BriteRexMain.StrSql)

        ' From here to the end, any runtime error, such as a failed Open or a rejected INSERT, is
        ' skipped and execution moves on to the next statement, so the caller is never told that
        ' the reload failed. Because the delete has already run, a failure in the insert step can
        ' leave TaxRate empty or only partly filled.
        On Error Resume Next

        ' The flag picks the backend: False sends the rows to SQL Server over cnTPIT, and any
        ' other value sends them to MySQL over cnTPITMysql. Both branches insert the same list of
        ' AY values, newest first, each in its own backend's syntax.
        If BriteRexMain.blnIsMySql = False Then
            ' The connection is opened only when its State is not already Open, and nothing in
            ' this method closes it again, so it stays open for whatever uses cnTPIT next. If it
            ' is in some other state, such as Connecting, Open throws and On Error Resume Next
            ' skips the throw, so the ExecuteNonQuery below then runs on a connection that may not
            ' be usable.
            If BriteRexMain.cnTPIT.State = ConnectionState.Open Then

            Else
                ' Reached for every State except Open.
                BriteRexMain.cnTPIT.Open()
            End If

            'Added on 07082025
            BriteRexMain.StrSql = "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2027-28', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15')"

            'Added on 07082025
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2026-27', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15')"


            ' The batch grows by plain string concatenation, with no semicolon or newline between
            ' INSERTs; T-SQL still parses back-to-back INSERT statements as separate statements,
            ' so the whole string runs as one batch. Rows are appended newest AY first. This row,
            ' 2025-26, has the same figures as 2027-28 and 2026-27 before it and as the rows down
            ' to 2019-20: slab thresholds 250000, 500000 and 1000000 at rates 0.05, 0.20 and 0.30.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2025-26', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15')"

            ' Every value, numbers included, is passed as an N'' Unicode text literal, so the
            ' column types in the table decide how each one is converted. The slab, LTCG and Firm
            ' rates are written as fractions such as 0.30, while the surcharge rates are written
            ' as whole figures such as 10 and 15, so the two kinds of rate sit on different scales
            ' within one row.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2024-25', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15')"

            ' In every row Slab3Income is the highest threshold and Slab1Income the lowest; here
            ' 1000000 > 500000 > 250000. Wherever co-op figures are present they follow the same
            ' order, at 20000, 10000 and 0 with rates 0.30, 0.20 and 0.10.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2023-24', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15')"

            ' In this run of rows the surcharge pairs are 5000000 at 10 and 10000000 at 15, so the
            ' second pair has both the higher income figure and the higher rate.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2022-23', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15')"

            ' LTCGRate is 0.20 in every row of both branches. FirmRate is 0.30 for 2027-28 back to
            ' 2006-07, 0.35 for 2005-06 back to 1998-99, and 0.40 for 1997-98 back to 1995-96.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2021-22', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15')"

            ' Same figures as the rows before it; only the AY text differs.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2020-21', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15')"

            ' 2019-20 is the oldest AY whose SurchargeSlab2Rate is 15. The next row changes only
            ' that value.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2019-20', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15')"

            ' Identical to 2019-20 except SurchargeSlab2Rate, which goes from 15 to 12.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2018-19', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'12')"

            ' Two things change at 2017-18. Slab1Rate goes from 0.05 to 0.10. SurchargeSlab1Income
            ' becomes 10000000, the same figure as SurchargeSlab2Income, with SurchargeSlab1Rate
            ' 15 against SurchargeSlab2Rate 12. In this row, then, the two surcharge pairs share
            ' one income figure and differ only in rate.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2017-18', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'10000000', N'15', N'10000000', N'12')"

            ' Same as 2017-18 except SurchargeSlab1Rate, which is 12, so both surcharge pairs read
            ' 10000000 at 12.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2016-17', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'10000000', N'12', N'10000000', N'12')"

            ' Both surcharge pairs are 10000000 at 10; every slab and co-op figure matches
            ' 2016-17.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2015-16', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'10000000', N'10', N'10000000', N'10')"

            ' Slab1Income falls from 250000 to 200000 at 2014-15. Every other figure matches
            ' 2015-16.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2014-15', N'1000000', N'0.30', N'500000', N'0.20', N'200000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'10000000', N'10', N'10000000', N'10')"

            ' For 2013-14 SurchargeSlab1 is 1000000 at a rate of 0, while SurchargeSlab2 is
            ' 10000000 at 5, so only the second surcharge pair carries a non-zero rate. The MySQL
            ' branch stores 500000 instead of 1000000 as SurchargeSlab1Income for 2013-14 through
            ' 2010-11, so the two backends do not hold identical tables for those years.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2013-14', N'1000000', N'0.30', N'500000', N'0.20', N'200000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'0', N'10000000', N'5')"

            ' Slab3Income drops from 1000000 to 800000 and Slab1Income from 200000 to 180000 for
            ' 2012-13. The surcharge figures stay as in 2013-14.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2012-13', N'800000', N'0.30', N'500000', N'0.20', N'180000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'0', N'10000000', N'5')"

            ' Slab1Income is 160000, and SurchargeSlab2Rate is 7.5. This is the only non-whole
            ' surcharge rate in these rows apart from the 2.5 for 2005-06 and 2004-05, so any code
            ' reading this column must accept a decimal point.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2011-12', N'800000', N'0.30', N'500000', N'0.20', N'160000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'0', N'10000000', N'7.5')"

            ' Slab3Income and Slab2Income fall to 500000 and 300000, and SurchargeSlab2Rate
            ' becomes 10, while SurchargeSlab1Rate stays at 0.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2010-11', N'500000', N'0.30', N'300000', N'0.20', N'160000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'0', N'10000000', N'10')"

            ' Slab1Income becomes 150000. SurchargeSlab1Rate is 10 again rather than 0, making
            ' 2009-10 the first row, going back, where both surcharge pairs carry a rate of 10.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2009-10', N'500000', N'0.30', N'300000', N'0.20', N'150000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'10', N'10000000', N'10')"

            ' This row's column list names the SurchargeSlab2 pair before the SurchargeSlab1 pair.
            ' The values are therefore placed by that order: 1000000 and 10 land in
            ' SurchargeSlab2Income and SurchargeSlab2Rate, and 10000000 and 10 in
            ' SurchargeSlab1Income and SurchargeSlab1Rate. Copying this row's values into the
            ' other column order would swap the two pairs.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate]) VALUES (N'2008-09', N'250000', N'0.30', N'150000', N'0.20', N'110000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'10', N'10000000', N'10')"

            ' Slab1Income is 100000. SurchargeSlab2Income is given as empty text while
            ' SurchargeSlab2Rate still holds 10, so a reader of this row finds a surcharge rate
            ' with no income figure next to it.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2007-08', N'250000', N'0.30', N'150000', N'0.20', N'100000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'10', N'', N'10')"

            ' Same figures as 2007-08. 2006-07 is the oldest AY with FirmRate 0.30.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2006-07', N'250000', N'0.30', N'150000', N'0.20', N'100000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'10', N'', N'10')"

            ' The slab thresholds drop to 150000, 60000 and 50000 and FirmRate rises to 0.35. The
            ' surcharge pairs become 850000 at 10 and an empty income at 2.5.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2005-06', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'850000', N'10', N'', N'2.5')"

            ' Same figures as 2005-06.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2004-05', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'850000', N'10', N'', N'2.5')"

            ' SurchargeSlab1 is 60000 at 5, and both SurchargeSlab2 columns are empty text, so
            ' only one surcharge pair carries values from 2003-04 back.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2003-04', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'60000', N'5', N'', N'')"

            ' Same as 2003-04 except SurchargeSlab1Rate, which is 2.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2002-03', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'60000', N'2', N'', N'')"

            ' From 2001-02 back, all six co-op columns are empty text, so these rows have no co-op
            ' slabs. This row still fills both surcharge pairs, 60000 at 12 and 150000 at 17.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2001-02', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'', N'', N'', N'', N'', N'', N'60000', N'12', N'150000', N'17')"

            ' The co-op columns stay empty. SurchargeSlab1 is 60000 at 10, and SurchargeSlab2 is
            ' empty again.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2000-01', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'', N'', N'', N'', N'', N'', N'60000', N'10', N'', N'')"

            ' From 1999-00 back, every surcharge column is empty as well, so only the three slab
            ' pairs, LTCGRate and FirmRate carry figures.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'1999-00', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'')"

            ' Slab1Income is 40000; the other figures match 1999-00.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'1998-99', N'150000', N'0.30', N'60000', N'0.20', N'40000', N'0.10', N'0.20', N'0.35', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'')"

            ' 1997-98 carries different rates: 0.15, 0.30 and 0.40 on the slabs, with Slab3Income
            ' at 120000 and FirmRate at 0.40.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'1997-98', N'120000', N'0.40', N'60000', N'0.30', N'40000', N'0.15', N'0.20', N'0.40', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'')"

            ' Same as 1997-98 except Slab1Rate, which is 0.20.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'1996-97', N'120000', N'0.40', N'60000', N'0.30', N'40000', N'0.20', N'0.20', N'0.40', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'')"

            ' 1995-96 is the oldest AY stored, and Slab1Income is 35000 here. Any AY older than
            ' this has no row in TaxRate after this method runs.
            BriteRexMain.StrSql += "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'1995-96', N'120000', N'0.40', N'60000', N'0.30', N'35000', N'0.20', N'0.20', N'0.40', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'')"
            'End of addition on 07082025

            'Added on 06032025
            Dim mySqlCmd As New SqlClient.SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
            ' All 33 INSERTs reach the server in this one call. Nothing here wraps the call in a
            ' transaction, and On Error Resume Next swallows a thrown error. So if a statement
            ' fails partway, the rows inserted before it may remain while the method returns as if
            ' it had succeeded.
            mySqlCmd.ExecuteNonQuery()
            'end of addition
            mySqlCmd = Nothing
        Else

            ' Same open-if-not-open handling as the SQL Server branch, on cnTPITMysql. This method
            ' does not close the connection afterwards either.
            If BriteRexMain.cnTPITMysql.State = ConnectionState.Open Then

            Else
                ' Reached for every State except Open; a throw from Open here is also skipped.
                BriteRexMain.cnTPITMysql.Open()
            End If
            ' MySQL accepts INSERT without INTO and column names without brackets, and it takes
            ' N'' as a national-character string literal, so the values read the same as in the
            ' T-SQL rows. Each statement ends with a semicolon because the whole string is sent as
            ' one multi-statement command. Because this first line assigns StrSql rather than
            ' appending to it, the delete text from the start of the method is replaced.
            BriteRexMain.StrSql = "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2027-28', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15');"

            'Added on 07082025
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2026-27', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15');"
            'Added on 07082025

            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2025-26', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15');"

            ' 2024-25 has the same figures as the SQL Server row for this AY. From 2027-28 down to
            ' 2019-20 the values are identical: slabs 250000, 500000 and 1000000 at 0.05, 0.20 and
            ' 0.30, with surcharge pairs 5000000 at 10 and 10000000 at 15.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2024-25', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15');"

            ' Same figures as the rows before it; only the AY text differs.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2023-24', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15');"

            ' Same figures as the rows before it; only the AY text differs.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2022-23', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15');"

            ' Same figures as the rows before it; only the AY text differs.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2021-22', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15');"

            ' Same figures as the rows before it; only the AY text differs.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2020-21', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15');"

            ' 2019-20 is the oldest AY in this branch whose SurchargeSlab2Rate is 15.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2019-20', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'15');"

            ' Only SurchargeSlab2Rate changes, from 15 to 12, matching the SQL Server row.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2018-19', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.05', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'5000000', N'10', N'10000000', N'12');"

            ' Slab1Rate goes to 0.10, and both surcharge incomes become 10000000, at 15 and 12, as
            ' in the SQL Server branch.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2017-18', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'10000000', N'15', N'10000000', N'12');"

            ' Both surcharge pairs read 10000000 at 12.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2016-17', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'10000000', N'12', N'10000000', N'12');"

            ' Both surcharge pairs read 10000000 at 10.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2015-16', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'10000000', N'10', N'10000000', N'10');"

            ' Slab1Income drops to 200000; this row matches the SQL Server 2014-15 row.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2014-15', N'1000000', N'0.30', N'500000', N'0.20', N'200000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'10000000', N'10', N'10000000', N'10');"

            ' SurchargeSlab1Income is 500000 here, where the SQL Server row for 2013-14 has
            ' 1000000. SurchargeSlab1Rate is 0 in both, and SurchargeSlab2 is 10000000 at 5.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2013-14', N'1000000', N'0.30', N'500000', N'0.20', N'200000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'500000', N'0', N'10000000', N'5');"

            ' SurchargeSlab1Income is again 500000 at 0, against 1000000 in the SQL Server row.
            ' Slab3Income is 800000 and Slab1Income 180000.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2012-13', N'800000', N'0.30', N'500000', N'0.20', N'180000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'500000', N'0', N'10000000', N'5');"

            ' SurchargeSlab1Income is 500000 at 0, and SurchargeSlab2Rate is the decimal 7.5, the
            ' same as in the SQL Server row.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2011-12', N'800000', N'0.30', N'500000', N'0.20', N'160000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'500000', N'0', N'10000000', N'7.5');"

            ' This is the last row, going back, where SurchargeSlab1Income is 500000 instead of
            ' the SQL Server value of 1000000. Slab3Income and Slab2Income are 500000 and 300000.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2010-11', N'500000', N'0.30', N'300000', N'0.20', N'160000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'500000', N'0', N'10000000', N'10');"

            ' SurchargeSlab1 is 1000000 at 10 here, matching the SQL Server row again, and the two
            ' branches agree from here to the oldest AY.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2009-10', N'500000', N'0.30', N'300000', N'0.20', N'150000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'10', N'10000000', N'10');"

            ' As in the SQL Server branch, this column list puts the SurchargeSlab2 pair first. So
            ' 1000000 and 10 go into SurchargeSlab2Income and SurchargeSlab2Rate, and 10000000 and
            ' 10 into the SurchargeSlab1 columns.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate, SurchargeSlab1Income, SurchargeSlab1Rate) VALUES (N'2008-09', N'250000', N'0.30', N'150000', N'0.20', N'110000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'10', N'10000000', N'10');"

            ' SurchargeSlab2Income is empty text while its rate is 10, and Slab1Income is 100000.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2007-08', N'250000', N'0.30', N'150000', N'0.20', N'100000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'10', N'', N'10');"

            ' Same figures as 2007-08; this is the oldest AY whose FirmRate is 0.30.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2006-07', N'250000', N'0.30', N'150000', N'0.20', N'100000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'10', N'', N'10');"

            ' The slabs drop to 150000, 60000 and 50000, FirmRate becomes 0.35, and the surcharge
            ' pairs are 850000 at 10 and an empty income at 2.5.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2005-06', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'850000', N'10', N'', N'2.5');"

            ' Same figures as 2005-06.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2004-05', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'850000', N'10', N'', N'2.5');"

            ' SurchargeSlab1 is 60000 at 5, with both SurchargeSlab2 columns empty.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2003-04', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'60000', N'5', N'', N'');"

            ' Same as 2003-04 except SurchargeSlab1Rate, which is 2.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2002-03', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'60000', N'2', N'', N'');"

            ' The co-op columns are empty from 2001-02 back. The surcharge pairs are 60000 at 12
            ' and 150000 at 17.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2001-02', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'', N'', N'', N'', N'', N'', N'60000', N'12', N'150000', N'17');"

            ' SurchargeSlab1 is 60000 at 10, and SurchargeSlab2 is empty.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'2000-01', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'', N'', N'', N'', N'', N'', N'60000', N'10', N'', N'');"

            ' From 1999-00 back, only the slab pairs, LTCGRate and FirmRate carry figures.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'1999-00', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'');"

            ' Slab1Income is 40000.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'1998-99', N'150000', N'0.30', N'60000', N'0.20', N'40000', N'0.10', N'0.20', N'0.35', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'');"

            ' The slab rates are 0.15, 0.30 and 0.40, Slab3Income is 120000 and FirmRate is 0.40.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'1997-98', N'120000', N'0.40', N'60000', N'0.30', N'40000', N'0.15', N'0.20', N'0.40', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'');"

            ' Only Slab1Rate differs from 1997-98, at 0.20.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'1996-97', N'120000', N'0.40', N'60000', N'0.30', N'40000', N'0.20', N'0.20', N'0.40', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'');"

            ' 1995-96 is the oldest AY, with Slab1Income 35000. This is the final statement of the
            ' batch and keeps its trailing semicolon like the rest.
            BriteRexMain.StrSql += "INSERT TaxRate (AY, Slab3Income, Slab3Rate, Slab2Income, Slab2Rate, Slab1Income, Slab1Rate, LTCGRate, FirmRate, CoOpSlab3Income, CoOpSlab3Rate, CoOpSlab2Income, CoOpSlab2Rate, CoOpSlab1Income, CoOpSlab1Rate, SurchargeSlab1Income, SurchargeSlab1Rate, SurchargeSlab2Income, SurchargeSlab2Rate) VALUES (N'1995-96', N'120000', N'0.40', N'60000', N'0.30', N'35000', N'0.20', N'0.20', N'0.40', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'');"
            'End of addition on 07082025


            Dim mySqlCmd As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
            ' This single call sends all 33 semicolon-separated statements as one command, which
            ' depends on the MySQL connector accepting multi-statement command text. As in the
            ' other branch, any error is skipped, and rows inserted before a failing statement may
            ' remain. The connection is left open when the method returns.
            mySqlCmd.ExecuteNonQuery()
        End If
    End Sub
#End Region

End Class
