' Builds the database schema on the shared connection cnTPIT by sending one CREATE TABLE statement
' after another. Each statement's text is first placed in the shared StrSql field and then run
' through a fresh SqlCommand. On Error Resume Next is in force, so a statement for a table that
' already exists fails without stopping the run; calling CreateTable again therefore adds only the
' missing tables and leaves existing ones as they were. Part way through it calls TaxRateTable,
' and it drops three trust tables when AOPTrustScheduleAI is empty so that later statements
' rebuild them. It re-opens cnTPIT at a few checkpoints and finally seeds or corrects the DueDate
' rows of the Master table. OpenConnection has to open cnTPIT before the first command, because
' every later step runs on it.
Partial Public Class ClsCreateTable

    Public Shared Sub CreateTable()
        ' Every failure below is passed over and the next statement runs. The most frequent one is
        ' the "There is already an object named" error raised when a table exists. Nothing reads
        ' Err afterwards, so a table whose CREATE fails for another reason, such as a syntax error
        ' or a closed connection, is simply absent. When changing a statement, check Err.Number
        ' right after its ExecuteNonQuery to see whether it ran.
        On Error Resume Next


        ' Must come before any command, because each CreateCommand below is taken from cnTPIT. If
        ' the connection is not open when ExecuteNonQuery runs, ADO.NET throws
        ' InvalidOperationException, the handler swallows it, and every statement up to the next
        ' State check is skipped without any message.
        OpenConnection()

        ' AssesseeNo is the only column that refuses NULL, so an INSERT that leaves it out fails
        ' while any other column may be omitted. Amounts are numeric(18, 0): up to 18 digits with
        ' no fraction, so 1234.56 is rounded to 1235 when stored. There is no primary key or
        ' unique constraint, so the same contribution inserted twice gives two rows.
        StrSql = "CREATE TABLE [Contribution80GGB](" _
        & "[AssesseeNo] [bigint] Not NULL," _
        & "[AY] [nvarchar](10) NULL," _
        & "[ContributionDate] [nvarchar](20) NULL," _
        & "[CashContribution] [numeric](18, 0) NULL," _
        & "[OthContribution] [numeric](18, 0) NULL," _
        & "[Totalcontribution] [numeric](18, 0) NULL," _
        & "[Eligiblecontribution] [numeric](18, 0) NULL," _
        & "[TransactionRefr] [nvarchar](200) NULL," _
        & "[IFSCCode] [nvarchar](100) NULL," _
        & "[Name] [nvarchar](200) NULL," _
        & "[PAN] [nvarchar](100) NULL)"

        ' This is the pattern each statement below repeats. CreateCommand returns a command
        ' already bound to cnTPIT, the text is copied from StrSql, and ExecuteNonQuery sends it.
        ' The variable is then set to Nothing so the next block starts from a new command. For
        ' CREATE TABLE, ExecuteNonQuery returns -1, and the return value is not used anywhere in
        ' this sub.
        Dim strSqlCmd As SqlClient.SqlCommand = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Only AssesseeNo is mandatory. The status, name and group columns have fixed maximum
        ' lengths, and with the default ANSI_WARNINGS a longer value is not cut short. For
        ' example, a 51-character PAN makes the INSERT fail with a truncation error.
        StrSql = "CREATE TABLE [UpdateReturnStatus](" _
             & "[AssesseeNo] [bigint] Not NULL," _
             & "[CheckSatus] [nvarchar](50) NULL," _
             & "[Name] [nvarchar](500) NULL," _
             & "[PAN] [nvarchar](50) NULL," _
             & "[PWD] [nvarchar](50) NULL," _
             & "[UpdateDate] [nvarchar](100) NULL," _
             & "[GroupName] [nvarchar](100) NULL)"

        ' The same strSqlCmd variable is reused for every statement; only the command object it
        ' points to changes each time.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Every amount column appears twice, once plain and once with the suffix 1 (PatCont and
        ' PatCont1, ResAndSur and ResAndSur1, and so on). One row therefore holds two parallel
        ' sets of the same 25 items for an AssesseeNo and FY. Nothing makes that pair unique, so a
        ' second save for the same AssesseeNo and FY adds a row unless the caller deletes or
        ' updates first.
        StrSql = "CREATE TABLE [dbo].[FinStatementLLPBS](" _
        & "[AssesseeNo] [bigint] NOT NULL," _
        & "[FY] nvarchar(20) NULL," _
        & "[PatCont] [numeric](18, 0) NULL," _
        & "[PatAcc] [numeric](18, 0) NULL," _
        & "[ResAndSur] [numeric](18, 0) NULL," _
        & "[LTborrow] [numeric](18, 0) NULL," _
        & "[DefTaxLib] [numeric](18, 0) NULL," _
        & "[OthLTlib] [numeric](18, 0) NULL," _
        & "[LTProvision] [numeric](18, 0) NULL," _
        & "[STborrow] [numeric](18, 0) NULL," _
        & "[TradePay] [numeric](18, 0) NULL," _
        & "[OtherCurLib] [numeric](18, 0) NULL," _
        & "[STProvision] [numeric](18, 0) NULL," _
        & "[PropPlantEquip] [numeric](18, 0) NULL," _
        & "[IntanAsset] [numeric](18, 0) NULL," _
        & "[Capitalwork] [numeric](18, 0) NULL," _
        & "[IntTanDevlop] [numeric](18, 0) NULL," _
        & "[NonCurInvest] [numeric](18, 0) NULL," _
        & "[DepTaxAsset] [numeric](18, 0) NULL," _
        & "[LTLoanAdv] [numeric](18, 0) NULL," _
        & "[OthNoncurAsset] [numeric](18, 0) NULL," _
        & "[CurInvet] [numeric](18, 0) NULL," _
        & "[Inventories] [numeric](18, 0) NULL," _
        & "[Traderecive] [numeric](18, 0) NULL," _
        & "[CashBankBal] [numeric](18, 0) NULL," _
        & "[STLoanAdv] [numeric](18, 0) NULL," _
        & "[OthCurAsset] [numeric](18, 0) NULL," _
        & "[PatCont1] [numeric](18, 0) NULL," _
        & "[PatAcc1] [numeric](18, 0) NULL," _
        & "[ResAndSur1] [numeric](18, 0) NULL," _
        & "[LTborrow1] [numeric](18, 0) NULL," _
        & "[DefTaxLib1] [numeric](18, 0) NULL," _
        & "[OthLTlib1] [numeric](18, 0) NULL," _
        & "[LTProvision1] [numeric](18, 0) NULL," _
        & "[STborrow1] [numeric](18, 0) NULL," _
        & "[TradePay1] [numeric](18, 0) NULL," _
        & "[OtherCurLib1] [numeric](18, 0) NULL," _
        & "[STProvision1] [numeric](18, 0) NULL," _
        & "[PropPlantEquip1] [numeric](18, 0) NULL," _
        & "[IntanAsset1] [numeric](18, 0) NULL," _
        & "[Capitalwork1] [numeric](18, 0) NULL," _
        & "[IntTanDevlop1] [numeric](18, 0) NULL," _
        & "[NonCurInvest1] [numeric](18, 0) NULL," _
        & "[DepTaxAsset1] [numeric](18, 0) NULL," _
        & "[LTLoanAdv1] [numeric](18, 0) NULL," _
        & "[OthNoncurAsset1] [numeric](18, 0) NULL," _
        & "[CurInvet1] [numeric](18, 0) NULL," _
        & "[Inventories1] [numeric](18, 0) NULL," _
        & "[Traderecive1] [numeric](18, 0) NULL," _
        & "[CashBankBal1] [numeric](18, 0) NULL," _
        & "[STLoanAdv1] [numeric](18, 0) NULL," _
        & "[OthCurAsset1] [numeric](18, 0) NULL" _
        & ")"

        ' If this CREATE fails, FinStatementLLPBS is not created, and the following statements
        ' still run because of the error handler.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Unlike the table above, AssesseeNo here accepts NULL and FY allows 50 characters. A row
        ' stored without AssesseeNo does not match a WHERE AssesseeNo = value lookup, because
        ' comparisons with NULL are not true. Amounts again come in plain and 1-suffixed pairs,
        ' fifteen of each.
        StrSql = "CREATE TABLE [dbo].[FinStatementLLPPL](" _
        & "[AssesseeNo] [bigint] NULL," _
        & "[FY] [nvarchar](50) NULL," _
        & "[RevenueOpp] [numeric](18, 0) NULL," _
        & "[OthIncome] [numeric](18, 0) NULL," _
        & "[CostGold] [numeric](18, 0) NULL," _
        & "[EmpExp] [numeric](18, 0) NULL," _
        & "[FinCost] [numeric](18, 0) NULL," _
        & "[Depreciation] [numeric](18, 0) NULL," _
        & "[OthExp] [numeric](18, 0) NULL," _
        & "[ExcepItems] [numeric](18, 0) NULL," _
        & "[ExtraItems] [numeric](18, 0) NULL," _
        & "[PartnerRenum] [numeric](18, 0) NULL," _
        & "[CurTax] [numeric](18, 0) NULL," _
        & "[ExShortProv] [numeric](18, 0) NULL," _
        & "[DefTax] [numeric](18, 0) NULL," _
        & "[PLDisc] [numeric](18, 0) NULL," _
        & "[TaxExpn] [numeric](18, 0) NULL," _
        & "[RevenueOpp1] [numeric](18, 0) NULL," _
        & "[OthIncome1] [numeric](18, 0) NULL," _
        & "[CostGold1] [numeric](18, 0) NULL," _
        & "[EmpExp1] [numeric](18, 0) NULL," _
        & "[FinCost1] [numeric](18, 0) NULL," _
        & "[Depreciation1] [numeric](18, 0) NULL," _
        & "[OthExp1] [numeric](18, 0) NULL," _
        & "[ExcepItems1] [numeric](18, 0) NULL," _
        & "[ExtraItems1] [numeric](18, 0) NULL," _
        & "[PartnerRenum1] [numeric](18, 0) NULL," _
        & "[CurTax1] [numeric](18, 0) NULL," _
        & "[ExShortProv1] [numeric](18, 0) NULL," _
        & "[DefTax1] [numeric](18, 0) NULL," _
        & "[PLDisc1] [numeric](18, 0) NULL," _
        & "[TaxExpn1] [numeric](18, 0) NULL" _
        & ")"

        ' The numeric(18, 0) amounts of FinStatementLLPPL hold whole units only; a fractional
        ' value is rounded, so 99.5 is kept as 100.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Same layout as FinStatementLLPBS, except that OwnCapAcc and OwnCapAcc1 stand where
        ' PatCont, PatAcc and their 1-suffixed copies are. Each set therefore has 24 amount
        ' columns instead of 25, and code that copies between the two tables must map columns by
        ' name rather than by position.
        StrSql = "CREATE TABLE [dbo].[FinStatementNCEBS](" _
        & "[AssesseeNo] [bigint] NOT NULL," _
        & "[FY] nvarchar(20) NULL," _
        & "[OwnCapAcc] [numeric](18, 0) NULL," _
        & "[ResAndSur] [numeric](18, 0) NULL," _
        & "[LTborrow] [numeric](18, 0) NULL," _
        & "[DefTaxLib] [numeric](18, 0) NULL," _
        & "[OthLTlib] [numeric](18, 0) NULL," _
        & "[LTProvision] [numeric](18, 0) NULL," _
        & "[STborrow] [numeric](18, 0) NULL," _
        & "[TradePay] [numeric](18, 0) NULL," _
        & "[OtherCurLib] [numeric](18, 0) NULL," _
        & "[STProvision] [numeric](18, 0) NULL," _
        & "[PropPlantEquip] [numeric](18, 0) NULL," _
        & "[IntanAsset] [numeric](18, 0) NULL," _
        & "[Capitalwork] [numeric](18, 0) NULL," _
        & "[IntTanDevlop] [numeric](18, 0) NULL," _
        & "[NonCurInvest] [numeric](18, 0) NULL," _
        & "[DepTaxAsset] [numeric](18, 0) NULL," _
        & "[LTLoanAdv] [numeric](18, 0) NULL," _
        & "[OthNoncurAsset] [numeric](18, 0) NULL," _
        & "[CurInvet] [numeric](18, 0) NULL," _
        & "[Inventories] [numeric](18, 0) NULL," _
        & "[Traderecive] [numeric](18, 0) NULL," _
        & "[CashBankBal] [numeric](18, 0) NULL," _
        & "[STLoanAdv] [numeric](18, 0) NULL," _
        & "[OthCurAsset] [numeric](18, 0) NULL," _
        & "[OwnCapAcc1] [numeric](18, 0) NULL," _
        & "[ResAndSur1] [numeric](18, 0) NULL," _
        & "[LTborrow1] [numeric](18, 0) NULL," _
        & "[DefTaxLib1] [numeric](18, 0) NULL," _
        & "[OthLTlib1] [numeric](18, 0) NULL," _
        & "[LTProvision1] [numeric](18, 0) NULL," _
        & "[STborrow1] [numeric](18, 0) NULL," _
        & "[TradePay1] [numeric](18, 0) NULL," _
        & "[OtherCurLib1] [numeric](18, 0) NULL," _
        & "[STProvision1] [numeric](18, 0) NULL," _
        & "[PropPlantEquip1] [numeric](18, 0) NULL," _
        & "[IntanAsset1] [numeric](18, 0) NULL," _
        & "[Capitalwork1] [numeric](18, 0) NULL," _
        & "[IntTanDevlop1] [numeric](18, 0) NULL," _
        & "[NonCurInvest1] [numeric](18, 0) NULL," _
        & "[DepTaxAsset1] [numeric](18, 0) NULL," _
        & "[LTLoanAdv1] [numeric](18, 0) NULL," _
        & "[OthNoncurAsset1] [numeric](18, 0) NULL," _
        & "[CurInvet1] [numeric](18, 0) NULL," _
        & "[Inventories1] [numeric](18, 0) NULL," _
        & "[Traderecive1] [numeric](18, 0) NULL," _
        & "[CashBankBal1] [numeric](18, 0) NULL," _
        & "[STLoanAdv1] [numeric](18, 0) NULL," _
        & "[OthCurAsset1] [numeric](18, 0) NULL" _
        & ")"

        ' As with the earlier tables, running CreateTable a second time makes this statement fail
        ' on the existing FinStatementNCEBS, and its rows are kept.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Column for column the same as FinStatementLLPPL, including the nullable AssesseeNo and
        ' the 50-character FY. Code that fills one can serve the other by changing only the table
        ' name.
        StrSql = "CREATE TABLE [dbo].[FinStatementNCEPL](" _
        & "[AssesseeNo] [bigint] NULL," _
        & "[FY] [nvarchar](50) NULL," _
        & "[RevenueOpp] [numeric](18, 0) NULL," _
        & "[OthIncome] [numeric](18, 0) NULL," _
        & "[CostGold] [numeric](18, 0) NULL," _
        & "[EmpExp] [numeric](18, 0) NULL," _
        & "[FinCost] [numeric](18, 0) NULL," _
        & "[Depreciation] [numeric](18, 0) NULL," _
        & "[OthExp] [numeric](18, 0) NULL," _
        & "[ExcepItems] [numeric](18, 0) NULL," _
        & "[ExtraItems] [numeric](18, 0) NULL," _
        & "[PartnerRenum] [numeric](18, 0) NULL," _
        & "[CurTax] [numeric](18, 0) NULL," _
        & "[ExShortProv] [numeric](18, 0) NULL," _
        & "[DefTax] [numeric](18, 0) NULL," _
        & "[PLDisc] [numeric](18, 0) NULL," _
        & "[TaxExpn] [numeric](18, 0) NULL," _
        & "[RevenueOpp1] [numeric](18, 0) NULL," _
        & "[OthIncome1] [numeric](18, 0) NULL," _
        & "[CostGold1] [numeric](18, 0) NULL," _
        & "[EmpExp1] [numeric](18, 0) NULL," _
        & "[FinCost1] [numeric](18, 0) NULL," _
        & "[Depreciation1] [numeric](18, 0) NULL," _
        & "[OthExp1] [numeric](18, 0) NULL," _
        & "[ExcepItems1] [numeric](18, 0) NULL," _
        & "[ExtraItems1] [numeric](18, 0) NULL," _
        & "[PartnerRenum1] [numeric](18, 0) NULL," _
        & "[CurTax1] [numeric](18, 0) NULL," _
        & "[ExShortProv1] [numeric](18, 0) NULL," _
        & "[DefTax1] [numeric](18, 0) NULL," _
        & "[PLDisc1] [numeric](18, 0) NULL," _
        & "[TaxExpn1] [numeric](18, 0) NULL" _
        & ")"

        ' Ends the group of four financial statement tables, all created before the per-year
        ' detail tables that follow.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' Every column after AY, including the HRA and salary figures, is nvarchar(max) text. SQL
        ' comparisons and ORDER BY on these columns work on strings: '900' sorts after '1000'
        ' because the character 9 follows 1. Values have to be converted, with CAST or in code,
        ' before any arithmetic.
        StrSql = "CREATE TABLE [HRACalculation2025]([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) NULL," _
            & "[HRAWorkPlace] [nvarchar](max) NULL," _
            & "[ActualHRA] [nvarchar](max) NULL," _
            & "[ActualRent] [nvarchar](max) NULL," _
            & "[Salary17] [nvarchar](max) NULL," _
            & "[BasicSalaly] [nvarchar](max) NULL," _
            & "[DearnessAllowance] [nvarchar](max) NULL," _
            & "[Salary10] [nvarchar](max) NULL," _
            & "[Salary4050] [nvarchar](max) NULL," _
            & "[EligibleHRA] [nvarchar](max) NULL)"

        ' A fractional amount entered in HRACalculation2025 keeps its digits exactly as typed,
        ' since nothing here converts it to a number.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' As in the table before it, every column after AY is nvarchar(max), the loan amounts
        ' included. A value such as 250000.50 is kept exactly as written, with no rounding, but
        ' also with no check that it is a number at all.
        StrSql = "CREATE TABLE [Deduction80EDetails]([AssesseeNo] [bigint] Not NULL," _
           & "[AY] [nvarchar](10) NULL," _
           & "[Section] [nvarchar](max) NULL," _
           & "[PropertyStampValue] [nvarchar](max) NULL," _
           & "[LoanTakenFrom] [nvarchar](max) NULL," _
           & "[BankName] [nvarchar](max) NULL," _
           & "[LoanACNo] [nvarchar](max) NULL," _
           & "[LoanSanctionDate] [nvarchar](max) NULL," _
           & "[LoanTotAmt] [nvarchar](max) NULL," _
           & "[LoanOutSandingAmt] [nvarchar](max) NULL," _
           & "[LoanIntAmt] [nvarchar](max) NULL," _
           & "[VehicleRegNo] [nvarchar](max) NULL)"

        ' Deduction80EDetails has no key, so the saving code decides whether an AssesseeNo and AY
        ' may hold several loan rows.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        '08012025 create tax cal table
        StrSql = "CREATE TABLE [TaxCalender]([SrNo] [bigint] Not NULL," _
          & " [AY] [nvarchar](10) NULL," _
          & "[Month] [nvarchar](100) NULL," _
          & "[Date] [nvarchar](100) NULL," _
          & "[Description] [nvarchar](500) NULL)"

        ' The TaxCalender statement above keys rows by SrNo, which is NOT NULL but neither an
        ' identity nor a primary key. The caller must therefore supply SrNo itself, and two rows
        ' may share one. The leading space in " [AY]" is ignored by the parser.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        '08012025 create DITPaidchallanRegistered table
        StrSql = "CREATE TABLE [DITPaidchallanRegistered]([SrNo] [bigint] Not NULL," _
            & " [AY] [nvarchar](10) NULL," _
            & "[AssesseeName] [nvarchar](100) NULL," _
            & "[PANNo] [nvarchar](50) NULL," _
            & "[PaymentType] [nvarchar](50) NULL," _
            & " [InstallmentNo] [nvarchar](50) NULL," _
            & " [ChallanAmt] [nvarchar](100) NULL," _
            & "[DateOfPayment] [nvarchar](20) NULL," _
            & "[BankName]  [nvarchar] (100) NULL," _
            & "[BRRCode] [nvarchar](50) NULL," _
            & "[ChallanSrNo] NVARCHAR(100) NULL)"

        ' In DITPaidchallanRegistered, ChallanAmt is nvarchar(100) text, not a number, and SrNo
        ' must be supplied by the caller. The double space in "[BankName]  [nvarchar] (100)" and
        ' the space before "(100)" are ignored when the statement is parsed.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        '22012025 for reminder
        'duedateremindermain
        StrSql = "CREATE TABLE [duedateremindermain]([NotificationId] [bigint] IDENTITY(1,1) Not NULL," _
       & "[Category] [nvarchar](50) NULL," _
       & "[CheckAlertOnSoftwareOpen] [tinyint] NULL," _
       & "[ShowNotificationInMsgBox] [tinyint] NULL," _
       & "CONSTRAINT [PK_duedateremindermain] PRIMARY KEY CLUSTERED ([NotificationId] ASC))"
        ' duedateremindermain takes NotificationId from IDENTITY(1,1): the first row gets 1 and
        ' each further insert adds 1. The clustered primary key orders the rows by that id. An
        ' INSERT must leave NotificationId out unless IDENTITY_INSERT is switched on, and the
        ' tinyint flag columns accept 0 to 255.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'duedatereminderdetails
        StrSql = "CREATE TABLE [duedatereminderdetails]([ReminderId] [bigint] IDENTITY(1,1) Not NULL," _
                        & " [NotificationId] [bigint] Not NULL," _
                        & " [ClientId] [bigint] Not NULL," _
                        & " [IsEnable] [tinyint] DEFAULT '0', " _
                        & " [Title] [nvarchar](255) NULL," _
                        & vbCrLf & "   [Category] [nvarchar](255) NULL,[Description] [nvarchar](255) NULL,[AYFY] [nvarchar](50) NULL,[ReturnFrequency] [nvarchar](50) NULL,[ReturnPeriod] [nvarchar](50) NULL," & vbCrLf & vbTab _
                        & "    [DueMonth] [nvarchar](50) NULL,[DueDate] [bigint]  NULL,[Message] text,[ReminderStartBeforeNoOfDays] [bigint]  NULL,[ReminderDate] datetime null," & vbCrLf _
                        & " [ShowNotificationInMsgBox] [tinyint] NULL,[ShowNotificationAlert] [tinyint] NULL,CONSTRAINT [PK_duedatereminderdetails] PRIMARY KEY CLUSTERED ([ReminderId]))"
        ' In duedatereminderdetails, IsEnable has DEFAULT '0'; the string is converted to the
        ' tinyint 0, so a row inserted without IsEnable gets 0. NotificationId and ClientId are
        ' NOT NULL, but no foreign key checks them against duedateremindermain. Message uses the
        ' text type, which cannot be compared with = or used in ORDER BY. The vbCrLf and vbTab
        ' pieces only add whitespace between column definitions.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        'duedatereminderlog
        StrSql = "CREATE TABLE [duedatereminderlog]([Id] [bigint] Not NULL," _
        & "[ReminderId] [bigint] Not NULL," _
        & "[Category] [nvarchar](50) NULL," _
        & "[LogDate] datetime null," _
        & "[ClientId] [bigint] Not NULL," _
        & "[Message] text," _
        & "CONSTRAINT [PK_duedatereminderlog] PRIMARY KEY CLUSTERED ([Id]))"
        ' duedatereminderlog's Id is the clustered primary key but not an identity. Each insert
        ' must supply a new Id, and reusing one fails with a primary-key violation instead of
        ' adding a row.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' FilledOn, ReceiptDate, ITR, AssesseeLock and Audited are limited to 10 characters, so a
        ' longer value is rejected on insert. status and WithinDueDate are nvarchar(max) and take
        ' any length.
        StrSql = "CREATE TABLE [ReturnInfo25]([AssesseeNo] [bigint] Not NULL," _
          & " [AY] [nvarchar](10) NULL," _
          & "[FilledOn] [nvarchar](10) NULL," _
          & "[ITR] [nvarchar](10) NULL," _
          & "[Type] [nvarchar](50) NULL," _
          & " [AckNo] [nvarchar](50) NULL," _
          & " [status] [nvarchar](max) NULL," _
          & "[ReceiptNo] [nvarchar](20) NULL," _
          & "[ReceiptDate]  [nvarchar] (10) NULL," _
          & "[AssesseeLock] [nvarchar](10) NULL," _
          & "[WithinDueDate] NVARCHAR(max) NULL, [Audited] [nvarchar] (10) NULL," _
          & "[RetFileSec] [nvarchar](100) NULL)"

        ' With no key on ReturnInfo25, several rows may describe the same AssesseeNo and AY;
        ' readers must choose among them.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Only OS_ExmptUS10Income is numeric(18,0); the acknowledgement, form and form-date
        ' columns are text of up to 200 characters. There is no key, so if only one set of rows
        ' per AssesseeNo and AY is wanted, the code that saves them must remove the earlier rows
        ' itself.
        StrSql = "CREATE TABLE [OS_ExemptUS10]([AssesseeNo] [bigint] Not NULL," _
           & "[AY] [nvarchar](10) NULL," _
           & "[OS_ExmptUS10Nature] [nvarchar](200) NULL," _
           & "[OS_ExmptUS10Oth] [nvarchar](200) NULL," _
           & "[OS_ExmptUS10Income] [numeric](18,0) null," _
           & "[OS_ExmptUS10AckNo] [nvarchar](200) NULL," _
           & "[OS_ExmptUS10FormFiled] [nvarchar](200) NULL," _
           & "[OS_ExmptUS10FormFiledDate] [nvarchar](200) NULL)"

        ' Column names here carry the OS_ prefix, so queries against OS_ExemptUS10 cannot reuse
        ' plain names such as Income.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' ExmptDTAATRCobtained is limited to 50 characters while the other text columns allow 200.
        ' OSExmptIncomeDTAA is the single numeric column and, with scale 0, keeps whole units
        ' only.
        StrSql = "CREATE TABLE [OS_ExemptDTAA]([AssesseeNo] [bigint] Not NULL," _
           & "[AY] [nvarchar](10) NULL," _
           & "[OSExmptIncomeDTAA] [numeric](18,0) null," _
           & "[ExmptDTAAIncType] [nvarchar](200) NULL," _
           & "[OS_ExmptDTAACountryName] [nvarchar](200) NULL," _
           & "[OS_ExmptDTAACountryCode] [nvarchar](200) NULL," _
           & "[OS_ExmptDTAAArticle] [nvarchar](200) NULL," _
           & "[ExmptDTAAIncomeHead] [nvarchar](200) NULL," _
           & "[ExmptDTAATRCobtained] [nvarchar](50) NULL)"

        ' OS_ExemptDTAA has neither an identity nor a row number, so individual rows are told
        ' apart only by their column values.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Both the form filing date and the acknowledgement are text. FrmFilingDate allows 50
        ' characters and UDIDNo 100.
        StrSql = "CREATE TABLE [Details80U]([AssesseeNo] [bigint] Not NULL," _
           & "[AY] [nvarchar](10) NULL," _
           & "[DisableNature] [nvarchar](200) NULL," _
           & "[FrmFilingDate] [nvarchar](50) NULL," _
           & "[frmAckNo] [nvarchar](200) NULL," _
           & "[UDIDNo] [nvarchar](100) NULL)"

        ' The same column names DisableNature, FrmFilingDate, frmAckNo and UDIDNo appear again in
        ' Details80DD further down.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' RowId is an int identity that starts at 1 and rises by 1 up to 2,147,483,647. It is not
        ' declared as a primary key, so no index is built on it. AssesseeNo accepts NULL here.
        StrSql = "CREATE TABLE [dbo].[Form10IEADetls] " _
            & "([RowId] [int] IDENTITY(1,1) Not NULL," _
            & "[AssesseeNo] BIGINT NULL," _
           & "[AY] NVARCHAR (10) NULL, " _
           & "[Form10IEAAckDate] NVARCHAR (50) NULL, " _
           & "[Form10IEAAckno] NVARCHAR (50) NULL," _
           & "[OutnewtaxRegime115BAC] NVARCHAR (50) NULL)"

        ' If Form10IEADetls already exists, its current columns stay as they are even when the
        ' statement above lists different ones.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Same shape as Form10IEADetls, with its own column names. The two tables are independent;
        ' a row lands in one or the other depending on which table a caller writes to.
        StrSql = "CREATE TABLE [dbo].[Form10IFADetls] " _
            & "([RowId] [int] IDENTITY(1,1) Not NULL," _
            & "[AssesseeNo] BIGINT NULL," _
           & "[AY] NVARCHAR (10) NULL, " _
           & "[Form10IFAAckDate] NVARCHAR (50) NULL, " _
           & "[Form10IFAAckno] NVARCHAR (50) NULL," _
           & "[OptednewtaxRegime115BAE] NVARCHAR (50) NULL)"

        ' As in Form10IEADetls, RowId here is generated by the server and must be left out of
        ' inserts.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Only paidAmount is numeric; BSRCode, BankName, DateofDeposit and ChallanSrNo are
        ' 200-character text. A payment stored twice appears twice, since nothing is unique.
        StrSql = "CREATE TABLE [Schedule115TDPaymentDetails]([AssesseeNo] [bigint] Not NULL," _
                & "[AY] [nvarchar](10) NULL," _
                & "[BSRCode] [nvarchar](200) NULL," _
                & "[BankName] [nvarchar](200) NULL," _
                 & "[DateofDeposit] [nvarchar](200) NULL," _
                  & "[ChallanSrNo] [nvarchar](200) NULL," _
                & "[paidAmount] [numeric](18,0) NULL)"

        ' Rows of Schedule115TDPaymentDetails are linked to the Schedule115TD summary only by
        ' sharing AssesseeNo and AY.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' There are no computed columns: totals such as FMVTot and NetPayable are stored exactly
        ' as given. The database does not check, for example, that FMVTot equals FMVSec10 plus
        ' FMV12AB plus FMV115TD, so the writing code has to compute such totals. SpecifyDate115TD
        ' is the one text column among fourteen numeric ones.
        StrSql = "CREATE TABLE [Schedule115TD]([AssesseeNo] [bigint] Not NULL," _
               & "[AY] [nvarchar](10) NULL," _
               & "[AggregateFMV] [numeric](18,0) NULL," _
               & "[LessTotLiable] [numeric](18,0) NULL," _
                & "[AssetsNetValue] [numeric](18,0) NULL," _
                 & "[FMVSec10] [numeric](18,0) NULL," _
                  & "[FMV12AB] [numeric](18,0) NULL," _
                  & "[FMV115TD] [numeric](18,0) NULL," _
                  & "[FMVTot] [numeric](18,0) NULL," _
                  & "[AssestLiable] [numeric](18,0) NULL," _
                  & "[AccretedIncome] [numeric](18,0) NULL," _
                & "[AdditionalIncome] [numeric](18,0) NULL," _
                & "[Interest115TE] [numeric](18,0) NULL," _
              & "[SpecifyDate115TD] [nvarchar](200) NULL," _
                   & "[AdditionalTAXandINT] [numeric](18,0) NULL," _
                   & "[PaidTAXandINT] [numeric](18,0) NULL," _
                   & "[NetPayable] [numeric](18,0) NULL)"

        ' A rerun leaves any existing Schedule115TD rows in place, since its CREATE simply fails.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' DeductionAmt is the only numeric column; FirstAY and DateofRegist are stored as
        ' 200-character text.
        StrSql = "CREATE TABLE [Details80LA]([AssesseeNo] [bigint] Not NULL," _
         & "[AY] [nvarchar](10) NULL," _
         & "[Typeofentity] [nvarchar](200) NULL," _
         & "[TypeofIncome] [nvarchar](200) NULL," _
         & "[AuthoReigistration] [nvarchar](200) NULL," _
         & "[DateofRegist] [nvarchar](200) NULL," _
         & "[RegistrationNo] [nvarchar](200) NULL," _
         & "[FirstAY] [nvarchar](200) NULL," _
         & "[DeductionAmt] [numeric](18,0) NULL)"


        ' The two blank lines before this command carry no meaning; the statement text was fully
        ' built above.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Shares FirstAY and DeductionAmt with Details80LA but replaces the entity and
        ' registration fields with incorporation, business and certificate columns.
        StrSql = "CREATE TABLE [Details80IAC]([AssesseeNo] [bigint] Not NULL," _
         & "[AY] [nvarchar](10) NULL," _
         & "[DateIncorporation] [nvarchar](200) NULL," _
         & "[NatureofBuss] [nvarchar](200) NULL," _
         & "[CertificateNo] [nvarchar](200) NULL," _
         & "[FirstAY] [nvarchar](200) NULL," _
         & "[DeductionAmt] [numeric](18,0) NULL)"

        ' Details80IAC, like Details80LA, requires only AssesseeNo to be present.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' Extends the Details80U layout with DependType, DependPAN and DependAadhaar, each
        ' allowing 200 characters.
        StrSql = "CREATE TABLE [Details80DD]([AssesseeNo] [bigint] Not NULL," _
           & "[AY] [nvarchar](10) NULL," _
           & "[DisableNature] [nvarchar](200) NULL," _
           & "[DependType] [nvarchar](200) NULL," _
           & "[DependPAN] [nvarchar](200) NULL," _
           & "[DependAadhaar] [nvarchar](200) NULL," _
           & "[FrmFilingDate] [nvarchar](50) NULL," _
           & "[frmAckNo] [nvarchar](200) NULL," _
           & "[UDIDNo] [nvarchar](100) NULL)"

        ' Both Details80U and Details80DD keep UDIDNo at 100 characters, so the same value fits
        ' either table.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' Matches Contribution80GGB without its Name and PAN columns. Code shared between the two
        ' tables must not write Name or PAN here, or the INSERT fails with an invalid column name.
        StrSql = "CREATE TABLE [Contribution80GGC]([AssesseeNo] [bigint] Not NULL," _
              & "[AY] [nvarchar](10) NULL," _
              & "[ContributionDate] [nvarchar](20) NULL," _
              & "[CashContribution] [numeric](18, 0) NULL," _
              & "[OthContribution] [numeric](18, 0) NULL," _
              & "[Totalcontribution] [numeric](18, 0) NULL," _
              & "[Eligiblecontribution] [numeric](18, 0) NULL," _
              & "[TransactionRefr] [nvarchar](200) NULL," _
              & "[IFSCCode] [nvarchar](100) NULL)"


        ' Contribution80GGC's Eligiblecontribution is stored, not derived from Totalcontribution.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' The four PartB3I columns are 20-character text, and the remaining columns are
        ' numeric(18,0). totalPartB33x and totalPartB34vi follow their item columns, but the
        ' database does not add them up. If the totals should match their items, the saving code
        ' has to compute them.
        StrSql = "CREATE TABLE [AOPTrustSchPartB3]([AssesseeNo] [bigint] Not NULL," _
                & "[AY] [nvarchar](10) NULL," _
                & "[PartB3Ia] [nvarchar](20) Null," _
                & "[PartB3Ib] [nvarchar](20) NULL," _
                & "[PartB3Ic] [nvarchar](20) NULL," _
                & "[PartB3Id] [nvarchar](20) NULL," _
                & "[PartB31] [numeric](18,0) Null," _
                & "[PartB32] [numeric](18,0) Null," _
                & "[PartB33i] [numeric] (18,0) Null," _
                & "[PartB33ii] [numeric](18,0) Null," _
                & "[PartB33iii] [numeric](18,0) Null," _
                & "[PartB33iv] [numeric](18,0) Null," _
                & "[PartB33v] [numeric](18,0) Null," _
                & "[PartB33vi] [numeric](18,0) Null," _
                & "[PartB33vii] [numeric](18,0) Null," _
                & "[PartB33viii] [numeric](18,0) Null," _
                & "[PartB33ix] [numeric](18,0) Null," _
                & "[totalPartB33x] [numeric](18,0) Null," _
                & "[PartB34i] [numeric](18,0) Null," _
                & "[PartB34ii] [numeric](18,0) Null," _
                & "[PartB34iii] [numeric](18,0) Null," _
                & "[PartB34iv] [numeric](18,0) Null," _
                & "[PartB34v] [numeric](18,0) Null," _
                & "[totalPartB34vi] [numeric](18,0) Null," _
                & "[PartB35] [numeric](18,0) Null," _
                & "[SumPartB36] [numeric](18,0) Null)"

        ' The "Null" and "NULL" spellings mixed in the statement above are equivalent, since SQL
        ' keywords ignore case.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Runs TaxRateTable between the two groups of CREATE statements. If it raises an error it
        ' does not handle itself, the error comes back here, and On Error Resume Next resumes at
        ' the statement after this call. The remaining tables are therefore still created.
        TaxRateTable()


        ' AY here is NOT NULL and 50 characters wide, unlike the 10-character AY in many tables.
        ' col7 is the one numeric column among fifteen generic ones, and col15 is varchar, which
        ' holds non-Unicode text. ON [PRIMARY] TEXTIMAGE_ON [PRIMARY] puts both the row data and
        ' the nvarchar(max) data in the PRIMARY filegroup.
        StrSql = "CREATE TABLE [dbo].[AISReport]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[HeadName] [nvarchar](50) NULL,[Col1] [nvarchar](max) NULL,[col2] [nvarchar](max) NULL,[col3] [nvarchar](max) NULL,[col4] [nvarchar](max) NULL,[col5] [nvarchar](max) NULL,[col6] [nvarchar](max) NULL,[col7] numeric(18,0) NULL,[col8] [nvarchar](max) NULL,[col9] [nvarchar](max) NULL,[col10] [nvarchar](max) NULL,[col11] [nvarchar](max) NULL,[col12] [nvarchar](max) NULL,[col13] [nvarchar](max) NULL,[col14] [nvarchar](max) NULL,[col15] [varchar](20) NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"

        ' Because AY is NOT NULL, an AISReport insert without AY fails even though most of its
        ' other columns may be left empty.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' DepYear, RevRet and UpdRet are 20-character text; no numeric column exists in ITRUDep.
        StrSql = "CREATE TABLE [ITRUDep]([AssesseeNo] [bigint] Not NULL," _
                        & "[AY] [nvarchar](10) NULL," _
                        & "[DepYear] [nvarchar](20) Null," _
                        & "[RevRet] [nvarchar](20) NULL," _
                        & "[UpdRet] [nvarchar](20) NULL)"

        ' Rows of ITRUDep have no key, so repeated saves accumulate unless the caller clears old
        ' rows.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' RowID is a bigint identity without a key, and col1 to col11 are untyped nvarchar(max).
        ' Writing "[col4][nvarchar](Max)" without a space is accepted because the closing bracket
        ' already ends the identifier.
        StrSql = "CREATE TABLE [UdinDetails]([RowID] bigint IDENTITY(1,1) Not NULL," _
            & "[col1] [nvarchar](max) Null," _
            & "[col2] [nvarchar](max) NULL," _
            & "[col3] [nvarchar](max) NULL,[col4][nvarchar](Max) NULL ,[col5][nvarchar](Max) NULL ,[col6][nvarchar](Max) NULL,[col7] [nvarchar](Max) NULL,[col8] [nvarchar](Max) NULL,[col9] [nvarchar](Max) NULL,[col10] [nvarchar](Max) NULL,[col11] [nvarchar](Max) NULL)"

        ' UdinDetails has no AssesseeNo column, so its rows are not tied to an assessee by the
        ' schema.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Amount and Balance are numeric(18,0), and Balance is stored as given, not computed from
        ' Amount. If a stored Balance of 1000 is followed by an Amount of 500, the new row's 1500
        ' has to be calculated and written by the caller.
        StrSql = "CREATE TABLE [FinTrans]([RowID] bigint IDENTITY(1,1) Not NULL," _
                & "[AssesseeNo] bigint Not Null," _
            & "[ReceiptNo] [nvarchar](max) NULL," _
            & "[BDate] [nvarchar](50) NULL," _
            & "[Amount] numeric(18,0) Null," _
            & "[Balance] numeric(18,0) Null," _
            & "[Remark] [nvarchar](Max) NULL)"

        ' RowID in FinTrans only rises, so it gives insertion order even though BDate is text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' The column order differs from most tables here: AssesseeNo and AY come last, and both
        ' are NOT NULL. An INSERT without a column list must give values in the order FileDesc,
        ' FileDate, FileName, AssesseeNo, AY.
        StrSql = "CREATE TABLE [File154]([FileDesc] [nvarchar](max) NULL," _
                & "[FileDate] [nvarchar](10) NULL," _
                & "[FileName] [nvarchar](max) NULL," _
                & "[AssesseeNo] [bigint] Not NULL," _
                & "[AY] [nvarchar](20) Not NULL)"

        ' File154 keeps FileDate at 10 characters, so a longer value is rejected.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Stores the list as description and amount pairs, one row per line item. New items need
        ' no schema change, only new BSDesc values.
        StrSql = "CREATE TABLE [FinITR7BS]([AssesseeNo] [bigint] Not NULL," _
               & "[AY] [nvarchar](10) NULL," _
               & "[BSDesc] [nvarchar](200) null," _
               & "[BSAmount] [numeric](18,0) null)"

        ' With no order column in FinITR7BS, the sequence of rows read back is not guaranteed
        ' unless the query sorts them.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' BalanceAmount is stored beside AmountToBeApplied, AmountAppliedCurrAY and
        ' AmountNotAppliedCurrAY, but no constraint ties it to them. Any arithmetic between these
        ' columns is left to the writing code.
        StrSql = "CREATE TABLE [ScheduleD]([AssesseeNo] [bigint] Not NULL," _
              & "[AY] [nvarchar](10) NULL," _
              & "[AppliedYear] [nvarchar](200) null," _
              & "[AmountAppliedPY] [numeric](18,0) null," _
              & "[DeemedApplicationReason] [nvarchar](max) null," _
              & "[AmountToBeApplied] [numeric](18,0) null," _
              & "[AmountAppliedCurrAY] [numeric](18,0) null," _
              & "[ReasonDesc] [nvarchar](200) null," _
              & "[AmountNotAppliedCurrAY] [numeric](18,0) null," _
              & "[BalanceAmount] [numeric](18,0) null)"

        ' AppliedYear is 200-character text in ScheduleD, not a number.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' OpeningBlc and ClosingBlc are separate numeric columns, so a closing balance is whatever
        ' the caller writes, not opening plus movements.
        StrSql = "CREATE TABLE [ScheduleJ_A1]([AssesseeNo] [bigint] Not NULL," _
             & "[AY] [nvarchar](10) NULL," _
             & "[CorpusDonation] [nvarchar](200) null," _
             & "[OpeningBlc] [numeric](18,0) null," _
             & "[ReceivedCorpus] [numeric](18,0) null," _
             & "[AppliedPY] [numeric](18,0) null," _
             & "[AmtDepositedBack] [numeric](18,0) null," _
             & "[FinacialYr] [nvarchar](200) null," _
             & "[ClosingBlc] [numeric](18,0) null," _
             & "[Investment_11_5] [numeric](18,0) null," _
             & "[Investment_11_5_Other] [numeric](18,0) null)"

        ' ScheduleJ_A1 and ScheduleJ_A2 share FinacialYr, ClosingBlc and the Investment_11_5
        ' columns.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Like ScheduleJ_A1, but with LoanBorrow and Repayment in place of CorpusDonation,
        ' ReceivedCorpus and AmtDepositedBack.
        StrSql = "CREATE TABLE [ScheduleJ_A2]([AssesseeNo] [bigint] Not NULL," _
             & "[AY] [nvarchar](10) NULL," _
             & "[OpeningBlc] [numeric](18,0) null," _
             & "[LoanBorrow] [numeric](18,0) null," _
             & "[AppliedPY] [numeric](18,0) null," _
             & "[Repayment] [numeric](18,0) null," _
             & "[FinacialYr] [nvarchar](200) null," _
             & "[ClosingBlc] [numeric](18,0) null," _
             & "[Investment_11_5] [numeric](18,0) null," _
             & "[Investment_11_5_Other] [numeric](18,0) null)"

        ' ScheduleJ_A2 has no key either, so each saved line is a separate row.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' PAN and PinCode are limited to 10 characters, and a longer entry fails with a truncation
        ' error. The vbTab before CashDonation is only whitespace inside the SQL text.
        StrSql = "CREATE TABLE [Schedule80RA]([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) NULL," _
            & "[strDonation] [nvarchar](max) NULL," _
            & "[DonationFor] [nvarchar](max) NULL," _
            & vbTab & "[CashDonation] [numeric](18, 0) NULL," _
            & "[DonationAmt] [numeric](18, 0) NULL," _
            & "[DonationTotal] [numeric](18, 0) NULL," _
            & "[DonationEligible] [numeric](18, 0) NULL," _
            & "[PAN] [nvarchar](10) NULL," _
            & "[Address1] [nvarchar](200) NULL," _
            & "[City] [nvarchar](100) NULL," _
            & "[State] [nvarchar](100) NULL," _
            & "[PinCode] [nvarchar](10) NULL)"
        ' Donation80GGA, created further down, uses exactly the same columns, so one mapping
        ' routine can serve both tables.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'ITRU
        StrSql = "CREATE TABLE [ITRU]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](50) NULL,[AssName] [varchar](max) NULL,[PAN] [nvarchar](20) NULL,[AdhaarNo] [nvarchar](20) NULL,[AadharId] [nvarchar](100) NULL,[Wfield] [nvarchar](max) NULL,[Ackno][nvarchar](max) NULL,[OriginalDate] [nvarchar](max) NULL,[secthprov] [nvarchar](max) NULL,[Itr] [nvarchar](max) NULL,[Taxcre] [nvarchar](max) NULL,[Revretu] [nvarchar](max) NULL,[Updretu] [nvarchar](max) NULL,[Incsal] [numeric](18, 0) NULL,[Inchp] [numeric](18, 0) NULL,[IncBp] [numeric](18, 0) NULL,[Inccg] [numeric](18, 0) NULL,[Incothe] [numeric](18, 0) NULL,[TotaddInc] [numeric](18, 0) NULL,[Totinc] [numeric](18, 0) NULL,[TotBTI] [numeric](18, 0) NULL,[Amtpay] [numeric](18, 0) NULL, [Amtref] [numeric](18, 0) NULL,[Amtvalidret] [numeric](18, 0) NULL,[Refuclaime] [numeric](18, 0) NULL,[Totrefissue] [numeric](18, 0) NULL,[Retofinc] [numeric](18, 0) NULL,[Regasstax] [numeric](18, 0) NULL,[Refuissue] [numeric](18, 0) NULL,[Refunotissue] [numeric](18, 0) NULL,[Addinc] [numeric](18, 0) NULL,[Netmt] [numeric](18, 0) NULL,[Taxpaid] [numeric](18, 0) NULL,[Taxdue] [numeric](18, 0) NULL,[Relief89] [numeric](18, 0) NULL,[Namever] [varchar](max) NULL,[Verperpan] [varchar](max) NULL,[Capacity] [varchar](max) NULL,[Place] [varchar](max) NULL,[FatherName] [varchar](max) NULL,[Upto12] [nvarchar](50) NULL,[Between12to24] [nvarchar](50) NULL,[Retpreviously] [nvarchar](50) NULL,[IncnotRep] [nvarchar](50) NULL,[wrongHeadInc] [nvarchar](50) NULL,[Reducarfwd] [nvarchar](50) NULL,[ReduunabsDepr] [nvarchar](50) NULL,[RedTaxcredit] [nvarchar](50) NULL,[wrongRateTax] [nvarchar](50) NULL,[OtherRate] [nvarchar](50) NULL,[PreFiledRet] [nvarchar](50) NULL)"
        ' The ITRU statement above is one long string. AssesseeNo accepts NULL, the name and
        ' verification columns are varchar(max) with non-Unicode text, and flag columns such as
        ' Upto12 and PreFiledRet are 50-character text rather than bit or tinyint.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        '29042025 ITRU
        StrSql = "CREATE TABLE [ITRUTaxDetails]([AssesseeNo] [nvarchar](50) NULL,[AY] [varchar](50) NULL,[PaymentType] [varchar](50) NULL,[Bsrcode] [nvarchar](50) NOT NULL,[Paymdate] [nvarchar](50) NULL,[Challanno] [nvarchar](50) NULL,[Amt] [numeric](18, 0) NULL)"
        ' In ITRUTaxDetails, AssesseeNo is nvarchar(50) rather than bigint. Comparing it with a
        ' bigint AssesseeNo makes SQL Server convert the text to bigint, and a non-numeric value
        ' there makes the query fail. Bsrcode is the only NOT NULL column.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        '30-04-2025 create table form10BD

        StrSql = "create table [Form10BD]([AssesseeNo] [bigint] not null," _
        & "[AY] [nvarchar](10) null," _
        & "[preAck] [nvarchar](MAX) null," _
        & "[IDCode][nvarchar](MAX) null," _
        & "[UINumber] [nvarchar](MAX) null," _
        & "[SectionCode] [nvarchar](MAX) null," _
        & "[URN] [nvarchar](MAX) null," _
        & "[DateIssuance] [nvarchar](MAX) null," _
        & "[DonerName] [nvarchar](MAX) null," _
        & "[DonerAdd][nvarchar](MAX) null," _
        & "[DonationType][nvarchar](MAX) null," _
        & "[ModeOfReceipt][nvarchar](MAX) null," _
        & "[DonationAmt][numeric](18,0) null," _
        & "[RevisedType][nvarchar](MAX) null," _
        & "[ReturnType][nvarchar](MAX) null)"


        ' The Form10BD statement above is written in lower case, which SQL accepts. Only
        ' AssesseeNo is NOT NULL, and DonationAmt is the single numeric column among twelve
        ' nvarchar(max) columns. Writing "[IDCode][nvarchar](MAX)" without a space is accepted.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'create table for clause of seventh proviso
        StrSql = "create table [ClauseivSeventhProviso]([AssesseeNo] [bigint] not null," _
                & "[AY] [nvarchar](10) null," _
                & "[Nature] [nvarchar](MAX) null," _
                & "[clauseamt] [numeric](18,0) null)"

        ' ClauseivSeventhProviso stores one nature text and one whole-number amount per row;
        ' clauseamt is rounded to scale 0.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'create table for retirement benefit 89A
        StrSql = "create table [Retirementbenefit89A]([AssesseeNo] [bigint] not null," _
                & "[AY] [nvarchar](10) null," _
                & "[IncDesc] [nvarchar](MAX) null," _
                & "[IncAmount] [numeric](18,0) null," _
                & "[IncDate] [nvarchar](20) null)"

        ' Retirementbenefit89A keeps IncDate as 20-character text and IncAmount as numeric(18,0).
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'create table for work done on
        StrSql = "Create table [dbo].[WorkDoneOn]([AssesseeNo] [bigint] not null," _
                & "[AY] [nvarchar](10) null," _
                & "[WorkDesc] [nvarchar](MAX) null," _
                & "[WorkDate] [nvarchar](Max) null)"

        ' WorkDoneOn stores both WorkDesc and WorkDate as nvarchar(max), so dates there are sorted
        ' as text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'create table for registration detail.
        StrSql = "CREATE TABLE [RegistrationDetails](" _
                 & "[UserID] [nvarchar](max) NULL," _
                 & "[Location] [nvarchar](max) NULL," _
                 & "[TPCRN] [nvarchar](max) NULL," _
                 & "[Password] [nvarchar](max) NULL," _
                 & "[LicenseComputerName] [nvarchar](max) NULL," _
                 & "[SiteKeyComputerName] [nvarchar](max) NULL," _
                 & "[SiteKey] [nvarchar](max) NULL," _
                 & "[LicenseKey] [nvarchar](max) NULL," _
                 & "[BlockLicense] [tinyint] NULL," _
                 & "[IsMultiuser] [tinyint] NULL)"

        ' RegistrationDetails has no key and every column accepts NULL, so it can hold any number
        ' of rows. BlockLicense and IsMultiuser are tinyint values in the range 0 to 255.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' ID is a bigint identity and the clustered primary key, so rows are kept in ID order. Sec
        ' is smallint, holding -32,768 to 32,767. The trailing ";" is accepted at the end of the
        ' batch.
        StrSql = "CREATE TABLE [ReportTable2022](" _
            & "[ID] [bigint] IDENTITY(1,1) Not NULL," _
             & "[Sec] [smallint] NULL," _
             & "[Description] [nvarchar](max) NULL," _
             & "[Encloser] [nvarchar](max) NULL," _
             & "[Col1] [numeric](18, 0) NULL," _
             & "[Und1] [nvarchar](50) NULL," _
             & "[Col2] [numeric](18, 0) NULL," _
             & "[Und2] [nvarchar](50) NULL," _
             & "[Col3] [numeric](18, 0) NULL," _
             & "[Und3] [nvarchar](50) NULL," _
             & "[DescUnd] [nvarchar](50) NULL," _
             & "[AssesseeNo] [bigint] NULL," _
             & "[AY] [nvarchar](10) NULL, " _
            & "CONSTRAINT [PK_ReportTable2022] PRIMARY KEY CLUSTERED " _
            & "([ID] ASC));"

        ' The three Col and Und pairs in ReportTable2022 each keep a whole-number value next to a
        ' 50-character text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' decimal(18,0) is the same type as numeric(18,0), so OSIncome and TotTax behave like the
        ' other amounts. The treaty and rate fields are text, so a rate such as 12.5 is stored as
        ' the string '12.5' and must be parsed before use.
        StrSql = "CREATE TABLE [dbo].[OS_SPI] ( " _
            & "[AssesseeNo] BIGINT NULL," _
           & "[AY] NVARCHAR (10) NULL, " _
           & "[OSIncome] decimal(18,0) NULL," _
           & "[IncType] NVARCHAR (100) NULL, " _
           & "[TotTax] decimal(18,0) NULL, " _
           & "[OS_CountryName] NVARCHAR (100) NULL, " _
           & "[OS_CountryCode] NVARCHAR (100) NULL, " _
           & "[OS_Article] NVARCHAR (100) NULL, " _
           & "[RateperTreaty] NVARCHAR (100) NULL, " _
           & "[TRCobtained] NVARCHAR (100) NULL," _
           & "[SecITAct] NVARCHAR (100) NULL," _
           & "[RateITAct] NVARCHAR (100) NULL," _
           & "[AppRate] NVARCHAR (100) NULL);"
        ' OS_SPI has neither a key nor a row number, so rows are told apart only by their
        ' contents.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' RowId is again an int identity without a primary key. CurrentAYStatus allows 100
        ' characters, while the acknowledgement columns allow 50.
        StrSql = "CREATE TABLE [dbo].[Form10IEDetls] " _
               & "([RowId] [int] IDENTITY(1,1) Not NULL," _
            & "[AssesseeNo] BIGINT NULL," _
           & "[AY] NVARCHAR (10) NULL, " _
           & "[AckDate] NVARCHAR (50) NULL, " _
           & "[Ackno] NVARCHAR (50) NULL," _
           & "[CurrentAYStatus] NVARCHAR (100) NULL," _
           & "[NewTaxRegimeAY2122] NVARCHAR (50) NULL);"
        ' Form10IEDetls, Form10IEADetls and Form10IFADetls are three independent tables with the
        ' same RowId, AssesseeNo and AY columns.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Each deduction is one row with a 200-character type, a 50-character date text and a
        ' whole-number amount.
        StrSql = "CREATE TABLE [dbo].[Schedule80M] ( " _
           & "[AssesseeNo] BIGINT NULL," _
           & "[AY] NVARCHAR (10) NULL, " _
           & "[DedType] NVARCHAR (200) NULL, " _
           & "[DedDate] NVARCHAR (50) NULL, " _
           & "[DedAmount] decimal(18,0) NULL);"
        ' Schedule80M allows NULL in AssesseeNo, so rows without an owner can be stored.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Five period amounts sit side by side in one row per CGDesc; no total column exists, so
        ' any total is summed by the reader.
        StrSql = "CREATE TABLE [dbo].[CG111A97A] ( " _
          & "[AssesseeNo] BIGINT NULL," _
          & "[CGDesc] NVARCHAR (50) NULL," _
          & "[AY] NVARCHAR (10) NULL," _
          & "[UptoJune] decimal(18,0) NULL, " _
          & "[UptoSep] decimal(18,0) NULL, " _
          & "[UptoDec] decimal(18,0) NULL, " _
          & "[UptoMar] decimal(18,0) NULL, " _
          & "[UptoApr] decimal(18,0) NULL);"
        ' CGDesc is limited to 50 characters, so longer descriptions are rejected in CG111A97A.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' SId is an int supplied by the caller, with no identity or key. It is the only value that
        ' separates several spouse rows for the same AssesseeNo and AY.
        StrSql = "CREATE TABLE [dbo].[SpouseDtls] ( " _
          & "[AssesseeNo] BIGINT NULL," _
          & "[AY] NVARCHAR (10) NULL, " _
          & "[SId] INT NULL," _
          & "[IncFor] NVARCHAR (50) NULL, " _
          & "[SpouseName] NVARCHAR (200) NULL, " _
          & "[SpousePAN] NVARCHAR (50) NULL, " _
          & "[SpouseAadhar] nvarchar (50) NULL, " _
          & "[SpouseRelation] nvarchar (50) NULL, " _
          & "[SpouseNatureInc] nvarchar (50) NULL, " _
          & "[SpouseAmt] decimal(18,0) NULL);"
        ' SpouseAmt is decimal(18,0), so a fractional amount is rounded to whole units.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' RowId is declared third, after AssesseeNo and AY, yet it is still the identity and the
        ' clustered primary key; column position matters to neither. Each income head has a plain
        ' and an AftSetoff column, such as SalaryInc and SalaryIncAftSetoff, and the table stores
        ' both without relating them.
        StrSql = "CREATE TABLE [dbo].[NewTaxRegimeInc] " _
            & "([AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL," _
            & "[RowId] [bigint] IDENTITY(1,1) Not NULL," _
           & "[SalaryInc] decimal(18,0) NULL,[SalaryIncAftSetoff] decimal(18,0) NULL," _
           & "[HPInc] decimal(18,0) NULL,[HPIncAftSetoff] decimal(18,0) NULL," _
           & "[BPInc] decimal(18,0) NULL,[BPIncAftSetoff] decimal(18,0) NULL," _
           & "[OSInc] decimal(18,0) NULL,[OSIncAftSetoff] decimal(18,0) NULL," _
           & "[ChaptVIADed] decimal(18,0) NULL,[TaxRegimeApp] Nvarchar (50) null," _
           & "[SpeculationAftSetOff] decimal(18,0) NULL, " _
           & "[SpecifiedAftSetoff] decimal(18,0) NULL," _
           & "[STCGAppAfterSetoff] decimal(18,0) NULL, " _
            & "CONSTRAINT [PK_NewTaxRegimeInc] PRIMARY KEY CLUSTERED " _
            & "([RowId] Asc));"
        ' Only the RowId key in NewTaxRegimeInc is unique, so the same AssesseeNo and AY may
        ' appear in several rows.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' PercentageOfShare is REAL, a four-byte floating type with about seven significant
        ' digits. 33.333333 may come back slightly different, so shares should be rounded before
        ' checking that they sum to 100. "[Address]NVARCHAR" and "nvarchar(200)NULL" parse
        ' correctly without spaces.
        StrSql = "CREATE TABLE [dbo].[ShareHolderDetails] " _
           & "([AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL, " _
           & "[ShareHolderName] NVARCHAR (50) NULL, " _
           & "[Address]NVARCHAR (50) NULL, " _
           & "[City] NVARCHAR (50) NULL, " _
           & "[State] NVARCHAR (50) NULL," _
           & "[Pincode]NVARCHAR (50) NULL, " _
           & "[PercentageOfShare] REAL NULL, " _
           & "[PAN] NVARCHAR (50) NULL," _
           & "[AadharNo] NVARCHAR (50) NULL," _
           & "[CountryName] nvarchar(200)NULL," _
           & "[ZipCode] nvarchar(10) NULL);"
        ' Name and address columns in ShareHolderDetails are only 50 characters, so a longer name
        ' fails with a truncation error.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' SharePercent is 10-character text here, unlike the REAL share column in
        ' ShareHolderDetails, so the two are compared only after conversion. HPNo links each
        ' co-owner to a property number supplied by the caller.
        StrSql = "CREATE TABLE [dbo].[HPCownerDetails] ( " _
            & "[AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL, " _
            & "[HPNo] INT NULL, " _
            & "[NameOfCowner] NVARCHAR (100) NULL, " _
            & "[PANOfCowner] NVARCHAR (50) NULL, " _
            & "[SharePercent] nvarchar (10) NULL, " _
            & "[AadharOfCowner] nvarchar (50) NULL);"
        ' HPCownerDetails has no key; removing one co-owner requires matching on several column
        ' values.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'table form 16
        StrSql = "CREATE TABLE [dbo].[Form16Receipt]" _
            & "([AY] [nvarchar](10) NULL," _
            & "[DeductorName] [nvarchar](max) NULL," _
            & "[DedAddress] [nvarchar](max) NULL," _
            & "[PAN] [nvarchar](max) NULL," _
            & "[TAN] [nvarchar](max) NULL," _
            & "[ReceiptNo1] [nvarchar](50) NULL," _
            & "[ReceiptNo2] [nvarchar](50) NULL," _
            & "[ReceiptNo3] [nvarchar](50) NULL," _
            & "[ReceiptNo4] [nvarchar](50) NULL) ON [PRIMARY] "
        ' Form16Receipt has no AssesseeNo column, so its rows are tied only by AY and the deductor
        ' fields. Four receipt-number slots, ReceiptNo1 to ReceiptNo4, are stored side by side in
        ' one row.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        '27/4/2025 General information details
        StrSql = "CREATE TABLE [dbo].[ITRGenInfo] " _
            & "([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) NULL," _
            & "[DescDtls] [nvarchar](100) NULL," _
            & "[DescValue] [nvarchar](max) NULL)"

        ' ITRGenInfo keeps general information as description and value pairs, one row per item
        ' for an AssesseeNo and AY. A new item needs no schema change, only a new DescDtls value
        ' of up to 100 characters.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'Proceeding table create
        StrSql = "CREATE TABLE [dbo].[tblProceedings](" _
            & "[RowId] [int] IDENTITY(1,1) Not NULL," _
            & "[AssesseeNo] [bigint] Not NULL," _
            & "[AssesseeName] [nvarchar](max) NULL," _
            & "[AssesseePAN] [nvarchar](50) NULL," _
            & "[AY] [nvarchar](10) NULL," _
            & "[ProceedingName] [nvarchar](max) NULL," _
            & "[ProceedingOpt] [nvarchar](100) NULL," _
            & "[ProceedingStatus] [nvarchar](100) NULL," _
            & "[LimitationDt] [nvarchar](50) NULL," _
            & "[ClosureDt] [nvarchar](50) NULL," _
            & "[NoticeID] [nvarchar](100) NULL," _
            & "[Noticeus] [nvarchar](100) NULL," _
            & "[Description] [nvarchar](max) NULL," _
            & "[Issueon] [nvarchar](50) NULL," _
            & "[DocumentID] [nvarchar](100) NULL," _
            & "[serveOn] [nvarchar](50) NULL," _
            & "[ResponceDt] [nvarchar](150) NULL," _
            & "[Remark] [nvarchar](max) NULL," _
            & "CONSTRAINT [PK_tblProceedings] PRIMARY KEY CLUSTERED " _
            & "([RowId] Asc))"
        ' tblProceedings keys rows by an int identity RowId with a clustered primary key. Dates
        ' such as LimitationDt, ClosureDt and Issueon are text, so ordering by them in SQL sorts
        ' character by character, not by calendar.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Holds the computed figures as separate whole-number columns. NetTaxPayable is not
        ' derived by the database from TotalAdditionalTax and TaxesPaid.
        StrSql = "CREATE TABLE [dbo].[ScheduleTSPADtls] ([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[AmtPrimaryAdjUs92CE_2A] [numeric](18, 0) NULL,[AdditionalIncTax18PercAbove] [numeric](18, 0) NULL,[Surcharge12Perc] [numeric](18, 0) NULL,[HealthEducationCess] [numeric](18, 0) NULL,[TotalAdditionalTax] [numeric](18, 0) NULL,[TaxesPaid] [numeric](18, 0) NULL,[NetTaxPayable] [numeric](18, 0) NULL)"
        ' AssesseeNo is required in ScheduleTSPADtls, while AY may be NULL.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' One row per deposit, with bank, branch, BSR code, date and challan number all as
        ' nvarchar(max) text and Amount as numeric.
        StrSql = "CREATE TABLE [dbo].[ScheduleTSPA] ([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[BankName] [nvarchar](max) NULL,[BranchName] [nvarchar](max) NULL,[BSRCode] [nvarchar](max) NULL,[DepositDate] [nvarchar](max) NULL,[ChallanSrNo] [nvarchar](max) NULL,[Amount] [numeric](18, 0) NULL)"
        ' ScheduleTSPA rows are linked to ScheduleTSPADtls only by matching AssesseeNo and AY.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' SavedFile is varbinary(max), which holds up to 2,147,483,647 bytes of raw file content
        ' per row, with a free-text Description beside it.
        StrSql = "CREATE TABLE [dbo].[SaveFiles] ([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[Description] [nvarchar](max) NULL,[SavedFile] [varbinary](max) NULL)"
        ' Reading SavedFile back returns the stored bytes; nothing here records a file name or
        ' type.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' Both AssesseeNo and AY are NOT NULL, and the four answer columns are 100-character text.
        ' There is no key, so one AssesseeNo and AY pair may collect several answer rows.
        StrSql = "CREATE TABLE [dbo].[BussYesNoDtls](" _
         & "[AssesseeNo] [bigint] Not NULL," _
         & "[AY] [nvarchar](10) Not NULL," _
         & "[DeemedSecApp] [nvarchar](100) NULL," _
         & "[Exceed1Crore] [nvarchar](100) NULL," _
         & "[AgregateReceive] [nvarchar](100) NULL," _
         & "[AgregateExp] [nvarchar](100) NULL)"

        ' BussYesNoDtls keeps answers as text, not bit, so readers compare strings.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' HPNo ties each interest entry to a property number; IntAmt is 50-character text rather
        ' than a number.
        StrSql = "CREATE TABLE [dbo].[HPIntBorrowCap](" _
         & "[AssesseeNo] [bigint] Not NULL," _
         & "[AY] [nvarchar](10) Not NULL," _
         & "[HPNo] [int] NULL," _
         & "[InterestFrom] [nvarchar](max) NULL," _
         & "[IntAmt] [nvarchar](50) NULL)"
        ' HPIntBorrowCap requires both AssesseeNo and AY.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' RowId is an int identity without a key. UdinRemarks is limited to 50 characters, while
        ' the other descriptive columns are nvarchar(max).
        StrSql = "CREATE TABLE [dbo].[UdinGenInfo]" _
        & "([RowId] [int] IDENTITY(1,1) Not NULL," _
         & "[AssesseeNo] [bigint] Not NULL," _
        & "[AY] [nvarchar](10) NULL," _
        & "[CAName] [nvarchar](max) NULL," _
        & vbTab & "[DocumentType] [nvarchar](max) NULL," _
        & "[CetificateType] [nvarchar](max) NULL," _
         & "[SigningDate] [nvarchar](20) NULL," _
        & "[UnderAct] [nvarchar](Max) NULL," _
        & "[DocumentDescription] [nvarchar](max) NULL," _
          & "[UdinRemarks] [nvarchar](50) NULL)"

        ' The vbTab before DocumentType in the UdinGenInfo statement is whitespace only.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' DemandYear, DemandDate and DemandAmount are text. Sums or date filters on them need
        ' conversion, and a non-numeric DemandAmount makes a CAST fail.
        StrSql = "CREATE TABLE [dbo].[DemadStatus]" _
        & "([RowId] [int] IDENTITY(1,1) Not NULL," _
         & "[AssesseeNo] [bigint] Not NULL," _
        & "[DemandYear] [nvarchar](50) NULL," _
        & "[SectionCode] [nvarchar](max) NULL," _
        & vbTab & "[DIN] [nvarchar](max) NULL," _
        & vbTab & "[DemandDate] [nvarchar](max) NULL," _
        & "[DemandAmount] [nvarchar](max) NULL," _
          & "[uploadBy] [nvarchar](150) NULL," _
           & "[RectifictionRights] [nvarchar](150) NULL," _
        & "[AssesseeName] [nvarchar](max) NULL," _
        & "[AssesseePAN] [nvarchar](50) NULL," _
        & "[Remarks] [nvarchar](max) NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"

        ' DemadStatus places its nvarchar(max) data in the PRIMARY filegroup through TEXTIMAGE_ON.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' RowNo is NOT NULL but not an identity, so the caller numbers the rows. MinorNo is an
        ' optional int that the table does not check against anything.
        StrSql = "CREATE TABLE [dbo].[OSPostOfficeInt](" _
         & "[AssesseeNo] [bigint] Not NULL," _
         & "[AY] [nvarchar](10) Not NULL," _
         & "[IncDesc] [nvarchar](max) NULL," _
         & "[IncAmount] [numeric](18, 0) NULL," _
         & "[IncType] [nvarchar](max) NULL," _
         & "[MinorNo] [int] NULL," _
         & "[RowNo] [bigint] Not NULL)"

        ' In OSPostOfficeInt, an INSERT without RowNo fails.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' ISIN is required and limited to 50 characters but has no key, so the same ISIN can be
        ' stored twice. ISINChecked is char(10), a fixed-length type: a one-character value is
        ' padded with nine spaces.
        StrSql = "CREATE TABLE [dbo].[ISINMaster](" _
         & "[ISIN] [nvarchar](50) Not NULL," _
         & "[FundName] [nvarchar](max) NULL," _
         & "[ISINChecked] [char](10) NULL)"

        ' Because of the padding, comparing ISINChecked with a short string works in =
        ' comparisons, where trailing spaces are ignored, but the value read back includes the
        ' spaces.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' AOPTrustSchIEIV and AOPTrustSchIEIII share the address columns and AmountAppliedObj and
        ' BalanceAccumulated. This table has GrossAnnualReceipts where AOPTrustSchIEIII has
        ' TotRcptVoluntaryContr and GovtGrants.
        StrSql = "CREATE TABLE [dbo].[AOPTrustSchIEIV](" _
         & "[AssesseeNo] [bigint] Not NULL," _
         & "[AY] [nvarchar](10) Not NULL," _
         & "[ObjectiveOfInstitution] [nvarchar](max) NULL," _
         & "[FlatDoorBlockNumber] [nvarchar](max) NULL," _
         & "[PremisesBuildingName] [nvarchar](max) NULL," _
         & "[RoadStreetPostOffice] [nvarchar](max) NULL," _
         & "[AreaLocality] [nvarchar](max) NULL," _
         & "[TownCityDistrict] [nvarchar](max) NULL," _
         & "[StateCodeIE] [nvarchar](max) NULL," _
         & "[PinCode] [nvarchar](max) NULL," _
         & "[GrossAnnualReceipts] [numeric](18, 0) NULL," _
         & "[AmountAppliedObj] [numeric](18, 0) NULL," _
         & "[BalanceAccumulated] [numeric](18, 0) NULL)"

        ' AOPTrustSchIEIV requires both AssesseeNo and AY.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' AOPTrustSchIEIII has the same address block as AOPTrustSchIEIV, with one more amount
        ' column.
        StrSql = "CREATE TABLE [dbo].[AOPTrustSchIEIII](" _
         & "[AssesseeNo] [bigint] Not NULL," _
         & "[AY] [nvarchar](10) Not NULL," _
         & "[ObjectiveOfInstitution] [nvarchar](max) NULL," _
         & "[FlatDoorBlockNumber] [nvarchar](max) NULL," _
         & "[PremisesBuildingName] [nvarchar](max) NULL," _
         & "[RoadStreetPostOffice] [nvarchar](max) NULL," _
         & "[AreaLocality] [nvarchar](max) NULL," _
         & "[TownCityDistrict] [nvarchar](max) NULL," _
         & "[StateCodeIE] [nvarchar](max) NULL," _
         & "[PinCode] [nvarchar](max) NULL," _
         & "[TotRcptVoluntaryContr] [numeric](18, 0) NULL," _
         & "[GovtGrants] [numeric](18, 0) NULL," _
         & "[AmountAppliedObj] [numeric](18, 0) NULL," _
         & "[BalanceAccumulated] [numeric](18, 0) NULL)"
        ' Code writing both IE tables must use the table-specific receipt column names.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' RowId is a bigint identity and clustered primary key. The IE1 and IE2 prefixes split the
        ' amounts into two groups, and IE2_AnyIncomeTaxable is 50-character text among numeric
        ' columns.
        StrSql = "CREATE TABLE [dbo].[AOPTrustScheduleIE]" _
         & "([RowId] [bigint] IDENTITY(1,1) Not NULL," _
         & "[AssesseeNo] [bigint] Not NULL," _
         & "[AY] [nvarchar](10) Not NULL," _
         & "[IE1_TotRcptVoluntaryContr] [numeric](18, 0) NULL," _
         & "[IE1_AppIncTwrdsObjInstn] [numeric](18, 0) NULL," _
         & "[IE1_AccmltnOfInc] [numeric](18, 0) NULL," _
         & "[IE2_TotRcptVoluntaryContr] [numeric](18, 0) NULL," _
         & "[IE2_AppIncTwrdsObjInstn] [numeric](18, 0) NULL," _
         & "[IE2_AccmltnOfInc] [numeric](18, 0) NULL," _
         & "[IE2_AnyIncomeTaxable] [nvarchar](50) NULL," _
         & "[IE2_IncomeFromHP] [numeric](18, 0) NULL," _
         & "[IE2_IncomeFromBP] [numeric](18, 0) NULL," _
         & "[IE2_IncomeFromCG] [numeric](18, 0) NULL," _
         & "[IE2_IncomeFromOS] [numeric](18, 0) NULL," _
         & "CONSTRAINT [PK_AOPTrustScheduleIE] PRIMARY KEY CLUSTERED " _
         & "([RowId] Asc))"
        ' Several rows may exist in AOPTrustScheduleIE for one AssesseeNo and AY, since only RowId
        ' is unique.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' OwnerType is NOT NULL as well as AssesseeNo, AY and RowNo, so an owner row without a
        ' type is rejected. RowNo is supplied by the caller.
        StrSql = "CREATE TABLE [dbo].[OwnerInfo](" _
            & "[AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[RowNo] [bigint] Not NULL," _
            & "[OwnerType] [nvarchar](max) Not NULL," _
            & "[OwnerName] [nvarchar](max) NULL," _
            & "[OwnerPAN] [nvarchar](max) NULL," _
            & "[OwnerAdd] [nvarchar](max) NULL," _
            & "[OwnerCity] [nvarchar](max) NULL," _
            & "[OwnerState] [nvarchar](max) NULL," _
            & "[OwnerPin] [nvarchar](max) NULL," _
            & "[OwnerShare] [nvarchar](max) NULL," _
            & "[OwnerCountry] [nvarchar](max) NULL," _
            & "[OwnerZip] [nvarchar](max) NULL," _
            & "[OwnerConRes] [nvarchar](max) NULL," _
            & "[OwnerTIN] [nvarchar](max) NULL," _
             & "[AadharNo] [nvarchar](Max) NULL)"
        ' All owner details in OwnerInfo, share included, are nvarchar(max) text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' SchType and SchName are required. SchCol1 to SchCol14 are fourteen generic text columns
        ' whose meaning depends on the SchType and SchName values stored with them.
        StrSql = "CREATE TABLE [dbo].[ScheduleSH_AL](" _
            & "[AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[SchType] [nvarchar](max) Not NULL," _
            & "[SchName] [nvarchar](max) Not NULL," _
            & "[SchCol1] [nvarchar](max) NULL," _
            & "[SchCol2] [nvarchar](max) NULL," _
            & "[SchCol3] [nvarchar](max) NULL," _
            & "[SchCol4] [nvarchar](max) NULL," _
            & "[SchCol5] [nvarchar](max) NULL," _
            & "[SchCol6] [nvarchar](max) NULL," _
            & "[SchCol7] [nvarchar](max) NULL," _
            & "[SchCol8] [nvarchar](max) NULL," _
            & "[SchCol9] [nvarchar](max) NULL," _
            & "[SchCol10] [nvarchar](max) NULL," _
            & "[SchCol11] [nvarchar](max) NULL," _
            & "[SchCol12] [nvarchar](max) NULL," _
            & "[SchCol13] [nvarchar](max) NULL," _
            & "[SchCol14] [nvarchar](max) NULL)"
        ' The generic columns in ScheduleSH_AL hold text, so numeric values stored there must be
        ' converted when read.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Same pattern as OSPostOfficeInt without IncType. RowNo is required and supplied by the
        ' caller.
        StrSql = "CREATE TABLE [dbo].[OSPassThroughIncDtls](" _
            & "[AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[IncDesc] [nvarchar](max) NULL," _
            & "[IncAmount] [numeric](18, 0) NULL," _
            & "[MinorNo] [int] NULL," _
            & "[RowNo] [bigint] Not NULL)"
        ' IncAmount in OSPassThroughIncDtls is a whole-number numeric.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' DividentDate is limited to 10 characters, and DividentInc is numeric(18,0). RowNo again
        ' orders rows only if the caller fills it consistently.
        StrSql = "CREATE TABLE [dbo].[OSDividendIncDtls](" _
            & "[AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[DividentFrom] [nvarchar](max) NULL," _
            & "[DividentInc] [numeric](18, 0) NULL," _
            & "[DividentDate] [nvarchar](10) NULL," _
            & "[MinorNo] [int] NULL," _
            & "[RowNo] [bigint] Not NULL)"
        ' OSDividendIncDtls rows carry MinorNo as an optional int.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' All registration details are text. AOPRegDate allows 100 characters, while the others
        ' are nvarchar(max).
        StrSql = "CREATE TABLE [dbo].[AOPTrustUnderOthITADtls]" _
            & "([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[AOPTrustUndLaw] [nvarchar](Max) NULL," _
            & "[AOPTrustDate] [nvarchar](Max) NULL," _
            & "[AOPTrustReg] [nvarchar](Max) NULL," _
            & "[AOPTrustAuth] [nvarchar](Max) NULL," _
            & "[AOPRegNo][nvarchar](max) NULL," _
            & "[AOPRegDate] [nvarchar](100) NULL)"
        ' AOPTrustUnderOthITADtls requires AssesseeNo and AY.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Eight text columns describe sections, dates, approval numbers and the options picked;
        ' none is constrained to a list of values.
        StrSql = "CREATE TABLE [dbo].[AOPTrustUnderITADtls]" _
            & "([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[AOPSec] [nvarchar](Max) NULL," _
             & "[AOPOthSec] [nvarchar](Max) NULL," _
            & "[AOPDate] [nvarchar](Max) NULL," _
            & "[AOPApproveNo] [nvarchar](Max) NULL," _
            & "[AOPAppAuth] [nvarchar](Max) NULL," _
            & "[AppnForRegAsPerNewProv] [nvarchar](Max) NULL," _
            & "[SectionRegnApplied] [nvarchar](Max) NULL," _
            & "[DateOfAppnRegnOrApprPrv] [nvarchar](Max) NULL," _
            & "[SecExempOptUndNewProvsn] [nvarchar](Max) NULL)"
        ' As with AOPTrustUnderOthITADtls, nothing prevents two rows for the same AssesseeNo and
        ' AY in AOPTrustUnderITADtls.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' TaxableTurnover and GSTAmt are numeric(20,0), two digits wider than the usual (18,0), so
        ' values up to 20 digits fit. RowNo is NOT NULL and supplied by the caller.
        StrSql = "CREATE TABLE [dbo].[GSTDetails]" _
            & "([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[GSTINNo] [nvarchar](20) NULL," _
            & "[ARN] [nvarchar](20) NULL," _
            & "[Dateoffiling] [nvarchar](20) NULL ," _
            & "[ReturnPeriod] [nvarchar](20) NULL," _
            & "[TaxableTurnover] [numeric](20,0) NULL," _
            & "[GSTAmt] [numeric](20,0) NULL," _
            & "[RowNo] [bigint] Not NULL)"
        ' GSTINNo and ARN are limited to 20 characters in GSTDetails.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' MeasurementOfLand is 10-character text, and the two flag columns are 50-character text.
        ' RowNo is required.
        StrSql = "CREATE TABLE [dbo].[AgriIncDtls]" _
            & "([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[NameOfDistrict] [nvarchar](max) NULL," _
            & "[PinCode] [nvarchar](10) NULL," _
            & "[MeasurementOfLand] [nvarchar](10) NULL," _
            & "[AgriLandOwnedFlag] [nvarchar](50) NULL," _
            & "[AgriLandIrrigatedFlag] [nvarchar](50) NULL," _
            & "[RowNo] [bigint] Not NULL)"
        ' AgriIncDtls has no amount column; it holds only descriptive land data.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' EmployerId is an int supplied by the caller that groups allowance rows per employer.
        ' SalType separates kinds of rows within one AssesseeNo and AY.
        StrSql = "CREATE TABLE [dbo].[Sal_17desc] " _
            & "([AssesseeNo]  BIGINT Not NULL, [AY] nvarchar (10) NULL," _
            & "[EmployerId]  INT NULL," _
            & "[AllowDesc]   NVARCHAR (MAX) NULL, " _
            & "[AllowAmount] numeric(18,0) NULL," _
            & "[SalType] NVARCHAR (50) NULL);"
        ' The trailing ";" after the Sal_17desc statement is accepted.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' Every value column, balances and proceeds included, is nvarchar(max) text, so totals
        ' across rows require conversion first.
        StrSql = "CREATE TABLE [dbo].[ScheduleFADtlsForeignEquityDebtInterest]" _
            & "([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[CountryName] [nvarchar](max) NULL," _
            & "[CountryCode] [nvarchar](max) NULL," _
            & "[NameOfEntity] [nvarchar](max) NULL," _
            & "[AddressOfEntity] [nvarchar](max) NULL," _
            & "[ZipCode] [nvarchar](max) NULL," _
            & "[NatureOfEntity] [nvarchar](max) NULL," _
            & "[InterestAcquiringDate] [nvarchar](max) NULL," _
            & "[InitialValOfInvstmnt] [nvarchar](max) NULL," _
            & "[PeakBalanceDuringPeriod] [nvarchar](max) NULL," _
            & "[ClosingBalance] [nvarchar](max) NULL," _
            & "[TotGrossAmtPaidCredited] [nvarchar](max) NULL," _
            & "[TotGrossProceeds] [nvarchar](max) NULL)"
        ' ScheduleFADtlsForeignEquityDebtInterest requires AssesseeNo and AY.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Follows the same all-text pattern as the previous table, with account and custodian
        ' columns instead of entity columns.
        StrSql = "CREATE TABLE [dbo].[ScheduleFADtlsForeignCustodialAcc]" _
            & "([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[CountryName] [nvarchar](max) NULL," _
            & "[CountryCode] [nvarchar](max) NULL," _
            & "[FinancialInstName] [nvarchar](max) NULL," _
            & "[FinancialInstAddress] [nvarchar](max) NULL," _
            & "[ZipCode] [nvarchar](max) NULL," _
            & "[AccountNumber] [nvarchar](max) NULL," _
            & "[FinStatus] [nvarchar](max) NULL," _
            & "[AccOpenDate] [nvarchar](max) NULL," _
            & "[PeakBalanceDuringPeriod] [nvarchar](max) NULL," _
            & "[ClosingBalance] [nvarchar](max) NULL," _
            & "[GrossAmtPaidCredited] [nvarchar](max) NULL," _
            & "[NatureOfAmount] [nvarchar](max) NULL)"
        ' AccountNumber in ScheduleFADtlsForeignCustodialAcc is nvarchar(max), so leading zeros
        ' are preserved.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Contract details and the cash or surrender value are stored as text, like the other
        ' ScheduleFADtls tables.
        StrSql = "CREATE TABLE [dbo].[ScheduleFADtlsForeignCashValueInsurance]" _
            & "([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[CountryName] [nvarchar](max) NULL," _
            & "[CountryCode] [nvarchar](max) NULL," _
            & "[FinancialInstName] [nvarchar](max) NULL," _
            & "[FinancialInstAddress] [nvarchar](max) NULL," _
            & "[ZipCode] [nvarchar](max) NULL," _
            & "[ContractDate] [nvarchar](max) NULL," _
            & "[CashValOrSurrenderVal] [nvarchar](max) NULL," _
            & "[TotGrossAmtPaidCredited] [nvarchar](max) NULL)"
        ' Three ScheduleFADtls tables are created in a row; each fails independently if it already
        ' exists.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' BuyPAN and BuyPer are 10-character text, and BuyAmount is numeric. AssetNo links a buyer
        ' to an asset number supplied by the caller, so one asset can have several buyer rows.
        StrSql = "CREATE TABLE [dbo].[CGBuyer]" _
           & "([AssesseeNo] [bigint] Not NULL," _
           & "[AY] [nvarchar](10) Not NULL," _
           & "[BuyName] [nvarchar](max) NULL," _
           & "[BuyPAN] [nvarchar](10) NULL," _
           & "[BuyPer] [nvarchar](10) NULL," _
           & "[BuyAmount] [numeric](18, 0) NULL," _
           & "[BuyAddress] [nvarchar](max) NULL," _
           & "[BuyPin] [nvarchar](max) NULL," _
           & "[AssetNo] [int] NULL," _
           & "[BuyAadhar] [nvarchar](Max) NULL," _
           & "[Buystate] [nvarchar](Max) NULL)"
        ' A buyer's percentage is text in CGBuyer, so shares have to be converted before they are
        ' added up.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Residential status and its sub-status are free text, and the four Non_Res columns are
        ' all nvarchar(max).
        StrSql = "CREATE TABLE [dbo].[Ass_ResidentStatus]" _
           & "([AssesseeNo] [bigint] Not NULL," _
          & "[AY] [nvarchar](10) Not NULL," _
          & "[ResidentialStatus] [nvarchar](max) NULL," _
          & vbTab & "[SubResStatus] [nvarchar](max) NULL," _
          & "[Non_Res_Juri] [nvarchar](max) NULL," _
          & "[Non_Res_TIN] [nvarchar](max) NULL," _
          & "[Non_Res_POI_TotPeriod] [nvarchar](max) NULL," _
          & "[Non_Res_POI_TIN] [nvarchar](max) NULL)"
        ' Ass_ResidentStatus requires AssesseeNo and AY; the vbTab before SubResStatus is
        ' whitespace.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' Share counts and prices are numeric(18,2), keeping two decimals: 10.005 is stored as
        ' 10.01. RowID is an int supplied by the caller, not an identity, and AssesseeNo accepts
        ' NULL.
        StrSql = "CREATE TABLE [dbo].[Ass_UnlistedShares]" _
            & "([AssesseeNo] [bigint] NULL," _
            & "[AY] [nvarchar](10) NULL," _
            & "[ComName] [nvarchar](max) NULL," _
            & "[ComType] [nvarchar](max) NULL," _
            & "[ComPAN] [nvarchar](10) NULL," _
            & "[OP_Shares] [numeric](18, 2) NULL," _
            & "[OP_CostAqu] [numeric](18, 2) NULL," _
            & "[Acq_Shares] [numeric](18, 2) NULL," _
            & "[Acq_Date] [nvarchar](10) NULL," _
            & "[Acq_FVPS] [numeric](18, 2) NULL," _
            & "[Acq_IssuePriceShare] [numeric](18, 2) NULL," _
            & "[Acq_PurchasePrice] [numeric](18, 2) NULL," _
            & "[ST_Shares] [numeric](18, 2) NULL," _
            & "[ST_SalesPrice] [numeric](18, 2) NULL," _
            & "[CB_Shares] [numeric](18, 2) NULL," _
            & "[CB_Acquisition] [numeric](18, 2) NULL," _
            & "[RowID] [int] NULL)"
        ' Opening, acquired, transferred and closing share counts are stored separately in
        ' Ass_UnlistedShares; the table does not check that they balance.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' DirPAN is limited to 10 characters. ShareType, DirDIN and ComType are 50-character text,
        ' and RowID is supplied by the caller.
        StrSql = "CREATE TABLE [dbo].[Ass_Company_Dir]" _
         & "([AssesseeNo] [bigint] NULL," _
         & "[AY] [nvarchar](10) NULL," _
         & "[DirName] [nvarchar](max) NULL," _
         & "[DirPAN] [nvarchar](10) NULL," _
         & "[ShareType] [nvarchar](50) NULL," _
         & "[DirDIN] [nvarchar](50) NULL," _
         & "[ComType] [nvarchar](50) NULL," _
         & "[RowID] [int] NULL)"
        ' Ass_Company_Dir allows NULL AssesseeNo, like Ass_UnlistedShares.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' Same columns as Schedule80RA, with the same 10-character PAN and PinCode limits and no
        ' key.
        StrSql = "CREATE TABLE [dbo].[Donation80GGA]([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) NULL," _
            & "[strDonation] [nvarchar](max) NULL," _
            & "[DonationFor] [nvarchar](max) NULL," _
            & vbTab & "[CashDonation] [numeric](18, 0) NULL," _
            & "[DonationAmt] [numeric](18, 0) NULL," _
            & "[DonationTotal] [numeric](18, 0) NULL," _
            & "[DonationEligible] [numeric](18, 0) NULL," _
            & "[PAN] [nvarchar](10) NULL," _
            & "[Address1] [nvarchar](200) NULL," _
            & "[City] [nvarchar](100) NULL," _
            & "[State] [nvarchar](100) NULL," _
            & "[PinCode] [nvarchar](10) NULL)"
        ' Donation80GGA is the last table created before the trust-table check.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'Remove AOPTrustScheduleAI,AOPTrustSchDesc & AOPTrust115TDBank Table
        StrSql = "select count(*) from AOPTrustScheduleAI"
        ' Counts the rows of AOPTrustScheduleAI to decide whether the three trust tables can be
        ' dropped and rebuilt with the layouts created further down.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        ' ExecuteScalar returns the count as an object, and ToString turns it into text. If the
        ' table does not exist, the call throws, the handler skips the assignment, and strValue
        ' stays Nothing.
        Dim strValue As String : strValue = strSqlCmd.ExecuteScalar.ToString()
        ' Clears the command before the conditional drops create new ones.
        strSqlCmd = Nothing
        ' Val turns the count text into a number, and Nothing becomes 0. '0' gives 0, so all three
        ' tables are dropped. '12' gives 12, so all three are kept and their later CREATE
        ' statements fail and are skipped, leaving the rows in place. Only AOPTrustScheduleAI's
        ' count is checked, so rows in AOPTrustSchDesc or AOPTrust115TDBank do not prevent their
        ' drop.
        If Val(strValue) <= 0 Then
            ' None of the CREATE statements in this sub links the three tables by foreign key, so
            ' the drop order does not matter. A drop of a table that does not exist fails and is
            ' skipped.
            StrSql = "drop table AOPTrustScheduleAI"
            strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
            strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing
            ' Dropped together with AOPTrustScheduleAI on the strength of that table's count
            ' alone.
            StrSql = "drop table AOPTrustSchDesc"
            strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
            strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

            ' The last of the three drops; all three tables are created again later in this same
            ' run.
            StrSql = "drop table AOPTrust115TDBank"
            strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
            strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing
        End If

        ' Re-opens cnTPIT if it is not open. Not applies to the whole comparison, since = binds
        ' tighter than Not in Visual Basic. Because errors above are ignored, a connection that
        ' closed earlier would otherwise make every later statement fail silently.
        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
        'create send mail log table
        StrSql = "create Table [dbo].[SendMailLog](" _
         & "[SrNo] [bigint] IDENTITY(1,1) Not NULL," _
         & "[AssesseeName] [nvarchar](max) NULL," _
         & "[PAN][nvarchar](100) NULL," _
         & "[MailSubject] [nvarchar](max) NULL," _
         & "[MailFrom] [nvarchar](max) NULL," _
         & "[MailTo] [nvarchar](max) NULL," _
         & "[MailDate] [datetime] NULL," _
         & "[PCLogin] [nvarchar](max) NULL," _
         & "[PCName] [nvarchar](max) NULL, " _
         & "CONSTRAINT [PK_SendMailLog] PRIMARY KEY CLUSTERED ([SrNo] Asc))"
        ' SendMailLog's SrNo is a bigint identity and clustered primary key, so each logged mail
        ' gets the next number. MailDate is a true datetime column, unlike the text dates in most
        ' tables, so it sorts and filters by time.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        'Financial statement Schedule IAS for companies only

        StrSql = "CREATE TABLE [dbo].[FinIASPL]" _
       & "([AssesseeNo] [bigint] Not NULL," _
       & "[FY] [nvarchar](50) Not NULL," _
       & "[GrossReceiptSales] [numeric](18, 0) NULL," _
       & "[GrossReceiptService] [numeric](18, 0) NULL," _
       & "[GrossReceiptRevenue] [numeric](18, 0) NULL," _
       & "[GrossReceiptInterest] [numeric](18, 0) NULL," _
       & "[GrossReceiptFinancial] [numeric](18, 0) NULL," _
       & "[UnionExciseDuties] [numeric](18, 0) NULL," _
       & "[ServiceTax] [numeric](18, 0) NULL," _
       & "[VAT] [numeric](18, 0) NULL," _
       & "[AnyOtherDuty] [numeric](18, 0) NULL," _
       & "[Interest] [numeric](18, 0) NULL," _
       & "[Dividend] [numeric](18, 0) NULL," _
       & "[ProfitOnSaleOfFixedAsset] [numeric](18, 0) NULL," _
       & "[ProfitOnSaleOnInvest] [numeric](18, 0) NULL," _
       & "[ProfitOnSaleOfOtherInvestment] [numeric](18, 0) NULL," _
       & "[Rent] [numeric](18, 0) NULL," _
       & "[CommissionOthIncome] [numeric](18, 0) NULL," _
       & "[ProfitOnCurrencyFluctuation] [numeric](18, 0) NULL," _
       & "[AgricultureIncome] [numeric](18, 0) NULL," _
       & "[AnyOtherIncome] [numeric](18, 0) NULL," _
       & "[ClosingStock] [numeric](18, 0) NULL," _
       & "[ClosingStockWorkInProgress] [numeric](18, 0) NULL," _
       & "[ClosingStockFinishedGood] [numeric](18, 0) NULL," _
       & "[OpeningStock] [numeric](18, 0) NULL," _
       & "[OpeningStockWorkInProgress] [numeric](18, 0) NULL," _
       & "[OpeningStockFinishedGood] [numeric](18, 0) NULL," _
       & "[Purchases] [numeric](18, 0) NULL," _
       & "[CustomDuty] [numeric](18, 0) NULL," _
       & "[CounterVailingDuty] [numeric](18, 0) NULL," _
       & "[SpecialAdditionalDuty] [numeric](18, 0) NULL," _
       & "[UnionExciseDutyOnPurchase] [numeric](18, 0) NULL," _
       & "[ServiceTaxOnPurchase] [numeric](18, 0) NULL," _
       & "[VATOnPurchase] [numeric](18, 0) NULL," _
       & "[AnyOtherTaxPaid] [numeric](18, 0) NULL," _
       & "[Freight] [numeric](18, 0) NULL," _
       & "[Consumption] [numeric](18, 0) NULL," _
       & "[PowerAndFuel] [numeric](18, 0) NULL," _
       & "[Rents] [numeric](18, 0) NULL," _
       & "[RepairsToBuilding] [numeric](18, 0) NULL," _
       & "[RepairsToMachinery] [numeric](18, 0) NULL," _
       & "[SalaryAndWages] [numeric](18, 0) NULL," _
       & "[Bonus] [numeric](18, 0) NULL," _
       & "[Reimbursement] [numeric](18, 0) NULL," _
       & "[LeaveEncashment] [numeric](18, 0) NULL," _
       & "[LeaveTravelBenefit] [numeric](18, 0) NULL," _
       & "[ContributionToSuperAnnuation] [numeric](18, 0) NULL," _
       & "[ContributionToRecgPF] [numeric](18, 0) NULL," _
       & "[ContributionToGradutyFund] [numeric](18, 0) NULL," _
       & "[ContributionToOtherFund] [numeric](18, 0) NULL," _
       & "[AnyOtherBenefit] [numeric](18, 0) NULL," _
       & "[FBTPaid] [numeric](18, 0) NULL," _
       & "[MedicalInsurance] [numeric](18, 0) NULL," _
       & "[LIP] [numeric](18, 0) NULL," _
       & "[KeyMansInsurance] [numeric](18, 0) NULL," _
       & "[OtherInsurance] [numeric](18, 0) NULL," _
       & "[WorkExpences] [numeric](18, 0) NULL," _
       & "[Entertainment] [numeric](18, 0) NULL," _
       & "[Hospitality] [numeric](18, 0) NULL," _
       & "[Conference] [numeric](18, 0) NULL," _
       & "[SalesAndPromotion] [numeric](18, 0) NULL," _
       & "[Advertisement] [numeric](18, 0) NULL," _
       & "[Commission] [numeric](18, 0) NULL," _
       & "[CommissionOthers] [numeric](18, 0) NULL," _
       & "[RoyaltyNonResident] [numeric](18, 0) NULL," _
       & "[RoyaltyOthers] [numeric](18, 0) NULL," _
       & "[ProfessionalNonResident] [numeric](18, 0) NULL," _
       & "[ProfessionalOthers] [numeric](18, 0) NULL," _
       & "[HotelBoarding] [numeric](18, 0) NULL," _
       & "[TravelingExpences] [numeric](18, 0) NULL," _
       & "[TravelingExpencesInclude] [numeric](18, 0) NULL," _
       & "[ConveyanceExpences] [numeric](18, 0) NULL," _
       & "[TelephoneExpences] [numeric](18, 0) NULL," _
       & "[GuestHouseExpences] [numeric](18, 0) NULL," _
       & "[ClubExpences] [numeric](18, 0) NULL," _
       & "[FestivalCelebrationExpences] [numeric](18, 0) NULL," _
       & "[ScholarShip] [numeric](18, 0) NULL," _
       & "[Gift] [numeric](18, 0) NULL," _
       & "[Donation] [numeric](18, 0) NULL," _
       & "[UnionExciseDutyTaxPaid] [numeric](18, 0) NULL," _
       & "[ServiceTaxPaid] [numeric](18, 0) NULL," _
       & "[VATPaid] [numeric](18, 0) NULL," _
       & "[CessPaid] [numeric](18, 0) NULL," _
       & "[AnyOtherRatePaid] [numeric](18, 0) NULL," _
       & "[AuditFee] [numeric](18, 0) NULL," _
       & "[OtherExpences] [numeric](18, 0) NULL," _
       & "[BadDebts] [numeric](18, 0) NULL," _
       & "[BadDebtsMoreThanLakh] [numeric](18, 0) NULL," _
       & "[BadDebtsLessThanLakh] [numeric](18, 0) NULL," _
       & "[ProvisionForBadDebts] [numeric](18, 0) NULL," _
       & "[OtherProvision] [numeric](18, 0) NULL," _
       & "[InterestAmount] [numeric](18, 0) NULL," _
       & "[InterestOthers] [numeric](18, 0) NULL," _
       & "[DepreciationAmount] [numeric](18, 0) NULL," _
       & "[ProvisionForCurrentTax] [numeric](18, 0) NULL," _
       & "[ProfitForDeferredTax] [numeric](18, 0) NULL," _
       & "[BalanceBFFromPreviousYear] [numeric](18, 0) NULL," _
       & "[TransferToReserveSurplus] [numeric](18, 0) NULL," _
       & "[Proposeddividend] [numeric](18, 0) NULL," _
       & "[taxondividend] [numeric](18, 0) NULL," _
       & "[taxondividendearlyyrs] [numeric](18, 0) NULL," _
       & "[RegularBookGrossReceipt] [numeric](18, 0) NULL," _
       & "[RegularBookGrossProfit] [numeric](18, 0) NULL," _
       & "[RegularBookExpenses] [numeric](18, 0) NULL," _
       & "[RegularBookNetProfit] [numeric](18, 0) NULL," _
       & vbTab & "[ProfitAfterTax] [numeric](18, 0) NULL," _
       & "[ProfitBeforeTax] [numeric](18, 0) NULL," _
       & vbTab & "[CGST] [numeric](18, 0) NULL," _
       & "[SGST] [numeric](18, 0) NULL," _
       & "[IGST] [numeric](18, 0) NULL," _
       & "[UGST] [numeric](18, 0) NULL," _
       & "[CGSTOnPurchase] [numeric](18, 0) NULL," _
       & "[SGSTOnPurchase] [numeric](18, 0) NULL," _
       & "[IGSTOnPurchase] [numeric](18, 0) NULL," _
       & "[UGSTOnPurchase] [numeric](18, 0) NULL," _
       & "[CGSTPaid] [numeric](18, 0) NULL," _
       & "[SGSTPaid] [numeric](18, 0) NULL," _
       & "[IGSTPaid] [numeric](18, 0) NULL," _
       & "[UGSTPaid] [numeric](18, 0) NULL," _
       & "[AnyOtherApp] [numeric](18, 0) NULL," _
       & "[ComprehensiveSurplus] [numeric](18, 0) NULL," _
       & "[ComprehensiveRemeasurement] [numeric](18, 0) NULL," _
       & "[ComprehensiveEquity] [numeric](18, 0) NULL," _
       & "[ComprehensiveFairValue] [numeric](18, 0) NULL," _
       & "[ComprehensiveShare] [numeric](18, 0) NULL," _
       & "[ComprehensiveOtherExpenses] [numeric](18, 0) NULL," _
       & "[ComprehensiveIncomeTax] [numeric](18, 0) NULL," _
       & "[ComprehensiveExchange] [numeric](18, 0) NULL," _
       & "[ComprehensiveDebit] [numeric](18, 0) NULL," _
       & "[ComprehensiveEffective] [numeric](18, 0) NULL," _
       & "[ComprehensiveOCIShare] [numeric](18, 0) NULL," _
       & "[ComprehensiveOtherExpenses2] [numeric](18, 0) NULL," _
       & "[ComprehensiveIncomeTax2] [numeric](18, 0) NULL" _
       & ") ON [PRIMARY]"
        ' FinIASPL, built just above, requires both AssesseeNo and FY, has more than a hundred
        ' numeric(18,0) columns and no key, and lives on the PRIMARY filegroup. Inserts should
        ' name their columns, because a positional insert depends on the exact column order. The
        ' vbTab pieces in the text are whitespace only.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' One row per amount, grouped by Header and AccountType, with a free-text Discription. FY
        ' is limited to 10 characters here, while FinIASPL allows 50.
        StrSql = "CREATE TABLE [dbo].[ITR6IASDetail]" _
            & "([AssesseeNo] [bigint] Not NULL," _
            & "[FY] [nvarchar](10) NULL," _
            & "[Header] [nvarchar](max) NULL," _
            & vbTab & "[AccountType] [nvarchar](max) NULL," _
            & vbTab & "[Discription] [nvarchar](max) NULL," _
            & vbTab & "[Amount] [numeric](18, 0) NULL" _
            & ")  ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
        ' ITR6IASDetail stores its nvarchar(max) data in the PRIMARY filegroup.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' A description and amount list per AssesseeNo and FY. Both key columns are required, but
        ' nothing stops duplicate descriptions.
        StrSql = "CREATE TABLE [dbo].[FinIASBS]" _
            & "([AssesseeNo] [bigint] Not NULL," _
            & "[FY] [nvarchar](50) Not NULL," _
            & "[Description] [nvarchar](max) NULL," _
            & "[Amount] [numeric](18, 0) NULL" _
            & ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
        ' FinIASBS rounds each Amount to whole units through numeric(18, 0).
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'Create table for deduction80D
        StrSql = "CREATE TABLE [dbo].[Deduction80D]([SrNo] [bigint] IDENTITY(1,1) Not NULL," _
            & "[AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Desc80D] [nvarchar](50) Not NULL,[PremiumDesc] [nvarchar](200) NULL,[PremiumAmt] [numeric](18, 0) NULL, " _
             & "CONSTRAINT [PK_Deduction80D] PRIMARY KEY CLUSTERED ([SrNo] Asc))"
        ' Deduction80D has a SrNo identity primary key and requires AssesseeNo, AY and Desc80D. A
        ' premium row without its description is rejected.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        '15/09/2025 Businessnaturecode Table
        StrSql = "CREATE TABLE [dbo].[BusinessNatureCode](" _
            & "[RowId] [bigint] IDENTITY(1,1) Not NULL," _
            & "[AssesseeNo] [bigint] Not NULL," _
            & "[Sector] [nvarchar](max) NULL," _
            & "[SubSector] [nvarchar](max) NULL," _
            & "[Code] [nvarchar](50) NULL," _
            & "[BusSection] [nvarchar](50) NULL, " _
            & " CONSTRAINT [PK_BusinessNatureCode] PRIMARY KEY CLUSTERED ([RowId] Asc))"
        ' BusinessNatureCode has no AY column, so its codes belong to an AssesseeNo across all
        ' years. RowId is a bigint identity and clustered primary key.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'Business BS Table 16092025
        StrSql = "CREATE TABLE [dbo].[BussBSDetails]([SrNo] [bigint] Not NULL,[BPSrNo] [bigint] Not NULL,[AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL," _
         & "[LiaDescriptions] [nvarchar](max) NULL,[LiaAmount] [numeric](18, 0) NULL," _
         & "[AssDescriptions] [nvarchar](max) NULL,[AssAmount] [numeric](18, 0) NULL)"
        ' BussBSDetails requires SrNo and BPSrNo from the caller; neither is an identity. Each row
        ' pairs one liability description and amount with one asset description and amount side by
        ' side.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' A single NOT NULL column with no key, so the table can hold several rows and readers
        ' must decide which one applies.
        StrSql = "CREATE TABLE [dbo].[LockAssPwd]([LockPwd] [nvarchar](50) Not NULL)"
        ' If LockAssPwd already exists, this fails and its stored row is kept.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' The "& _" continuation builds the same string as the "_ &" style used elsewhere; only
        ' the line-break position differs. "[FAApplicable]Nvarchar(20)" parses without a space.
        StrSql = "CREATE TABLE [dbo].[Assessee_OtherDetails] " _
            & "([AssesseeNo] BIGINT NULL," & _
              "[AY] NVARCHAR (10)  NULL," & _
              "[FAApplicable]Nvarchar(20) NULL);"
        ' Assessee_OtherDetails allows NULL in all three columns.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing
        'create table for Kisan Vikas Patra
        StrSql = "CREATE TABLE [dbo].[KisanVP]([KVPId] [bigint] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[PurDesc] [nvarchar](50) NULL,[PurFrom] [nvarchar](100) NULL,[PurDate] [nvarchar](20) NULL,[PurAmt][numeric](18, 0) NULL,[PurYear] bigint NULL,[PurMonth] bigint NULL,[PurDay] bigint NULL,[PurRate] [numeric](18, 4) NULL,[IntAmt] [numeric](18, 0) NULL,[PurMaturity] [numeric](18, 0) NULL)"
        ' KVPId is a bigint identity without a key. PurRate is numeric(18, 4), so 7.7 is stored as
        ' 7.7000, and PurYear, PurMonth and PurDay are separate bigint parts rather than one date.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' DITProfile has DITId as a bigint identity, with AssesseeNo last and nullable. Its six
        ' descriptive columns are 100-character text.
        StrSql = "CREATE TABLE [dbo].[DITProfile]([DITId] [bigint] IDENTITY(1,1) Not NULL,[PriMobileBelong] [nvarchar](100) NULL,[SecMobileBelong] [nvarchar](100) NULL,[PriEmailBelong] [nvarchar](100) NULL,[SecEmailBelong] [nvarchar](100) NULL,[JointAcName] [nvarchar](100) NULL,[AcLinkMobNo] [nvarchar](100) NULL,[AssesseeNo] [bigint] NULL)"
        ' No key exists on DITProfile besides the identity, so one AssesseeNo may have several
        ' profile rows.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'create table for aopScheduleAI section
        StrSql = "CREATE TABLE [dbo].[AOPTrustScheduleAI]" _
            & "([RowId] [bigint] IDENTITY(1,1) Not NULL," _
            & "[AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[RecptMainObjAI] [numeric](18, 2) NULL," _
            & "[RecptsIncidentalObjAI] [numeric](18, 2) NULL," _
            & "[RentAI] [numeric](18, 2) NULL," _
            & "[CommissionAI] [numeric](18, 0) NULL," _
            & "[DividendIncomeAI] [numeric](18, 0) NULL," _
            & "[InterestIncomeAI] [numeric](18, 0) NULL," _
            & "[AgricultureIncomeAI] [numeric](18, 0) NULL," _
            & "[TotalofOtherIncomesAI] [numeric](18, 0) NULL," _
            & "[TotalAIIncomeAI] [numeric](18, 0) NULL," _
            & "[RentER] [numeric](18, 0) NULL," _
            & "[RepairER] [numeric](18, 0) NULL," _
            & "[CompensationER] [numeric](18, 0) NULL," _
            & "[InsuranceER] [numeric](18, 0) NULL," _
            & "[WorkStafWelfareExpER] [numeric](18, 0) NULL," _
            & "[EntertainHospitER] [numeric](18, 0) NULL," _
            & "[AdvertisementER] [numeric](18, 0) NULL," _
            & "[CommissionER] [numeric](18, 0) NULL," _
            & "[RoyaltyER] [numeric](18, 0) NULL," _
            & vbTab & "[PrfnlCsulncyFeeER] [numeric](18, 0) NULL," _
            & "[CovncTrvlExpER] [numeric](18, 0) NULL," _
            & "[ForegTrvExpER] [numeric](18, 0) NULL," _
            & "[ShlrshipER] [numeric](18, 0) NULL," _
            & "[GiftER] [numeric](18, 0) NULL," _
            & "[DonationER] [numeric](18, 0) NULL," _
            & "[CorpusER] [numeric](18, 0) NULL," _
            & "[OthThanCorpusER] [numeric](18, 0) NULL," _
            & "[RatesTaxPaidPayGovtER] [numeric](18, 0) NULL," _
            & "[AuditFeeER] [numeric](18, 0) NULL," _
            & "[TotothRevExpER] [numeric](18, 0) NULL," _
            & "[ExpTotalER] [numeric](18, 0) NULL," _
            & "[BadDebtsER] [numeric](18, 0) NULL," _
            & "[ProvisionER] [numeric](18, 0) NULL," _
            & "[InterestER] [numeric](18, 0) NULL," _
            & "[DepAmoztionER] [numeric](18, 0) NULL," _
            & "[TotRevExpER] [numeric](18, 0) NULL," _
            & "[AddCapWorkEC] [numeric](18, 0) NULL," _
            & "[AcqtFixAsstEC] [numeric](18, 0) NULL," _
            & "[TotofAddCapAcqEC] [numeric](18, 0) NULL," _
            & "[NetTrasferCapAsstEC] [numeric](18, 0) NULL," _
            & "[Exetnus111AEC] [numeric](18, 0) NULL," _
            & "[NetTranfCapAssExeus111AEC] [numeric](18, 0) NULL," _
            & "[TotofOthCapExpEC] [numeric](18, 0) NULL," _
            & "[TotofCapExpEC] [numeric](18, 0) NULL," _
            & "[FMVTotTrustInstTD] [numeric](18, 0) NULL," _
            & "[LessTotLiaTrustInstTD] [numeric](18, 0) NULL," _
            & "[NetValAsstTD] [numeric](18, 0) NULL," _
            & "[FMVAsstAcqrdRfrdSec101TD] [numeric](18, 0) NULL," _
            & "[FMVAsstAcqPeriodFromDateCrtnTD] [numeric](18, 0) NULL," _
            & "[FMVAsstTrnfsrdSec115TD2TD] [numeric](18, 0) NULL," _
            & "[FMVTotalTD] [numeric](18, 0) NULL," _
            & "[LiabilityRespectofAsset4AboveTD] [numeric](18, 0) NULL," _
            & "[AccretedIncomeSection115TD] [numeric](18, 0) NULL," _
            & "[AddIncPay115TDMarginalRateTD] [numeric](18, 0) NULL," _
            & "[InterestPayable115TETD] [numeric](18, 0) NULL " _
            & ",[RentER2] [numeric](18, 0) NULL," _
            & "[RepairER2] [numeric](18, 0) NULL," _
            & "[CompensationER2] [numeric](18, 0) NULL," _
            & "[InsuranceER2] [numeric](18, 0) NULL," _
            & "[WorkStafWelfareExpER2] [numeric](18, 0) NULL," _
            & "[EntertainHospitER2] [numeric](18, 0) NULL," _
            & "[AdvertisementER2] [numeric](18, 0) NULL," _
            & "[CommissionER2] [numeric](18, 0) NULL," _
            & "[RoyaltyER2] [numeric](18, 0) NULL," _
            & "[PrfnlCsulncyFeeER2] [numeric](18, 0) NULL," _
            & "[CovncTrvlExpER2] [numeric](18, 0) NULL," _
            & "[ForegTrvExpER2] [numeric](18, 0) NULL," _
            & "[ShlrshipER2] [numeric](18, 0) NULL," _
            & "[GiftER2] [numeric](18, 0) NULL," _
            & "[DonationER2] [numeric](18, 0) NULL," _
            & "[CorpusER2] [numeric](18, 0) NULL," _
            & "[OthThanCorpusER2] [numeric](18, 0) NULL," _
            & "[RatesTaxPaidPayGovtER2] [numeric](18, 0) NULL," _
            & "[AuditFeeER2] [numeric](18, 0) NULL," _
            & "[TotothRevExpER2] [numeric](18, 0) NULL," _
            & "[ExpTotalER2] [numeric](18, 0) NULL," _
            & "[BadDebtsER2] [numeric](18, 0) NULL," _
            & "[ProvisionER2] [numeric](18, 0) NULL," _
            & "[InterestER2] [numeric](18, 0) NULL," _
            & "[DepAmoztionER2] [numeric](18, 0) NULL," _
            & "[TotRevExpER2] [numeric](18, 0) NULL," _
            & "[AddCapWorkEC2] [numeric](18, 0) NULL," _
            & "[AcqtFixAsstEC2] [numeric](18, 0) NULL," _
            & "[TotofAddCapAcqEC2] [numeric](18, 0) NULL," _
            & "[NetTrasferCapAsstEC2] [numeric](18, 0) NULL," _
            & "[Exetnus111AEC2] [numeric](18, 0) NULL," _
            & "[NetTranfCapAssExeus111AEC2] [numeric](18, 0) NULL," _
            & "[TotofCapExpEC2] [numeric](18, 0) NULL," _
            & "CONSTRAINT [PK_AOPTrustScheduleAI] PRIMARY KEY CLUSTERED " _
            & "([RowId] Asc))"
        ' This is the table whose row count was tested before the drops. If it was dropped, this
        ' CREATE rebuilds it with the current columns; if it held rows, the CREATE fails and the
        ' old layout stays. The first three receipt columns are numeric(18, 2), so 1500.755 is
        ' stored as 1500.76, while the rest are whole numbers, and most ER and EC columns are
        ' repeated with the suffix 2.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' BSRCode and SrlNoOfChaln are limited to 10 characters, so a longer value is rejected.
        ' RowId is a bigint identity and clustered primary key.
        StrSql = "CREATE TABLE [dbo].[AOPTrust115TDBank](" _
         & "[RowId] [bigint] IDENTITY(1,1) Not NULL, " _
         & "[AssesseeNo] [bigint] Not NULL," _
         & "[AY] [nvarchar](10) Not NULL," _
         & "[DateDep] [nvarchar](20) NULL," _
         & "[NameBankBranch] [nvarchar](200) NULL," _
         & "[BSRCode] [nvarchar](10) NULL," _
         & "[SrlNoOfChaln] [nvarchar](10) NULL," _
         & "[Amount115TD] [numeric](18, 0) NULL ," _
         & "CONSTRAINT [PK_AOPTrust115TDBank] PRIMARY KEY CLUSTERED " _
         & "([RowId] Asc))"
        ' Like AOPTrustScheduleAI, AOPTrust115TDBank is recreated here only when the drop step
        ' removed it.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' Rows hold a schedule name, description and two amounts. SchName and Discription are
        ' 200-character text.
        StrSql = "CREATE TABLE [dbo].[AOPTrustSchDesc](" _
        & "[RowId] [bigint] IDENTITY(1,1) Not NULL, " _
        & "[AssesseeNo] [bigint] Not NULL," _
        & "[AY] [nvarchar](10) Not NULL," _
        & "[SchName] [nvarchar](200) NULL, " _
        & "[Discription] [nvarchar](200) NULL, " _
        & "[TrustAmount] [numeric](18, 0) NULL," _
        & "[OthAmountEY] [numeric](18, 0) NULL," _
        & "CONSTRAINT [PK_AOPTrustSchDesc] PRIMARY KEY CLUSTERED " _
        & "([RowId] Asc))"
        ' This completes the rebuild of the three trust tables covered by the drop step.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Address parts are limited to 50 characters each, except Flat at 200 and Description at
        ' 500, and ImmAmount is a whole number.
        StrSql = "CREATE TABLE [dbo].[SchALImmovable]" _
            & "([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[Description] [nvarchar](500) NULL," _
            & "[Flat] [nvarchar](200) NULL," _
            & "[Building] [nvarchar](50) NULL," _
            & "[Road] [nvarchar](50) NULL," _
            & "[Area] [nvarchar](50) NULL," _
            & "[Town] [nvarchar](50) NULL," _
            & "[StateName] [nvarchar](50) NULL," _
            & "[Country] [nvarchar](50) NULL," _
            & "[PinCode] [nvarchar](50) NULL," _
            & "[ImmAmount] [numeric](18,0) NULL)"
        ' SchALImmovable requires AssesseeNo and AY.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' Same address layout as SchALImmovable, with NameofFirm and PAN added and AOPAmount as
        ' the amount.
        StrSql = "CREATE TABLE [dbo].[SchALAOP]" _
            & "([AssesseeNo] [bigint] Not NULL," _
            & "[AY] [nvarchar](10) Not NULL," _
            & "[NameofFirm] [nvarchar](500) NULL," _
            & "[PAN] [nvarchar](100) NULL," _
            & "[Flat] [nvarchar](200) NULL," _
            & "[Building] [nvarchar](50) NULL," _
            & "[Road] [nvarchar](50) NULL," _
            & "[Area] [nvarchar](50) NULL," _
            & "[Town] [nvarchar](50) NULL," _
            & "[StateName] [nvarchar](50) NULL," _
            & "[Country] [nvarchar](50) NULL," _
            & "[PinCode] [nvarchar](50) NULL," _
            & "[AOPAmount] [numeric](18,0) NULL)"
        ' PAN in SchALAOP allows 100 characters, unlike the 10-character PAN in some other tables.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'Party Email id table create
        StrSql = "CREATE TABLE [dbo].[AssesseeEmailList]([UserMailId] [nvarchar](200) NULL,[UserPassword] [nvarchar](200) NULL,[CheckIt] [nvarchar](50) NULL)"
        ' AssesseeEmailList has neither an AssesseeNo nor a key, so it is a flat list of address
        ' rows. CheckIt is 50-character text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Each audit report is one row of act, section, date text and flag. AssesseeNo and AY are
        ' required.
        StrSql = "CREATE TABLE [dbo].[OtherAuditReportDetail]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[AuditAct] [nvarchar](500) NULL,[AuditSection] [nvarchar](500) NULL,[AuditDate] [nvarchar](50) NULL,[AuditFlag] [nvarchar](50) NULL)"
        ' OtherAuditReportDetail keeps AuditDate as 50-character text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'Create CG Exchange Rate table
        StrSql = "CREATE TABLE [dbo].[CGExchangeRate]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[AssetNo] int null,[Particulars] [nvarchar](500) NULL,[AmountRs] [numeric](18, 0) NULL,[CGDate] [nvarchar](50) NULL,[CurrencyRs] [nvarchar](50) NULL,[BuyingRate] [nvarchar](50) NULL,[SellingRate] [nvarchar](50) NULL,[AverageExchangeRate] [nvarchar](50) NULL,[ForeignAmt] [nvarchar](50) NULL)"
        ' In CGExchangeRate, only AmountRs is numeric; buying, selling and average rates and the
        ' foreign amount are 50-character text. AssetNo is an optional int that links a rate to an
        ' asset number.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'create ICDS schedule table
        StrSql = "CREATE TABLE [dbo].[ScheduleICDS]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[ICDSDesc] [nvarchar](500) NULL,[ICDSAmount] [numeric](18, 0) NULL,[BussSrNo] [bigint] NULL)"
        ' ScheduleICDS stores one description and amount per row, and BussSrNo is an optional
        ' bigint grouping rows by a business number the caller supplies.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Income, TDS, fund income and net amount are numeric(18, 0); the investment, business and
        ' section fields are text.
        StrSql = "CREATE TABLE [dbo].[SchedulePTI]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[InvstmntCvrdUs115UA115UB] [nvarchar](500) NULL,[BusinessName] [nvarchar](500) NULL,[BusinessPAN] [nvarchar](50) NULL,[IncomeHead] [nvarchar](200) NULL,[SecCode] [nvarchar](100) NULL,[IncomeAmt] [numeric](18, 0) NULL,[TDSAmt] [numeric](18, 0) NULL,[IncInvestFnd][numeric](18, 0) NULL,[NetIncomeLoss][numeric](18, 0) NULL)"
        ' The SchedulePTI statement writes "[IncInvestFnd][numeric]" without a space, which parses
        ' correctly.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'create tally balance table
        StrSql = "CREATE TABLE [dbo].[FinTallyTrialBalance]([TallyID] [bigint] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](50) Not NULL,[SrNo] [bigint] NULL,[ListMaxi] [nvarchar](50) NULL,[ParentNode] [nvarchar](50) NULL,[Particulars] [nvarchar](max) NULL,[DebitBalance] [numeric](18, 0) NULL,[CreditBalance] [numeric](18, 0) NULL,[LinkToITR] [nvarchar](max) NULL,CONSTRAINT [PK_FinTallyTrialBalance] PRIMARY KEY CLUSTERED([TallyID] Asc))"
        ' FinTallyTrialBalance keys rows by a TallyID identity with a clustered primary key. Debit
        ' and credit are separate numeric columns, and LinkToITR is nvarchar(max) text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' A flat user-to-group mapping with no key, so a user can appear in several groups or
        ' repeat the same group.
        StrSql = "CREATE TABLE [dbo].[UserGroup]([UserName] [nvarchar](50) NULL,[GroupName] [nvarchar](100) NULL)"
        ' Both UserGroup columns accept NULL.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' RateAsPerTreaty, RateAsPerITAct and ApplicableRate are numeric(18, 0), so a rate of 12.5
        ' is stored as 13, since SQL Server rounds halves away from zero.
        StrSql = "CREATE TABLE [dbo].[CGDTAA]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[AssetNo] [int] NULL,[CountryName] [nvarchar](200) NULL,[CountryCode] [nvarchar](50) NULL,[DTAAArticle] [nvarchar](200) NULL,[TRCObtained] [nvarchar](10) NULL,[DTAAAmount] [numeric](18, 0) NULL,[RateAsPerTreaty] [numeric](18, 0) NULL,[SecITAct] [nvarchar](Max) NULL,[RateAsPerITAct] [numeric](18, 0) NULL,[ApplicableRate] [numeric](18, 0) NULL)"
        ' CGDTAA links rows to an asset through the optional int AssetNo.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Every column accepts NULL, and EncloserRow is nvarchar(max) text rather than a number.
        StrSql = "CREATE TABLE [dbo].[Enclosure]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[EnclosureDes] [nvarchar](max) NULL,[EncloserRow] [nvarchar](max) NULL)"
        ' Enclosure rows are tied to an assessee only when AssesseeNo is filled.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        'make table document setting for notification 
        StrSql = "CREATE TABLE [dbo].[DocumentSetting]([IntimationSearch] [nvarchar](max) NULL,[ITRVSearch] [nvarchar](max) NULL,[SearchDate] [nvarchar](50) NULL,[ITRVReceipt] [nvarchar](50) NULL,[ComputerName] [nvarchar](500) NULL,[SettingFlag] [bigint] NULL,[Pop3Host] [nvarchar](max) NULL,[PortNumber] [nvarchar](max) NULL,[LoginID] [nvarchar](50) NULL,[UserPassword] [nvarchar](50) NULL,[UseSSL] [nvarchar](50) NULL,[AdditionalEmail] [nvarchar](max) NULL,[UseIMAP] [nvarchar](50) NULL)"
        ' The four steps for DocumentSetting are joined on one line with ":" but still run left to
        ' right, exactly as the multi-line form does.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing
        'make table assessee document manager for notification
        StrSql = "CREATE TABLE [dbo].[AssesseeDocumentManager]" _
            & "([IntiID] [bigint] IDENTITY(1,1) NOT NULL," _
            & "[AssesseeNo] [bigint] NULL," _
            & "[ReceiptDate] [nvarchar](50) NULL," _
            & "[PAN] [nvarchar](50) NULL," _
            & "[Assessee_Name] [nvarchar](500) NULL," _
            & "[MailType] [nvarchar](max) NULL," _
            & "[AY] [nvarchar](10) NULL," _
            & vbTab & "[MailSubject] [nvarchar](max) NULL," _
            & vbTab & "[ReturnDate] [nvarchar](50) NULL," _
            & "[AckNo] [nvarchar](max) NULL," _
            & "[MailRemark] [nvarchar](max) NULL," _
            & "[RectificationFiledOn] [nvarchar](max) NULL)"
        ' IntiID is a bigint identity without a primary key. The vbTab pieces before MailSubject
        ' and ReturnDate are whitespace only.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' Both AssesseeNo and AY are required; the status and date columns are text.
        StrSql = "CREATE TABLE [dbo].[ReturnInfoPendingDetails]" _
            & "([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL," _
            & "[ITRVStatus] [nvarchar](300) NULL," _
            & "[SendingDate] [nvarchar](50) NULL," _
            & "[WhetherYesNo] [nvarchar](50) NULL," _
            & vbTab & "[ReceivedDate] [nvarchar](50) NULL," _
            & "[BillRaised] [nvarchar](250) NULL)"
        ' ReturnInfoPendingDetails has no key, so several status rows may exist for one pair.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' A single NOT NULL column with no key.
        StrSql = "CREATE TABLE [dbo].[AssesseeDelPwd]([assPwd] [nvarchar](50) NOT NULL)"
        ' Like LockAssPwd, AssesseeDelPwd keeps its existing row when the CREATE fails.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' RowID is a bigint identity and clustered primary key, and AssesseeNo is required. AssPAN
        ' is limited to 10 characters, and "[RowID]Asc" parses without a space.
        StrSql = "CREATE TABLE [dbo].[PANRegQuestion](RowID [bigint] IDENTITY(1,1) NOT NULL,AssPAN [nvarchar](10) NULL ,AssesseeNo [BigInt] not null,[PriQue] [nvarchar](max) NULL,[PriAns] [nvarchar](max) NULL,[SecQue] [nvarchar](max) NULL,[SecAns] [nvarchar](max) NULL, CONSTRAINT [PK_PANRegQuestion] PRIMARY KEY CLUSTERED ([RowID]Asc))"
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' NonTaxableSalary stores description and amount rows per AssesseeNo and AY, both of which
        ' are required.
        StrSql = "CREATE TABLE [dbo].[NonTaxableSalary]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[NonTaxableDesc] [nvarchar](500) NULL,[NonTaxableAmt] [numeric](18, 0) NULL)"
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Ten generic text columns, Col1 to Col10, hold whatever a print layout places there; none
        ' is numeric.
        StrSql = "CREATE TABLE [dbo].[IT_TablePrint]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[Description] [nvarchar](max) NULL,[Col1] [nvarchar](max) NULL,[Col2] [nvarchar](max) NULL,[Col3] [nvarchar](max) NULL,[Col4] [nvarchar](max) NULL,[Col5] [nvarchar](max) NULL,[Col6] [nvarchar](max) NULL,[Col7] [nvarchar](max) NULL,[Col8] [nvarchar](max) NULL,[Col9] [nvarchar](max) NULL,[Col10] [nvarchar](max) NULL)"
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' HPNo groups tenant rows per property number; PANOfTenant and AadharOfTenant are
        ' 50-character text.
        StrSql = "CREATE TABLE [dbo].[HPTenantDetails]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[HPNo] [int] NULL,[NameOfTenant] [nvarchar](max) NULL,[PANOfTenant] [nvarchar](50) NULL,[AadharOfTenant] [nvarchar](50) NULL)"
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' AssesseeLock holds a PcName, an Assessee value and an AY per row, with no key. The same
        ' CREATE appears again further down; whichever runs second fails because the table then
        ' exists, so one table results.
        StrSql = "CREATE TABLE [dbo].[AssesseeLock] " _
              & "([PcName]   NVARCHAR (100) NULL, " _
              & "[Assessee] NVARCHAR (MAX) NULL, " _
              & "[AY] NVARCHAR (50)  NULL);"
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'Create table for sms option tabke
        StrSql = "CREATE TABLE [dbo].[SMSMaster](" _
            & "[ID] [bigint] IDENTITY(1,1) NOT NULL," _
            & "[SMSSubject] [nvarchar](100) NULL," _
            & "[SMSText] [nvarchar](max) NULL," _
            & "CONSTRAINT [PK_TDS_SMSMaster] PRIMARY KEY CLUSTERED " _
            & "([ID]Asc))"
        ' Constraint names must be unique within a schema, so PK_TDS_SMSMaster cannot be reused by
        ' another table in dbo.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' ID is a bigint identity and primary key, and RememberUserID and RememberPassword are
        ' tinyint values from 0 to 255.
        StrSql = "CREATE TABLE [dbo].[SMSOption]([ID] [bigint] IDENTITY(1,1) NOT NULL," _
            & "[SMSHostName] [nvarchar](100) NULL,[SMSUserID] [nvarchar](50) NULL,[SMSPassword] [nvarchar](50) NULL,[RememberUserID] [tinyint] NULL,[RememberPassword] [tinyint] NULL,CONSTRAINT [PK_TDS_SMSOption] PRIMARY KEY CLUSTERED ([ID]Asc))"
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Checks the connection again before the next group, for the same reason as the earlier
        ' checkpoint.
        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()

        'Create custom work status Table
        StrSql = "CREATE TABLE [dbo].[CustomWorkStatus]([ID] [bigint] IDENTITY(1,1) NOT NULL,[AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[AssesseeName] [nvarchar](max) NULL,[PersonMonitoring] [nvarchar](250) NULL,[PersonAssigned] [nvarchar](250) NULL,[AssignedDate] [nvarchar](50) NULL,[WorkStatus] [nvarchar](250) NULL,[CompletionDate] [nvarchar](50) NULL,[Remarks] [nvarchar](max) NULL, CONSTRAINT [PK_CustomWorkStatus] PRIMARY KEY CLUSTERED ([ID]Asc))"
        ' CustomWorkStatus has an ID identity and clustered primary key, and its dates are
        ' 50-character text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing
        '10022026 create book profit adjustment table
        StrSql = "CREATE TABLE [dbo].[BookProfitAdjustment]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[PositiveAdjustment] [nvarchar](max) NULL,[PositiveAmt] [numeric](18, 0) NULL,[NegativeAdjustment] [nvarchar](max) NULL,[NegativeAmt] [numeric](18, 0) NULL)"
        ' Positive and negative adjustments sit side by side in one row, each as a text
        ' description plus a whole-number amount.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing
        'create tax credit 115JAA table
        StrSql = "CREATE TABLE [dbo].[TaxCredit115JAACreditLapsed]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,CreditAY [nvarchar](10) NULL,[AutoCalculated] [int] NULL,[BookProfit] [nvarchar](max) NULL,[TaxableIncome] [numeric](18, 0) NULL,[TaxBookProfit] [numeric](18, 0) NULL,[TaxTaxableIncome] [numeric](18, 0) NULL,[AmountCredit] [numeric](18, 0) NULL,[CumulativeCredit] [numeric](18, 0) NULL,[Setoff] [numeric](18, 0) NULL,[TaxCreditLapsed] [numeric](18, 0) NULL,[CreditCarried] [numeric](18, 0) NULL,[TaxPayable] [numeric](18, 0) NULL) ON [PRIMARY]"
        ' CreditAY is written without brackets, which is valid because it is not a reserved word.
        ' BookProfit is nvarchar(max) while the other figures are numeric, and AutoCalculated is
        ' an int.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' The second CREATE for AssesseeLock. It fails when the earlier statement has already made
        ' the table, and it runs successfully only if that one did not.
        StrSql = "CREATE TABLE [dbo].[AssesseeLock] " _
            & "([PcName]   NVARCHAR (100) NULL, " _
            & "[Assessee] NVARCHAR (MAX) NULL, " _
            & "[AY] NVARCHAR (50)  NULL);"
        ' With either AssesseeLock statement succeeding, the table has the same three columns.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing
        'Create Remarks table
        StrSql = "CREATE TABLE [dbo].[Remarks] " _
                & "([AssesseeNo] BIGINT   NULL, " _
                & "[AY]nvarchar (10)NULL, " _
                & "[Remarks] NVARCHAR (MAX) NULL," _
                & "[Notes] NVARCHAR (MAX) NULL);"
        ' The Remarks statement writes "[AY]nvarchar (10)NULL", which parses correctly without
        ' spaces.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        '24012026 create FAA,FAB,FAC,FAD,FAE,FAF,FAG,FT,5A,BBank,TaxProLog and UserManagement table
        StrSql = "CREATE TABLE [dbo].[ScheduleFAA]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](50) NULL,[NameOfBank] [nvarchar](max) NULL,[AddressOfBank] [nvarchar](max) NULL,[NameInAccount] [nvarchar](max) NULL,[OwnerStatus] [float] NULL,[AccountNo] [nvarchar](50) NULL,[AccountDate] [nvarchar](50) NULL,[PeakBalance] [nvarchar](50) NULL,[InterestAccrued] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        ' ScheduleFAA's OwnerStatus is float, an eight-byte approximate number, while balances and
        ' interest are 50-character text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[ScheduleFAB]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](50) NULL,[NatureOfEntity] [nvarchar](max) NULL,[NameOfEntity] [nvarchar](max) NULL,[AddressOfEntity] [nvarchar](max) NULL,[NatureInterest] [float] NULL,[DateSince] [nvarchar](50) NULL,[TotalInvestment] [nvarchar](50) NULL,[IncomeAccrued] [nvarchar](50) NULL,[NatureOfIncome] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        ' ScheduleFAB's NatureInterest is float, and the investment and income columns are
        ' 50-character text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[ScheduleFAC]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](50) NULL,[Ownership] [nvarchar](max) NULL,[DateAquisition] [nvarchar](50) NULL,[TotalInvestment] [nvarchar](50) NULL,[IncomeDerivedFrom] [nvarchar](50) NULL,[NatureOfIncome] [nvarchar](max) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        ' ScheduleFAC keeps DateAquisition and TotalInvestment as 50-character text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[ScheduleFAD]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](50) NULL,[NatureOfAsset] [nvarchar](max) NULL,[Ownership] [nvarchar](50) NULL,[DateAquisition] [nvarchar](50) NULL,[TotalInvestment] [nvarchar](50) NULL,[IncomeDerivedFrom] [nvarchar](50) NULL,[NatureOfIncome] [nvarchar](max) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        ' ScheduleFAD adds NatureOfAsset to the ScheduleFAC layout.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[ScheduleFAE]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[IntitutionName] [nvarchar](max) NULL,[IntitutionAdd] [nvarchar](max) NULL,[AccountHolderName] [nvarchar](max) NULL,[AccountNo] [nvarchar](50) NULL,[PeakBanlance] [nvarchar](50) NULL,[IncomeAccrued] [nvarchar](50) NULL,[IncomeAccruedAmt] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        ' ScheduleFAE has no country columns, unlike ScheduleFAA to ScheduleFAD.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[ScheduleFAF]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](max) NULL,[TrustName] [nvarchar](max) NULL,[TrustAddress] [nvarchar](Max) NULL,[SettlorName] [nvarchar](MAx) NULL,[SettlorAddress] [nvarchar](MAx) NULL,[BeneficiaryName] [nvarchar](Max) NULL,[BeneficiaryAdd] [nvarchar](Max) NULL,[DateSince] [nvarchar](50) NULL,[IncomeDerived] [nvarchar](50) NULL,[IncomeDerivedAmt] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        ' ScheduleFAF stores trust, settlor and beneficiary names and addresses as nvarchar(max).
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[ScheduleFAG]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[PersonName] [nvarchar](max) NULL,[PersonAddress] [nvarchar](max) NULL,[IncomeDerived] [nvarchar](max) NULL,[NatureOfIncome] [nvarchar](max) NULL,[WhetherTaxable] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        ' ScheduleFAG keeps WhetherTaxable as 50-character text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[ScheduleFT]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](max) NULL,[NoTimes] [nvarchar](50) NULL,[Expenses] [nvarchar](max) NULL) ON [PRIMARY];"
        ' ScheduleFT stores a country, a count as text and expenses as text per row.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[Schedule5A]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[IncomeHead] [nvarchar](200) NULL,[IncomeReceived] [nvarchar](50) NULL,[Amtapportioned] [nvarchar](50) NULL,[AmtTDS] [nvarchar](50) NULL,[TDSapportioned] [nvarchar](50) NULL) ON [PRIMARY];"
        ' Schedule5A keeps all four amount columns as 50-character text, so apportioned values
        ' must be converted before any arithmetic.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[SchBBank]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[IFSC] [nvarchar](50) NULL,[BankName] [nvarchar](max) NULL,[JointHoderName] [nvarchar](max) NULL,[AccountNumber] [nvarchar](50) NULL,[BalanceAmount] [nvarchar](50) NULL)"
        ' SchBBank allows NULL in every column, including AssesseeNo.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[TaxProLog]([ANo] [bigint] NULL,[UserName] [nvarchar](250) NULL,[PCName] [nvarchar](250) NULL,[DeletedAssesseeName] [nvarchar](250) NULL,[strDateTime] [datetime] NULL,[WorkStatus] [nvarchar](50) NULL);"
        ' TaxProLog's strDateTime is a real datetime column, so log rows can be filtered by time.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[UserManagement]([UserName] [nvarchar](200) NULL,[Password] [nvarchar](50) NULL,[UserLevel] [nvarchar](200) NULL,[UserStatus] [nvarchar](50) NULL)"
        ' UserManagement has no key, so two rows may share a UserName.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[UserPermission]([RowID] [bigint] IDENTITY(1,1) NOT NULL,[UserLevel] [nvarchar](50) NULL,[ModuleName] [nvarchar](100) NULL,[Permission] [nvarchar](10) NULL,CONSTRAINT [PK_UserPermission] PRIMARY KEY CLUSTERED ([RowID]Asc))"
        ' UserPermission's RowID is a bigint identity and primary key, and Permission is limited
        ' to 10 characters.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        StrSql = "CREATE TABLE [dbo].[ITAssesseeLocking]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NULL,[ComputerName] [nvarchar](250) NULL)"
        ' ITAssesseeLocking requires AssesseeNo; AY and ComputerName may be NULL.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'create table for other income Immovable
        StrSql = "CREATE TABLE [dbo].[OthIncomeImmovable]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[AssetType] [nvarchar](Max) NULL,[Description][nvarchar](500) NOT NULL,[StampDutyPaid] [numeric](18, 0) NULL,[PurchaseConsideration] [numeric](18, 0) NULL,[Difference] [numeric](18, 0) NULL)"
        ' Description is NOT NULL while AssesseeNo may be NULL. Difference is stored as given, not
        ' computed from StampDutyPaid and PurchaseConsideration.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        'create table for database version
        StrSql = "CREATE TABLE [dbo].[DatabaseVersion]([Version] [nvarchar](10) NOT NULL,[Major] [nvarchar](10) NOT NULL,[Minor] [nvarchar](10) NOT NULL)"
        ' DatabaseVersion has three required 10-character text columns and no key, so nothing
        ' limits it to one row.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing


        ' TaxDeposited is float, so fractional amounts are kept approximately. The receipt, DDO,
        ' date and certificate columns are limited to 10 characters each.
        StrSql = "CREATE TABLE [dbo].[Form16Annexure1Details]([AssesseeNo] [bigint] NULL," _
                 & "[AY] [nvarchar](10) NULL," _
                 & "[TaxDeposited] [float] NULL," _
                 & "[ReceiptNo0f24G] [nvarchar](10) NULL," _
                 & "[DDOSeqNo] [nvarchar](10) NULL," _
                 & "[TaxDepositedDate] [nvarchar](10) NULL," _
                 & "[CertificateNo] [nvarchar](10) NULL)"
        ' A certificate number longer than 10 characters is rejected by Form16Annexure1Details.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Same layout as Form16Annexure1Details, with BSR, challan and booking-status columns,
        ' plus FormType and a 50-character DeducteePAN.
        StrSql = "CREATE TABLE [dbo].[Form16Annexure2Details]([AssesseeNo] [bigint] NULL," _
                 & "[AY] [nvarchar](10) NULL," _
                 & "[TaxDeposited] [float] NULL," _
                 & "[BankBranchBSRCode] [nvarchar](10) NULL," _
                 & "[ChallanSrNo] [nvarchar](10) NULL," _
                 & "[TaxDepositedDate] [nvarchar](10) NULL," _
                 & "[BookingStatus] [nvarchar](10) NULL," _
                 & "[CertificateNo] [nvarchar](10) NULL," _
                 & "[FormType] [nvarchar](10) NULL," _
                 & "[DeducteePAN] [nvarchar](50) NULL)"
        ' Form16Annexure2Details ties rows to a certificate through its 10-character
        ' CertificateNo.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' GrossAmount, QualifyingAmt and DeductibleAmt are float, so values such as 0.1 are not
        ' stored exactly and equality tests on them may fail.
        StrSql = "CREATE TABLE [dbo].[Form16ChapVIADetails]([AssesseeNo] [bigint] NULL," _
                 & "[AY] [nvarchar](10) NULL," _
                 & "[FormType] [nvarchar](50) NULL," _
                 & "[DeducteePAN] [nvarchar](50) NULL," _
                 & "[CertificateNo] [nvarchar](50) NULL," _
                 & "[Description] [nvarchar](max) NULL," _
                 & "[SectionID] [nvarchar](50) NULL," _
                 & "[GrossAmount] [float] NULL," _
                 & "[QualifyingAmt] [float] NULL," _
                 & "[DeductibleAmt] [float] NULL)"
        ' Form16ChapVIADetails links rows to a certificate through FormType, DeducteePAN and
        ' CertificateNo.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Form16Deduction10Details keeps one float Amount per description.
        StrSql = "CREATE TABLE [dbo].[Form16Deduction10Details]([AssesseeNo] [bigint] NULL," _
                 & "[AY] [nvarchar](10) NULL," _
                 & "[FormType] [nvarchar](50) NULL," _
                 & "[CertificateNo] [nvarchar](50) NULL," _
                 & "[DeducteePAN] [nvarchar](50) NULL," _
                 & "[Description] [nvarchar](max) NULL," _
                 & "[Amount] [float] NULL)"
        ' Rows here have no SectionID, unlike the ChapVIA table.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Form16InvestmentDetails has GrossAmount only, without the qualifying and deductible
        ' columns.
        StrSql = "CREATE TABLE [dbo].[Form16InvestmentDetails]([AssesseeNo] [bigint] NULL," _
                 & "[AY] [nvarchar](10) NULL," _
                 & "[FormType] [nvarchar](50) NULL," _
                 & "[DeducteePAN] [nvarchar](50) NULL," _
                 & "[CertificateNo] [nvarchar](50) NULL," _
                 & "[Description] [nvarchar](max) NULL," _
                 & "[SectionID] [nvarchar](50) NULL," _
                 & "[GrossAmount] [float] NULL)"
        ' As in the other Form16 detail tables, all columns accept NULL.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Form16OtherIncomeDetails mirrors Form16Deduction10Details column for column.
        StrSql = "CREATE TABLE [dbo].[Form16OtherIncomeDetails]([AssesseeNo] [bigint] NULL," _
                 & "[AY] [nvarchar](10) NULL," _
                 & "[FormType] [nvarchar](50) NULL," _
                 & "[DeducteePAN] [nvarchar](50) NULL," _
                 & "[CertificateNo] [nvarchar](50) NULL," _
                 & "[Description] [nvarchar](max) NULL," _
                 & "[Amount] [float] NULL)"
        ' The Form16 detail tables share FormType, DeducteePAN and CertificateNo as their common
        ' link columns.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Quarterly amounts are spread over four numbered columns per kind (AmtPaid1 to AmtPaid4,
        ' TaxAmtDeducted1 to 4, TaxAmtDeposited1 to 4, ReceiptNo1 to 4), all float except the
        ' receipts. Totals such as TotalTDSDeposited are stored separately and are not computed by
        ' the table.
        StrSql = "CREATE TABLE [dbo].[Form16GeneralInfo ]([AssesseeNo] [bigint] NULL," _
                 & "[AY] [nvarchar](10) NULL," _
                 & "[DeductorName] [nvarchar](max) NULL," _
                 & "[DeductorAddress] [nvarchar](max) NULL," _
                 & "[DeductorPAN] [nvarchar](50) NULL," _
                 & "[DeductorTAN] [nvarchar](50) NULL," _
                 & "[CITName] [nvarchar](max) NULL," _
                 & "[CITCity] [nvarchar](50) NULL," _
                 & "[CITPin] [nvarchar](50) NULL," _
                 & "[PeriodFrom] [nvarchar](50) NULL," _
                 & "[PeriodTo] [nvarchar](50) NULL," _
                 & "[DeducteeName] [nvarchar](max) NULL," _
                 & "[DeducteePAN] [nvarchar](50) NULL," _
                 & "[DeducteeAddress] [nvarchar](max) NULL," _
                 & "[Designation] [nvarchar](100) NULL," _
                 & "[AmtPaid1] [float] NULL," _
                 & "[AmtPaid2] [float] NULL," _
                 & "[AmtPaid3] [float] NULL," _
                 & "[AmtPaid4] [float] NULL," _
                 & "[TaxAmtDeducted1] [float] NULL," _
                 & "[TaxAmtDeducted2] [float] NULL," _
                 & "[TaxAmtDeducted3] [float] NULL," _
                 & "[TaxAmtDeducted4] [float] NULL," _
                 & "[TaxAmtDeposited1] [float] NULL," _
                 & "[TaxAmtDeposited2] [float] NULL," _
                 & "[TaxAmtDeposited3] [float] NULL," _
                 & "[TaxAmtDeposited4] [float] NULL," _
                 & "[ReceiptNo1] [nvarchar](50) NULL," _
                 & "[ReceiptNo2] [nvarchar](50) NULL," _
                 & "[ReceiptNo3] [nvarchar](50) NULL," _
                 & "[ReceiptNo4] [nvarchar](50) NULL," _
                 & "[TotalTDSDeposited] [float] NULL," _
                 & "[AmtToWord] [nvarchar](max) NULL," _
                 & "[TotalTDSDeducted] [float] NULL," _
                 & "[AuthorizePerson] [nvarchar](200) NULL," _
                 & "[AuthorizePersonFatherName] [nvarchar](200) NULL," _
                 & "[AuthorizePersonDesignation] [nvarchar](150) NULL," _
                 & "[UserNote] [nvarchar](300) NULL," _
                 & "[LastUudatedOn] [nvarchar](50) NULL," _
                 & "[FormType] [nvarchar](50) NULL," _
                 & "[CertificateNo] [nvarchar](50) NULL)"
        ' Form16GeneralInfo ties back to the detail tables through FormType and CertificateNo.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Every amount is float, and computed lines such as TotalGrossSalary and TaxPayable are
        ' stored columns. The table does not check that TotalGrossSalary equals SalaryA plus
        ' SalaryB plus SalaryC.
        StrSql = "CREATE TABLE [dbo].[Form16PartB]([AssesseeNo] [bigint] NULL," _
                 & "[AY] [nvarchar](10) NULL," _
                 & "[FormType] [nvarchar](50) NULL," _
                 & "[CertificateNo] [nvarchar](50) NULL," _
                 & "[EmployeePAN] [nvarchar](50) NULL," _
                 & "[SalaryA] [float] NULL," _
                 & "[SalaryB] [float] NULL," _
                 & "[SalaryC] [float] NULL," _
                 & "[TotalGrossSalary] [float] NULL," _
                 & "[Deduction10] [float] NULL," _
                 & "[SalaryAfterDeduction10] [float] NULL," _
                 & "[EntertainmentAllowance] [float] NULL," _
                 & "[ProfTax] [float] NULL," _
                 & "[Total16Deduction] [float] NULL," _
                 & "[IncomeChargeableToSalary] [float] NULL," _
                 & "[TotalOtherIncome] [float] NULL," _
                 & "[GrossTotalIncome] [float] NULL," _
                 & "[Gross80CCE] [float] NULL," _
                 & "[Deductible80CCE] [float] NULL," _
                 & "[OtherChapVIA] [float] NULL," _
                 & "[AggregateChapVIADeduction] [float] NULL," _
                 & "[TotalIncome] [float] NULL," _
                 & "[TaxOnTotalIncome] [float] NULL," _
                 & "[EduCess] [float] NULL," _
                 & "[TaxPayable] [float] NULL," _
                 & "[Relief89] [float] NULL," _
                 & "[BalanceTaxPayable] [float] NULL," _
                 & "[FormPlace] [nvarchar](50) NULL," _
                 & "[FormDate] [nvarchar](50) NULL," _
                 & "[PreviousEmployerTaxableSal] [float] NULL," _
                 & "[TotalSal] [float] NULL," _
                 & "[Rebate87A] [float] NULL," _
                 & "[TaxAfterRebate] [float] NULL," _
                 & "[Surcharge] [float] NULL," _
                 & "[TDSCurrEmployer] [float] NULL," _
                 & "[TDSPrevEmployer] [float] NULL," _
                 & "[TotalTDS] [float] NULL," _
                 & "[BalanceRefund] [float] NULL)"
        ' Form16PartB keeps FormPlace and FormDate as 50-character text.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Rate, DateFrom and DateTo are NOT NULL in addition to AssesseeNo and AY, so each
        ' interest row must carry its period. NoOfMonth is an int, and the amounts are whole
        ' numbers.
        StrSql = "CREATE TABLE [dbo].[Interest234A]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL," _
                    & "[Rate] [numeric](18, 0) NOT NULL,[DateFrom] [nvarchar](50) NOT NULL,[DateTo] [nvarchar](50) NOT NULL," _
                    & "[NoOfMonth] [int] NULL,[TaxAmount] [numeric](18, 0) NULL,[IntrestAmount] [numeric](18, 0) NULL)"

        ' Rate is numeric(18, 0), so a fractional rate is rounded to a whole number.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' AOPBOIConfig has four 50-character answer columns, PercentageOfMember among them as
        ' text.
        StrSql = "CREATE TABLE [dbo].[AOPBOIConfig]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[AOPSharesDetermined] [nvarchar](50) NULL,[AOPMemIncomeExceeds] [nvarchar](50) NULL,[IsAnyMemberForeignCompany] [nvarchar](50) NULL,[PercentageOfMember] [nvarchar](50) NULL) "
        ' Both AssesseeNo and AY are required in AOPBOIConfig.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' ITOptions is a key and value store with a RowId identity primary key. KeyName has no
        ' unique constraint, so the same key can be stored twice and readers must pick one.
        StrSql = "CREATE TABLE [dbo].[ITOptions]([RowId]BIGINT  IDENTITY (1, 1) NOT NULL,[KeyName] [nvarchar](max) NULL,[KeyValue] [nvarchar](max) NULL, CONSTRAINT [PK_ITOptions] PRIMARY KEY CLUSTERED ([RowId] ASC))"
        ' "[RowId]BIGINT  IDENTITY (1, 1)" parses despite the missing and doubled spaces.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' ReminderDetails has a ReminderID identity primary key; ReminderDate and
        ' DaysBeforToRemind are 20-character text.
        StrSql = "CREATE TABLE [dbo].[ReminderDetails]([ReminderID] [bigint] IDENTITY(1,1) NOT NULL,[AssesseeName] [nvarchar](max) NULL,[ReminderMessage] [nvarchar](max) NULL,[ReminderDate] [nvarchar](20) NULL,[DaysBeforToRemind] [nvarchar](20) NULL,CONSTRAINT [PK_ReminderDetails] PRIMARY KEY CLUSTERED([ReminderID]Asc))"
        ' DaysBeforToRemind is text, so it needs conversion before it is used in date arithmetic.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Year is char(10), a fixed-length type, so a four-character value comes back padded with
        ' six trailing spaces. Month is varchar(20).
        StrSql = "CREATE TABLE [dbo].[Interest234B]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NULL,[Month] [varchar](20) NULL,[Year] [char](10) NULL,[BalTaxPayable] [numeric](18, 0) NULL,[Interest234B] [numeric](18, 0) NULL,[Interest] [numeric](18, 0) NULL,[BalInterest] [numeric](18, 0) NULL) ON [PRIMARY]"
        ' Interest234B uses ON [PRIMARY] for its row data.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql : strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Descriptive key-person fields are nvarchar(max), while Pincode and PAN are limited to 50
        ' characters.
        StrSql = "CREATE TABLE [dbo].[KeyPersonsDetails] " _
        & "( [AssesseeNo] BIGINT NULL, " _
           & "[AY] NVARCHAR (10) NULL, " _
           & "[KeyPersonName] NVARCHAR (Max) NULL, " _
           & "[Designation] NVARCHAR (Max) NULL," _
            & "[Address] NVARCHAR (Max) NULL," _
             & "[City] NVARCHAR (Max) NULL," _
              & "[State] NVARCHAR (Max) NULL, " _
              & "[Pincode] NVARCHAR (50) NULL," _
               & "[PAN]NVARCHAR (50) NULL," _
                & "[DIN] NVARCHAR (Max) NULL);"
        ' The KeyPersonsDetails statement ends the CREATE run before the Master table's due-date
        ' rows are checked.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        Dim strUpdate As String : strUpdate = ""
        ' Looks for the DueDate row with the newest Col1 label that the insert list below would
        ' write. Whether it exists decides between correcting a few rows in place and rebuilding
        ' the whole DueDate set.
        StrSql = "Select * from Master where Description='DueDate' and col1='2026-27'"
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        ' Read moves to the first row, and HasRows reports whether the query returned any row. A
        ' SqlConnection allows one open data reader at a time by default, so both branches close
        ' drd2 before any other command runs on cnTPIT.
        Dim drd2 As SqlClient.SqlDataReader : drd2 = strSqlCmd.ExecuteReader() : drd2.Read()
        If drd2.HasRows Then
            drd2.Close()
            ' The newest row exists, so only the rows for three Col1 labels get Col2 to Col4
            ' rewritten. The statements are appended into one string, separated by semicolons, and
            ' passed to RunSql together.
            StrSql = "Update Master set Col2='31/07/2023',Col3='31/10/2023',Col4='30/11/2023' where Description= 'DueDate' and Col1= '2023-24';"
            StrSql += "Update Master set Col2='31/07/2024',Col3='15/11/2024',Col4='15/12/2024' where Description= 'DueDate' and Col1= '2024-25';"
            StrSql += "Update Master set Col2='16/09/2025',Col3='31/10/2025',Col4='30/11/2025' where Description= 'DueDate' and Col1= '2025-26';"
            ' This update matches the same Col1 as the one before it. Statements in a batch run in
            ' order, so the values written here are the ones left in that row.
            StrSql += "Update Master set Col2='16/09/2025',Col3='10/12/2025',Col4='30/11/2025' where Description= 'DueDate' and Col1= '2025-26';"
            RunSql(StrSql)
        Else
            drd2.Close()
            ' The newest row is missing, so every row with Description DueDate is deleted first.
            ' The inserts below then start from an empty set and cannot duplicate older labels;
            ' rows with other Description values are untouched.
            StrSql = "Delete from Master where Description='DueDate'"
            RunSql(StrSql)
            ' Checks the connection again after RunSql before the insert batch runs on cnTPIT.
            If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()

            ' Builds one batch of INSERT statements with no separators between them, which T-SQL
            ' accepts. Each row names Description and Col1, plus Col2 to Col4 for the labels
            ' written first.
            StrSql = "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2026-27','31/07/2026','21/11/2026','30/11/2026')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2025-26','31/07/2025','31/10/2025','30/11/2025')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2024-25','31/07/2024','15/11/2024','30/11/2024')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2023-24','31/07/2023','31/10/2023','30/11/2023')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2022-23','31/07/2022','07/11/2022','30/11/2022')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2021-22','31/12/2021','15/03/2022','15/03/2022')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2020-21','10/01/2021','15/02/2021','15/02/2021')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2019-20','31/08/2019','30/09/2019','30/11/2019')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2018-19','31/08/2018','30/09/2018','30/11/2018')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2017-18','05/08/2017','07/11/2017','30/11/2017')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2016-17','05/08/2016','17/10/2016','30/11/2016')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2015-16','07/09/2015','31/10/2015','30/11/2015')"
            ' From here on the INSERTs list only Col2 and Col3, so Col4 stays NULL for these older
            ' labels unless Master defines a default. Code reading Col4 must handle that NULL.
            StrSql += "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2014-15','31/07/2014','30/09/2014')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2013-14','05/08/2013','30/09/2013')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2012-13','31/08/2012','30/09/2012')"
            ' The double space in "insert into  Master" is ignored by the parser.
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2011-12','31/07/2011','30/09/2011')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2010-11','04/08/2010','15/10/2010')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2009-10','31/07/2009','30/09/2009')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2008-09','30/09/2008','30/09/2008')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2007-08','02/11/2007','15/11/2007')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2006-07','31/10/2006','31/12/2006')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2005-06','31/07/2005','31/10/2005')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2004-05','31/10/2004','31/10/2004')"
            ' The whole insert batch goes to the server in one ExecuteNonQuery. No transaction
            ' wraps it, so rows inserted before a failing statement remain.
            strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
            strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing
        End If
        'create Depreciation Sheet table
        StrSql = "CREATE TABLE [dbo].[FinDepreciationSheet]([AssesseeNo] [bigint] NULL,[FY] [nvarchar](20) NULL,[Asset] [nvarchar](Max) NULL,[DepRate] [real] NULL,[OpeningBal] [numeric](18, 0) NULL,[AddBef30Sep] [numeric](18, 0) NULL,[AddAft30Sep] [numeric](18, 0) NULL,[Sale] [numeric](18, 0) NULL,[WDV] [numeric](18, 0) NULL,[Depreciation] [numeric](18, 0) NULL,[ClosingBal] [numeric](18, 0) NULL,[Index] [tinyint] NULL,[BlockOfAsset] [nvarchar](Max) NULL,[SaleBef30Sep] [numeric](18, 0) NULL,[SaleAft30Sep] [numeric](18, 0) NULL,[WDVOn30Sep] [numeric](18, 0) NULL,[WDVOn31Mar] [numeric](18, 0) NULL,[DeprOn30Sep] [numeric](18, 0) NULL,[DeprOn31Mar] [numeric](18, 0) NULL,[DeprOnBefore30Sep] [numeric](18, 0) NULL,[DeprOnAfter30Sep] [numeric](18, 0) NULL,[BlockExistsFlag] [varchar](10) NULL,[CapitalGainOrLoss] [numeric](18, 0) NULL,[Sheet] [nvarchar](MAX) NULL);"
        ' [Index] is bracketed because INDEX is a reserved word; it is tinyint, 0 to 255. DepRate
        ' is real, so a rate such as 15 is exact but 13.91 is stored only approximately. The
        ' before and after pairs are separate stored columns, not derived ones.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        ' FinDepreciationSheet allows NULL AssesseeNo, unlike the profit and loss tables that
        ' follow.
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing
        'create profit/loss individual or huf table
        StrSql = "CREATE TABLE [dbo].[FinPLIndOrHUF]([AssesseeNo] [bigint] NOT NULL,[FY] nvarchar(20) NULL,[BusinessName] nvarchar(Max) NULL,[Salesofgoods] [numeric](18, 0) NULL,[Salesofservices] [numeric](18, 0) NULL,[Otheroperating] [numeric](18, 0) NULL,[UnionExciseDuties] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VAT] [numeric](18, 0) NULL,[AnyOtherDuty] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[CommissionOthIncome] [numeric](18, 0) NULL,[Dividend] [numeric](18, 0) NULL,[Interest] [numeric](18, 0) NULL,[ProfitOnSaleOfFixedAsset] [numeric](18, 0) NULL,[ProfitOnSaleOnInvest] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestment] [numeric](18, 0) NULL,[ProfitOnCurrencyFluctuation] [numeric](18, 0) NULL,[AgricultureIncome] [numeric](18, 0) NULL,[AnyOtherIncome] [numeric](18, 0) NULL,[ClosingStockRawMaterial] [numeric](18, 0) NULL,[ClosingStockWork] [numeric](18, 0) NULL,[ClosingStockFinished] [numeric](18, 0) NULL,[OpeningStockRawMaterial] [numeric](18, 0) NULL,[OpeningStockWork] [numeric](18, 0) NULL,[OpeningStockFinished] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SpecialAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyOnPurchase] [numeric](18, 0) NULL,[ServiceTaxOnPurchase] [numeric](18, 0) NULL,[VATOnPurchase] [numeric](18, 0) NULL,[AnyOtherTaxPaid] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL,[Consumption] [numeric](18, 0) NULL,[PowerAndFuel] [numeric](18, 0) NULL,[Rents] [numeric](18, 0) NULL,[RepairsToBuilding] [numeric](18, 0) NULL,[RepairsToMachinery] [numeric](18, 0) NULL,[SalaryAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[Reimbursement] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContributionToSuperAnnuation] [numeric](18, 0) NULL,[ContributionToRecgPF] [numeric](18, 0) NULL,[ContributionToGradutyFund] [numeric](18, 0) NULL,[ContributionToOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefit] [numeric](18, 0) NULL,[FBTPaid] [numeric](18, 0) NULL,[CompenstionYesNo] nvarchar(50) NULL,[AmountIfYes] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LIP] [numeric](18, 0) NULL,[KeyMansInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkExpences] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesAndPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[CommissionPaid] [numeric](18, 0) NULL,[CommissionOthers] [numeric](18, 0) NULL,[RoyaltyPaid] [numeric](18, 0) NULL,[RoyaltyWork] [numeric](18, 0) NULL,[ProfesionalPaid] [numeric](18, 0) NULL,[ProfesionalWork] [numeric](18, 0) NULL,[HotelBoarding] [numeric](18, 0) NULL,[TravelingExpences] [numeric](18, 0) NULL,[Foreignexpenses] [numeric](18, 0) NULL,[ConveyanceExpences] [numeric](18, 0) NULL,[TelephoneExpences] [numeric](18, 0) NULL,[GuestHouseExpences] [numeric](18, 0) NULL,[ClubExpences] [numeric](18, 0) NULL,[FestivalCelebrationExpences] [numeric](18, 0) NULL,[ScholarShip] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyTaxPaid] [numeric](18, 0) NULL,[ServiceTaxPaid] [numeric](18, 0) NULL,[VATPaid] [numeric](18, 0) NULL,[CessPaid] [numeric](18, 0) NULL,[AnyOtherRatePaid] [numeric](18, 0) NULL,[AuditFee] [numeric](18, 0) NULL,[OtherExpences] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BaddebtsOthersmorethanRsonelakh] [numeric](18, 0) NULL,[BaddebtsOtherslessthanRsonelakh] [numeric](18, 0) NULL,[ProvisionForBadDebts] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestAmount] [numeric](18, 0) NULL,[InterestOthers] [numeric](18, 0) NULL,[DepreciationAmount] [numeric](18, 0) NULL,[ProvisionForCurrentTax] [numeric](18, 0) NULL,[ProvisionForFBT] [numeric](18, 0) NULL,[ProfitForDeferredTax] [numeric](18, 0) NULL,[BalanceBFFromPreviousYear] [numeric](18, 0) NULL,[TransferToReserveSurplus] [numeric](18, 0) NULL,[GrossReceipts] [numeric](18, 0) NULL,[GrossProfit] [numeric](18, 0) NULL,[ExpencesPY] [numeric](18, 0) NULL,[NetProfitPY] [numeric](18, 0) NULL);"
        ' FinPLIndOrHUF requires AssesseeNo but not FY. CompenstionYesNo is text, and the amounts
        ' are numeric(18, 0).
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        ' The semicolon inside the string ends the statement and is accepted.
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing
        'create balance sheet of individual or huf table
        StrSql = "CREATE TABLE [dbo].[FinBSIndOrHUF]([AssesseeNo] [bigint] NULL,[FY] [nvarchar](50) NULL,[BusinessName] [nvarchar](max) NULL,[PropritorCapital] [numeric](18, 0) NULL,[RevaluationReserve] [numeric](18, 0) NULL,[CapitalReserve] [numeric](18, 0) NULL,[StatutaryReserve] [numeric](18, 0) NULL,[AnyOtherReserve] [numeric](18, 0) NULL,[ForeginCurrencyLoan] [numeric](18, 0) NULL,[SecLoanFromBank] [numeric](18, 0) NULL,[SecLoanFromOther] [numeric](18, 0) NULL,[UnSecLoanFromBank] [numeric](18, 0) NULL,[UnSecLoanFromOther] [numeric](18, 0) NULL,[DeferredtaxLiability] [numeric](18, 0) NULL,[GrossBlock] [numeric](18, 0) NULL,[Depriciation] [numeric](18, 0) NULL,[CapitalWorkInProgress] [numeric](18, 0) NULL,[QuotedGovtOthSecurities] [numeric](18, 0) NULL,[UnquotedGovtOthSecurities] [numeric](18, 0) NULL,[EquityShare] [numeric](18, 0) NULL,[PreferenceShare] [numeric](18, 0) NULL,[Debenture] [numeric](18, 0) NULL,[PackagingMaterial] [numeric](18, 0) NULL,[RawMaterial] [numeric](18, 0) NULL,[StockInProcess] [numeric](18, 0) NULL,[FinishedGood] [numeric](18, 0) NULL,[SundryDebtors] [numeric](18, 0) NULL,[CashInHand] [numeric](18, 0) NULL,[BalanceWithBank] [numeric](18, 0) NULL,[OtherCurrentAsset] [numeric](18, 0) NULL,[AdvanceRecoverable] [numeric](18, 0) NULL,[Deposits] [numeric](18, 0) NULL,[BalanceWithTaxAuthorities] [numeric](18, 0) NULL,[SundryCreditors] [numeric](18, 0) NULL,[LiabilityForLeasedAsset] [numeric](18, 0) NULL,[InterestAccured] [numeric](18, 0) NULL,[InterestAccuredDueOnLoan] [numeric](18, 0) NULL,[ProvisionForIT] [numeric](18, 0) NULL,[ProvisionForFBT] [numeric](18, 0) NULL,[ProvisionForWT] [numeric](18, 0) NULL,[ProvisionForLeaveEncashment] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[MiscExpend] [numeric](18, 0) NULL,[DeferredTaxAsset] [numeric](18, 0) NULL,[PLAccount] [numeric](18, 0) NULL,[AmtTotalSundryDebtors] [numeric](18, 0) NULL,[AmtTotalSundryCreaditors] [numeric](18, 0) NULL,[AmtTotalStockInTrade] [numeric](18, 0) NULL,[AmtCashBalance] [numeric](18, 0) NULL);"
        ' Every column of FinBSIndOrHUF accepts NULL, including AssesseeNo. AmtTotalSundryDebtors
        ' and the other Amt totals are stored, not computed.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Requires both AssesseeNo and FY. The vbTab pieces inside the string are whitespace, and
        ' WhetherCompesionatAmtPaid is numeric rather than text.
        StrSql = "CREATE TABLE [dbo].[FinPLFirm]([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](50) NOT NULL,[BusinessName] [nvarchar](max) NULL,[SaleOfGoods] [numeric](18, 0) NULL,[SaleOfService] [numeric](18, 0) NULL,[OtherOperatingRevenue] [numeric](18, 0) NULL,[UnionExciseDuty] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VATSalesTax] [numeric](18, 0) NULL,[AnyOtherTax] [numeric](18, 0) NULL,[RentOI] [numeric](18, 0) NULL,[CommissionOI] [numeric](18, 0) NULL,[DividendOI] [numeric](18, 0) NULL,[InterestOI] [numeric](18, 0) NULL,[ProfitOnFixdAssetOI] [numeric](18, 0) NULL,[ProfitOnSaleOfInvestmentOI] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestmentOI] [numeric](18, 0) NULL,[ProfitOnCurrFluctationOI] [numeric](18, 0) NULL,[ProfitOnAgriIncome] [numeric](18, 0) NULL,[ProfitOnAnyOtherIncome] [numeric](18, 0) NULL,[RawMaterialCS] [numeric](18, 0) NULL,[WorkInProgressCS] [numeric](18, 0) NULL,[FinishedGoodsCS] [numeric](18, 0) NULL,[RawMaterialOS] [numeric](18, 0) NULL,[WorkInProgressOS] [numeric](18, 0) NULL,[FinishedGoodsOS] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SplAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyDT] [numeric](18, 0) NULL,[ServiceTaxDT] [numeric](18, 0) NULL,[VatSalesTaxDT] [numeric](18, 0) NULL,[AnyOtherTaxDT] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL," & vbTab & "[ConsumptionToStores] [numeric](18, 0) NULL,[PowerAndFuels] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[RepairToBuilding] [numeric](18, 0) NULL,[RepairToMachinery] [numeric](18, 0) NULL,[SalariesAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[ReimbursementOfMedicalExpense] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContSupernnuationFund] [numeric](18, 0) NULL,[ContProvidentFund] [numeric](18, 0) NULL,[ContGratuityFund] [numeric](18, 0) NULL,[ContOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefitToEmp] [numeric](18, 0) NULL,[WhetherCompesionatAmtPaid] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LifeInsurance] [numeric](18, 0) NULL,[KeymanInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkMenStaffExpense] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[CommissionForeignComp] [numeric](18, 0) NULL,[CommissionOther] [numeric](18, 0) NULL,[RoyaltyForeignComp] [numeric](18, 0) NULL,[RoyaltyOther] [numeric](18, 0) NULL,[ConsultForeignComp] [numeric](18, 0) NULL,[ConsultOther] [numeric](18, 0) NULL,[HotelLodging] [numeric](18, 0) NULL,[TravellingExpense] [numeric](18, 0) NULL,[ForeignTravellingExpense] [numeric](18, 0) NULL,[ConveyanceExpense] [numeric](18, 0) NULL,[TelephoneExpense] [numeric](18, 0) NULL,[GuestHouseExpense] [numeric](18, 0) NULL,[ClubExpense] [numeric](18, 0) NULL,[FestivalExpense] [numeric](18, 0) NULL,[Scholarship] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyGT] [numeric](18, 0) NULL,[ServiceTaxGT] [numeric](18, 0) NULL,[VatSalesGT] [numeric](18, 0) NULL,[CessGT] [numeric](18, 0) NULL,[AnyOtherCessGT] [numeric](18, 0) NULL," & vbTab & "[AuditFee] [numeric](18, 0) NULL,[OtherExpenses] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BadDebtOneLakhMore] [numeric](18, 0) NULL,[BadDebtOneLakhLess] [numeric](18, 0) NULL,[ProvisoForDoubtfulDebt] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestForeignComp] [numeric](18, 0) NULL,[InterstOthers] [numeric](18, 0) NULL,[Depreciation] [numeric](18, 0) NULL,[CurrentTaxProvision] [numeric](18, 0) NULL," & vbTab & "[DeferredTaxProvision] [numeric](18, 0) NULL,[BFLossesFrmPreviousYr] [numeric](18, 0) NULL,[ReservedAndSurplus] [numeric](18, 0) NULL,[GrossReceipt] [numeric](18, 0) NULL,[GrossProfit] [numeric](18, 0) NULL,[GrossExpenses] [numeric](18, 0) NULL,[NetProfit] [numeric](18, 0) NULL);"
        ' FinPLFirm keeps GrossReceipt, GrossProfit, GrossExpenses and NetProfit as separate
        ' stored columns.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' FY may be NULL in FinBSFirm while AssesseeNo is required. The vbTab pieces between
        ' columns are whitespace.
        StrSql = "CREATE TABLE [dbo].[FinBSFirm]([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](50) NULL,[BusinessName] [nvarchar](max) NULL,[PartenerCapital] [numeric](18, 0) NULL,[RevaluationReserve] [numeric](18, 0) NULL," & vbTab & "[CapitalReserve] [numeric](18, 0) NULL," & vbTab & "[StatutoryReserve] [numeric](18, 0) NULL,[AnyOtherReserve] [numeric](18, 0) NULL,[CreditBalPLAccount] [numeric](18, 0) NULL,[SecForeignCurrencyLoan] [numeric](18, 0) NULL,[SecBankLoan] [numeric](18, 0) NULL,[SecOthLoan] [numeric](18, 0) NULL,[UnSecForeignCurrencyLoan] [numeric](18, 0) NULL,[UnSecBankLoan] [numeric](18, 0) NULL,[UnSecFrmPersonSpecUS40A2b] [numeric](18, 0) NULL,[UnSecOthLoan] [numeric](18, 0) NULL,[DeferredTaxLiability] [numeric](18, 0) NULL,[AdvFrmPersonSpecUS40A2b] [numeric](18, 0) NULL,[AdvFrmOther] [numeric](18, 0) NULL,[FAGrossBlock] [numeric](18, 0) NULL,[FADepreciation] [numeric](18, 0) NULL," & vbTab & "[FACapWorkInProgress] [numeric](18, 0) NULL,[LTInvestInProperty] [numeric](18, 0) NULL,[LTListedEquity] [numeric](18, 0) NULL,[LTUnlistedEquity] [numeric](18, 0) NULL,[LTPreferenceShares] [numeric](18, 0) NULL,[LTGovtSecurities] [numeric](18, 0) NULL,[LTDebuntureBonds] [numeric](18, 0) NULL,[LTMutualFund] [numeric](18, 0) NULL,[LTOther] [numeric](18, 0) NULL,[STListedEquity] [numeric](18, 0) NULL,[STUnlistedEquity] [numeric](18, 0) NULL,[STPreferenceShares] [numeric](18, 0) NULL,[STGovtSecurities] [numeric](18, 0) NULL,[STDebuntureBonds] [numeric](18, 0) NULL,[STMutualFunds] [numeric](18, 0) NULL,[STOthers] [numeric](18, 0) NULL,[CARawMaterial] [numeric](18, 0) NULL,[CAWorkInProgress] [numeric](18, 0) NULL,[CAFinishedGoods] [numeric](18, 0) NULL,[CAStockInTrade] [numeric](18, 0) NULL,[CAStoreConsumable] [numeric](18, 0) NULL,[CALooseTools] [numeric](18, 0) NULL,[CAOthers] [numeric](18, 0) NULL,[CASDOutstandingMoreThanYr] [numeric](18, 0) NULL,[CASDOthers] [numeric](18, 0) NULL,[CABalanceWithBank] [numeric](18, 0) NULL,[CACashInHand] [numeric](18, 0) NULL,[CACBBOthers] [numeric](18, 0) NULL,[CAOthCurAssets] [numeric](18, 0) NULL,[CAAdvanceRecoverable] [numeric](18, 0) NULL,[CADeposits] [numeric](18, 0) NULL,[CABalWithRevenueAuth] [numeric](18, 0) NULL,[CAForBussPurpose] [numeric](18, 0) NULL,[CANotForBussPurpose] [numeric](18, 0) NULL,[CAOutstandingMoreThanYr] [numeric](18, 0) NULL,[CACurrentLiabilityOthers] [numeric](18, 0) NULL,[CALeasedLiabilityAssets] [numeric](18, 0) NULL,[CAInterestAccured] [numeric](18, 0) NULL,[CAIntrAccuredNotDueLoan] [numeric](18, 0) NULL,[CAIncomeRcvdInAdvance] [numeric](18, 0) NULL,[CAOTHERPayable] [numeric](18, 0) NULL,[CAIncomeTaxProvision] [numeric](18, 0) NULL,[CAWealthTaxProvision] [numeric](18, 0) NULL,[CALeaveEncashmentProvision] [numeric](18, 0) NULL,[CAOtherProvision] [numeric](18, 0) NULL,[MiscExpendNotWrittenOFF] [numeric](18, 0) NULL,[DeferredTaxAssets] [numeric](18, 0) NULL,[ProfitLossAccount] [numeric](18, 0) NULL,[TotalSundryDebtor] [numeric](18, 0) NULL,[TotalSundryCreditor] [numeric](18, 0) NULL,[TotalStockInTrade] [numeric](18, 0) NULL,[TotalCashBalance] [numeric](18, 0) NULL);"
        ' Like the other financial tables, FinBSFirm has no key, so one AssesseeNo and FY pair may
        ' hold several rows.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' Shares most column names with FinIASPL but adds BusinessName and leaves out the GST and
        ' comprehensive-income columns. Code moving rows between them must map columns by name.
        StrSql = "CREATE TABLE [dbo].[FinPLCompany]([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](50) NOT NULL,[BusinessName] [nvarchar](max) NULL,[GrossReceiptSales] [numeric](18, 0) NULL,[GrossReceiptService] [numeric](18, 0) NULL,[GrossReceiptRevenue] [numeric](18, 0) NULL,[GrossReceiptInterest] [numeric](18, 0) NULL,[GrossReceiptFinancial] [numeric](18, 0) NULL,[UnionExciseDuties] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VAT] [numeric](18, 0) NULL,[AnyOtherDuty] [numeric](18, 0) NULL,[Interest] [numeric](18, 0) NULL,[Dividend] [numeric](18, 0) NULL,[ProfitOnSaleOfFixedAsset] [numeric](18, 0) NULL,[ProfitOnSaleOnInvest] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestment] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[CommissionOthIncome] [numeric](18, 0) NULL,[ProfitOnCurrencyFluctuation] [numeric](18, 0) NULL,[AgricultureIncome] [numeric](18, 0) NULL,[AnyOtherIncome] [numeric](18, 0) NULL,[ClosingStock] [numeric](18, 0) NULL,[ClosingStockWorkInProgress] [numeric](18, 0) NULL,[ClosingStockFinishedGood] [numeric](18, 0) NULL,[OpeningStock] [numeric](18, 0) NULL,[OpeningStockWorkInProgress] [numeric](18, 0) NULL,[OpeningStockFinishedGood] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SpecialAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyOnPurchase] [numeric](18, 0) NULL,[ServiceTaxOnPurchase] [numeric](18, 0) NULL,[VATOnPurchase] [numeric](18, 0) NULL,[AnyOtherTaxPaid] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL,[Consumption] [numeric](18, 0) NULL,[PowerAndFuel] [numeric](18, 0) NULL,[Rents] [numeric](18, 0) NULL,[RepairsToBuilding] [numeric](18, 0) NULL,[RepairsToMachinery] [numeric](18, 0) NULL,[SalaryAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[Reimbursement] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContributionToSuperAnnuation] [numeric](18, 0) NULL,[ContributionToRecgPF] [numeric](18, 0) NULL,[ContributionToGradutyFund] [numeric](18, 0) NULL,[ContributionToOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefit] [numeric](18, 0) NULL,[FBTPaid] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LIP] [numeric](18, 0) NULL,[KeyMansInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkExpences] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesAndPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[Commission] [numeric](18, 0) NULL,[CommissionOthers] [numeric](18, 0) NULL,[RoyaltyNonResident] [numeric](18, 0) NULL,[RoyaltyOthers] [numeric](18, 0) NULL,[ProfessionalNonResident] [numeric](18, 0) NULL,[ProfessionalOthers] [numeric](18, 0) NULL,[HotelBoarding] [numeric](18, 0) NULL,[TravelingExpences] [numeric](18, 0) NULL," & vbTab & "[TravelingExpencesInclude] [numeric](18, 0) NULL,[ConveyanceExpences] [numeric](18, 0) NULL,[TelephoneExpences] [numeric](18, 0) NULL,[GuestHouseExpences] [numeric](18, 0) NULL,[ClubExpences] [numeric](18, 0) NULL,[FestivalCelebrationExpences] [numeric](18, 0) NULL,[ScholarShip] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyTaxPaid] [numeric](18, 0) NULL,[ServiceTaxPaid] [numeric](18, 0) NULL," & vbTab & "[VATPaid] [numeric](18, 0) NULL," & vbTab & "[CessPaid] [numeric](18, 0) NULL,[AnyOtherRatePaid] [numeric](18, 0) NULL,[AuditFee] [numeric](18, 0) NULL,[OtherExpences] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BadDebtsMoreThanLakh] [numeric](18, 0) NULL,[BadDebtsLessThanLakh] [numeric](18, 0) NULL,[ProvisionForBadDebts] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestAmount] [numeric](18, 0) NULL,[InterestOthers] [numeric](18, 0) NULL,[DepreciationAmount] [numeric](18, 0) NULL,[ProvisionForCurrentTax] [numeric](18, 0) NULL,[ProfitForDeferredTax] [numeric](18, 0) NULL,[BalanceBFFromPreviousYear] [numeric](18, 0) NULL,[TransferToReserveSurplus] [numeric](18, 0) NULL,[Proposeddividend] [numeric](18, 0) NULL,[taxondividend] [numeric](18, 0) NULL,[taxondividendearlyyrs] [numeric](18, 0) NULL,[RegularBookGrossReceipt] [numeric](18, 0) NULL,[RegularBookGrossProfit] [numeric](18, 0) NULL,[RegularBookExpenses] [numeric](18, 0) NULL,[RegularBookNetProfit] [numeric](18, 0) NULL,[ProfitAfterTax] [numeric](18, 0) NULL,[ProfitBeforeTax] [numeric](18, 0) NULL);"
        ' FinPLCompany requires both AssesseeNo and FY.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' FinBSCompany has a long list of numeric(18, 0) columns. FY is nullable and AssesseeNo
        ' required, and no key exists.
        StrSql = "CREATE TABLE [dbo].[FinBSCompany]([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](50) NULL,[BusinessName] [nvarchar](max) NULL,[Authorised] [numeric](18, 0) NULL,[issuedsubscribepaidup] [numeric](18, 0) NULL,[Subscribed] [numeric](18, 0) NULL,[CapitalReserve] [numeric](18, 0) NULL,[CapitalRedemptionReserve] [numeric](18, 0) NULL,[securitypremiumaccount] [numeric](18, 0) NULL,[DebenturesRedemptionReserve] [numeric](18, 0) NULL,[RevaluationReserve] [numeric](18, 0) NULL,[ShareOptAmount] [numeric](18, 0) NULL,[OtherReserve] [numeric](18, 0) NULL,[Profitlossaccount] [numeric](18, 0) NULL,[MoneyShareWarrent] [numeric](18, 0) NULL,[SharePendingLessOne] [numeric](18, 0) NULL,[SharePendingMoreOne] [numeric](18, 0) NULL,[BondsForeignCurrency] [numeric](18, 0) NULL,[BondsRupee] [numeric](18, 0) NULL,[ForeginCurrencyLoan] [numeric](18, 0) NULL,[SecLoanFromBank] [numeric](18, 0) NULL,[SecLoanFromOther] [numeric](18, 0) NULL,[DeferredPaymentLiability] [numeric](18, 0) NULL,[DepositFromParties] [numeric](18, 0) NULL,[OtherDeposits] [numeric](18, 0) NULL,[LoansAndAdvanceFromParty] [numeric](18, 0) NULL,[OtherLoansAndAdvance] [numeric](18, 0) NULL,[LTMaturitiesFromParty] [numeric](18, 0) NULL,[DeferredtaxLiability] [numeric](18, 0) NULL,[OLTTradePayables] [numeric](18, 0) NULL,[OLTLiabilityOthers] [numeric](18, 0) NULL,[LTPForEmployee] [numeric](18, 0) NULL,[LTPFroOthers] [numeric](18, 0) NULL,[STLoanFromBank] [numeric](18, 0) NULL,[STLoanFromNonBank] [numeric](18, 0) NULL,[STLoanFromInstitute] [numeric](18, 0) NULL,[STLoanFromOthers] [numeric](18, 0) NULL,[STLoanPartyDeposits] [numeric](18, 0) NULL,[STLoanPartyLaonsAdv] [numeric](18, 0) NULL,[STLoanOtherLoansAdv] [numeric](18, 0) NULL,[STLoanOtherDeposits] [numeric](18, 0) NULL,[TPOutstandingMoreOne] [numeric](18, 0) NULL,[TPOthers] [numeric](18, 0) NULL,[Unpaidmatured] [numeric](18, 0) NULL,[LiabilityForLeasedAsset] [numeric](18, 0) NULL,[InterestAccured] [numeric](18, 0) NULL,[InterestAccuredDueOnLoan] [numeric](18, 0) NULL,[OCLIncomeRecInAdv] [numeric](18, 0) NULL,[Unpaiddividend] [numeric](18, 0) NULL,[Unpaidcallmoney] [numeric](18, 0) NULL,[OCLUnpaidDeposits] [numeric](18, 0) NULL,[OCLUnpaidDebenture] [numeric](18, 0) NULL,[OCLOtherPayable] [numeric](18, 0) NULL,[STPForEmployee] [numeric](18, 0) NULL,[ProvisionForIT] [numeric](18, 0) NULL,[ProvisionForWT] [numeric](18, 0) NULL,[Proposeddividend] [numeric](18, 0) NULL,[taxondividend] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[GrossBlock] [numeric](18, 0) NULL,[Depriciation] [numeric](18, 0) NULL,[TangibleImpairmentLoss] [numeric](18, 0) NULL,[IntangibleGrossBlock] [numeric](18, 0) NULL,[IntagibleAmortization] [numeric](18, 0) NULL,[IntangibleImpairmentLoss] [numeric](18, 0) NULL,[CapitalWorkInProgress] [numeric](18, 0) NULL,[FixedIntagibleAssets] [numeric](18, 0) NULL,[InvestmentInProperty] [numeric](18, 0) NULL,[EquityShare] [numeric](18, 0) NULL,[UnListedEquity] [numeric](18, 0) NULL,[PreferenceShare] [numeric](18, 0) NULL,[QuotedGovtOthSecurities] [numeric](18, 0) NULL,[Debenture] [numeric](18, 0) NULL,[MutualFunds] [numeric](18, 0) NULL,[Partnership] [numeric](18, 0) NULL,[OtherInvestments] [numeric](18, 0) NULL,[DeferredTaxAsset] [numeric](18, 0) NULL,[LTCapitalAdvance] [numeric](18, 0) NULL,[LTSecurityDeposits] [numeric](18, 0) NULL,[LTLoansAdvances] [numeric](18, 0) NULL,[LTOtherLoansAdvances] [numeric](18, 0) NULL,[LTBusinessProfession] [numeric](18, 0) NULL,[LTNotBusinessProfession] [numeric](18, 0) NULL,[LTGivenToShareholder] [numeric](18, 0) NULL,[ONCASecuredGoods] [numeric](18, 0) NULL,[ONCAUnsecuredGoods] [numeric](18, 0) NULL,[ONCADoubtful] [numeric](18, 0) NULL,[ONCAOthers] [numeric](18, 0) NULL,[ONCANonAssets] [numeric](18, 0) NULL,[CIListedEquity] [numeric](18, 0) NULL,[CIUnListedEquity] [numeric](18, 0) NULL,[CIPreferenceShare] [numeric](18, 0) NULL,[CIGovnOrTrustSecurity] [numeric](18, 0) NULL,[CIDebentureOrBonds] [numeric](18, 0) NULL,[CIMutualFunds] [numeric](18, 0) NULL,[CIPartnerShipFirm] [numeric](18, 0) NULL,[CIOtherInvestments] [numeric](18, 0) NULL,[RawMaterial] [numeric](18, 0) NULL,[WorkInProcess] [numeric](18, 0) NULL,[FinishedGood] [numeric](18, 0) NULL,[StockInProcess] [numeric](18, 0) NULL,[StoresAndSpares] [numeric](18, 0) NULL,[LooseTools] [numeric](18, 0) NULL,[InventriesOthers] [numeric](18, 0) NULL,[Oversixmonth] [numeric](18, 0) NULL,[TradeRecOthers] [numeric](18, 0) NULL,[BalanceWithBank] [numeric](18, 0) NULL,[ChaqueDraftInHands] [numeric](18, 0) NULL,[CashInHand] [numeric](18, 0) NULL,[CashAndCashEquOthers] [numeric](18, 0) NULL,[STLALoansAndAdvance] [numeric](18, 0) NULL,[STLAOthers] [numeric](18, 0) NULL,[STLAForBusOrProf] [numeric](18, 0) NULL,[STLANotForBusOrProf] [numeric](18, 0) NULL,[STLAGivenShareHolder] [numeric](18, 0) NULL,[OtherCurrentAsset] [numeric](18, 0) NULL);"
        ' Like the firm table, FinBSCompany stores totals only through whatever columns the caller
        ' fills.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' ID is an int identity and clustered primary key. The WITH options fix the index
        ' settings: IGNORE_DUP_KEY = OFF makes a duplicate ID raise an error instead of being
        ' skipped, and row and page locks stay allowed. Flag columns such as chk11b are int, and
        ' the turnover and percentage columns are float.
        StrSql = "CREATE TABLE [dbo].[Form3CDMain]([ID] [int] IDENTITY(1,1) NOT NULL,[AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[FirstName] [nvarchar](100) NULL,[MiddleName] [nvarchar](100) NULL,[LastName] [nvarchar](100) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](100) NULL,[Pincode] [nvarchar](15) NULL,[CompanyState] [nvarchar](100) NULL,[PAN] [nvarchar](10) NULL,[cbo4YesNo] [nvarchar](10) NULL,[cboStatus] [nvarchar](50) NULL,[mskFromDate] [nvarchar](10) NULL,[mskToDate] [nvarchar](10) NULL,[txtFormPlace] [nvarchar](100) NULL,[cboCAName2] [nvarchar](100) NULL,[txtDesignation] [nvarchar](100) NULL,[txtCAFirstName] [nvarchar](100) NULL,[txtCAMiddleName] [nvarchar](100) NULL,[txtCALastName] [nvarchar](100) NULL,[txtCAFirmName] [nvarchar](100) NULL,[txtCAAddress1] [nvarchar](max) NULL,[txtCAAddress2] [nvarchar](max) NULL,[txtCACity] [nvarchar](100) NULL,[txtCAPin] [nvarchar](15) NULL,[cboCAState] [nvarchar](100) NULL,[txtCAMembershipNo] [nvarchar](100) NULL,[txtFRN] [nvarchar](100) NULL,[cbo9aYesNo] [nvarchar](10) NULL,[cbo9bYesNo] [nvarchar](10) NULL,[cbo10bYesNo] [nvarchar](10) NULL,[cbo11aYesNo] [nvarchar](10) NULL,[chk11b] [int] NULL,[chk11c] [int] NULL,[cbo12YesNo] [nvarchar](10) NULL,[cboMethodOfAccounting] [nvarchar](100) NULL,[cbo13cYesNo] [nvarchar](10) NULL,[cbo13dYesNo] [nvarchar](10) NULL,[cbo14bYesNo] [nvarchar](10) NULL,[txtMethodOfValuation] [nvarchar](100) NULL," _
            & "[txt21biii] [nvarchar](max) NULL,[txt21biv] [nvarchar](max) NULL,[txt21bv] [nvarchar](max) NULL,[txt21bvii] [nvarchar](max) NULL,[txt21bviii] [nvarchar](max) NULL,[cbo21dAYesNo] [nvarchar](10) NULL,[cbo21dBYesNo] [nvarchar](10) NULL,[txt21e] [nvarchar](max) NULL,[txt21f] [nvarchar](max) NULL,[txt21i] [nvarchar](max) NULL,[txt22] [nvarchar](max) NULL," _
            & "[txt26] [nvarchar](max) NULL,[cbo27aYesNo] [nvarchar](10) NULL,[cbo28YesNo] [nvarchar](10) NULL,[cbo26YesNo] [nvarchar](10) NULL,[cbo29YesNo] [nvarchar](10) NULL,[cbo30YesNo] [nvarchar](10) NULL,[cbo31CYesNo] [nvarchar](10) NULL,[cbo32bYesNo] [nvarchar](10) NULL,[cbo32cYesNo] [nvarchar](10) NULL,[cbo32dYesNo] [nvarchar](10) NULL,[cbo32eYesNo] [nvarchar](10) NULL,[txt32c] [nvarchar](max) NULL,[txt32d] [nvarchar](max) NULL,[txt32e] [nvarchar](max) NULL,[cbo33YesNo] [nvarchar](10) NULL,[cbo34aYesNo] [nvarchar](10) NULL,[cbo34bYesNo] [nvarchar](10) NULL,[cbo34cYesNo] [nvarchar](10) NULL,[cbo37YesNo] [nvarchar](10) NULL,[cbo38YesNo] [nvarchar](10) NULL,[cbo39YesNo] [nvarchar](10) NULL,[txt37] [nvarchar](max) NULL,[txt38] [nvarchar](max) NULL,[txt39] [nvarchar](max) NULL,[txtCYTurnover] [float] NULL,[txtPYTurnover] [float] NULL,[txtCYGrossProfit] [float] NULL,[txtPYGrossProfit] [float] NULL,[txtCYGPTurnoved] [float] NULL,[txtPYGPTurnoved] [float] NULL,[txtCYGPPercent] [float] NULL,[txtPYGPPercent] [float] NULL,[txtCYNetProfit] [float] NULL,[txtPYNetProfit] [float] NULL,[txtCYNetTurnover] [float] NULL,[txtPYNetTurnover] [float] NULL,[txtCYNetProfitPercent] [float] NULL,[txtPYNetProfitPercent] [float] NULL,[txtCYStockInTrade] [float] NULL,[txtPYStockInTrade] [float] NULL,[txtCYStockTurnover] [float] NULL,[txtPYStockTurnover] [float] NULL,[txtCYStockPercent] [float] NULL,[txtPYStockPercent] [float] NULL,[txtCYFinishGood] [float] NULL,[txtPYFinishGood] [float] NULL,[txtCYMaterialConsumed] [float] NULL,[txtPYMaterialConsumed] [float] NULL,[txtCYFinishPercent] [float] NULL,[txtPYFinishPercent] [float] NULL," _
            & "CONSTRAINT [PK_Form3CDMain] PRIMARY KEY CLUSTERED" _
            & "([ID] Asc)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]);"
        ' Form3CDMain's CONSTRAINT clause places the key index in the PRIMARY filegroup.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' A last connection check before the two license tables.
        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
        ' ID is a bigint identity and primary key. The first ON [PRIMARY] places the key index and
        ' the second places the table. SurrenderDate is 22-character text.
        StrSql = "CREATE TABLE [dbo].[LicenseDetails]([ID] [bigint] IDENTITY(1,1) NOT NULL,[TPCRN] [nvarchar](50) NULL,[Location] [nvarchar](50) NULL,[SiteKey] [nvarchar](100) NULL,[SurrenderDate] [nvarchar](22) NULL,[ActivationCycleNo] [nvarchar](10) NULL,CONSTRAINT [PK_LicenseDetails] PRIMARY KEY CLUSTERED ([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        ' LicenseDetails has no uniqueness beyond ID, so one TPCRN may appear in several rows.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

        ' LicenseProducts lists products per TPCRN, Location and PCName. UnlimitedClientFlag is
        ' 50-character text, and ID is the identity primary key.
        StrSql = "CREATE TABLE [dbo].[LicenseProducts]([ID] [bigint] IDENTITY(1,1) NOT NULL,[TPCRN] [nvarchar](50) NULL,[Location] [nvarchar](50) NULL,[ProductName] [nvarchar](50) NULL,[PCName] [nvarchar](50) NULL,[UnlimitedClientFlag] [nvarchar](50) NULL,CONSTRAINT [PK_LicenseProducts] PRIMARY KEY CLUSTERED ([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        ' The final statement; once it runs or fails, the sub returns without reporting which
        ' tables were created.
        strSqlCmd = cnTPIT.CreateCommand : strSqlCmd.CommandText = StrSql
        strSqlCmd.ExecuteNonQuery() : strSqlCmd = Nothing

    End Sub

End Class
