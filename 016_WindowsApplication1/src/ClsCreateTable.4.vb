' Builds the application's SQL Server schema on the shared connection cnTPIT by running a long,
' fixed sequence of CREATE TABLE statements, one new SqlCommand for each, and then seeds or
' refreshes the DueDate rows of the Master table. The whole routine runs under On Error Resume
' Next, so a statement that fails is skipped and the next one runs; most often that is a CREATE
' for a table that already exists. This lets the same routine run against a new database or an
' existing one, where it only adds the tables that are still missing. Midway, three AOPTrust
' tables are dropped when the first of them holds no rows, and later statements in the same
' routine create them again, so the drops must stay ahead of those CREATE statements. Nothing here
' alters an existing table, so a table that already exists keeps its old columns even when the
' text below changes.
Partial Public Class ClsCreateTable

    ''' <summary>
    ''' The method is Shared, takes no arguments and returns nothing. It reports no failure, so a
    ''' caller cannot tell which statements took effect. StrSql is overwritten before every command,
    ''' so after the call it holds the text of the last CREATE statement that was assigned.
    ''' </summary>
    Public Shared Sub CreateTable()
        ' Any exception jumps to the statement after the one that raised it. That includes the
        ' SqlException SQL Server raises when a CREATE TABLE names an object that already exists.
        ' This is what makes repeated runs possible. It also means that a syntax error, a closed
        ' connection or a rejected DROP passes without any notice. Without this line the routine
        ' would stop at the first table that already exists.
        On Error Resume Next
        ' Every command below is built on cnTPIT. ExecuteNonQuery throws on a connection that is
        ' not open, and the error handler skips that throw. So if the connection is not open after
        ' this call, each CREATE quietly does nothing until one of the explicit open checks
        ' further down opens it.
        Connect.OpenConnection()
        ' The same variable receives a fresh SqlCommand for every statement and is set to Nothing
        ' after each execution, so no command text or state carries over from one block to the
        ' next.
        Dim sc As SqlClient.SqlCommand


        ' The name has no schema prefix, so SQL Server creates the table in the default schema of
        ' the login behind cnTPIT, unlike the later tables that are named with [dbo]. AssesseeNo
        ' is the only column that must be filled. Every amount column is numeric(18,0), so a value
        ' with a fractional part is rounded to a whole number on insert; for example, 1250.6 is
        ' stored as 1251.
        StrSql = "CREATE TABLE [AOPTrustSchPartB3]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[PartB3Ia] [nvarchar](20) Null,[PartB3Ib] [nvarchar](20) NULL,[PartB3Ic] [nvarchar](20) NULL,[PartB3Id] [nvarchar](20) NULL,[PartB31] [numeric](18,0) Null,[PartB32] [numeric](18,0) Null,[PartB33i] [numeric] (18,0) Null,[PartB33ii] [numeric](18,0) Null,[PartB33iii] [numeric](18,0) Null,[PartB33iv] [numeric](18,0) Null,[PartB33v] [numeric](18,0) Null,[PartB33vi] [numeric](18,0) Null,[PartB33vii] [numeric](18,0) Null,[PartB33viii] [numeric](18,0) Null,[PartB33ix] [numeric](18,0) Null,[totalPartB33x] [numeric](18,0) Null,[PartB34i] [numeric](18,0) Null,[PartB34ii] [numeric](18,0) Null,[PartB34iii] [numeric](18,0) Null,[PartB34iv] [numeric](18,0) Null,[PartB34v] [numeric](18,0) Null,[totalPartB34vi] [numeric](18,0) Null,[PartB35] [numeric](18,0) Null,[SumPartB36] [numeric](18,0) Null)"
        ' The command carries the statement as literal text with no parameters. This is possible
        ' because every statement in this routine is fixed and contains no user input.
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        ' ExecuteNonQuery returns the count of affected rows, which is discarded here. For a
        ' CREATE TABLE the count is -1, so there would be nothing to check anyway.
        sc.ExecuteNonQuery()
        ' Releasing the reference lets the variable take the next command. The command object is
        ' not disposed, so its cleanup is left to the garbage collector.
        sc = Nothing

        ' TaxRateTable runs between the first two CREATE statements. An exception that escapes it
        ' propagates into this routine's error handler, which resumes at the next statement, so a
        ' failure there never prevents the tables below from being created.
        Call TaxRateTable()

        ' AssesseeNo and AY are both NOT NULL and no key is declared, so several rows may share
        ' the same pair. Among the col columns, col7 is the only numeric one and col15 is
        ' varchar(20); the others are nvarchar(max). TEXTIMAGE_ON [PRIMARY] places the storage of
        ' the max-length columns on the PRIMARY filegroup, the same filegroup that holds the rows.
        StrSql = "CREATE TABLE [dbo].[AISReport]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[HeadName] [nvarchar](50) NULL,[Col1] [nvarchar](max) NULL,[col2] [nvarchar](max) NULL,[col3] [nvarchar](max) NULL,[col4] [nvarchar](max) NULL,[col5] [nvarchar](max) NULL,[col6] [nvarchar](max) NULL,[col7] numeric(18,0) NULL,[col8] [nvarchar](max) NULL,[col9] [nvarchar](max) NULL,[col10] [nvarchar](max) NULL,[col11] [nvarchar](max) NULL,[col12] [nvarchar](max) NULL,[col13] [nvarchar](max) NULL,[col14] [nvarchar](max) NULL,[col15] [varchar](20) NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' AssesseeNo is the only required column. AY and the three text columns may stay NULL, and
        ' with no key, nothing stops duplicate rows for one AssesseeNo.
        StrSql = "CREATE TABLE [ITRUDep]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[DepYear] [nvarchar](20) Null,[RevRet] [nvarchar](20) NULL,[UpdRet] [nvarchar](20) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' RowID is IDENTITY(1,1), so inserts must leave it out and the database numbers rows 1, 2,
        ' 3 and onwards. It is not declared a primary key, so no index is built on it. The table
        ' has no AssesseeNo column, so this schema ties none of its eleven text columns to an
        ' assessee.
        StrSql = "CREATE TABLE [UdinDetails]([RowID] bigint IDENTITY(1,1) Not NULL,[col1] [nvarchar](max) Null,[col2] [nvarchar](max) NULL,[col3] [nvarchar](max) NULL,[col4][nvarchar](Max) NULL ,[col5][nvarchar](Max) NULL ,[col6][nvarchar](Max) NULL,[col7] [nvarchar](Max) NULL,[col8] [nvarchar](Max) NULL,[col9] [nvarchar](Max) NULL,[col10] [nvarchar](Max) NULL,[col11] [nvarchar](Max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' RowID is numbered by the database, while AssesseeNo must be supplied. BDate is
        ' nvarchar(50) text, so ordering by it sorts the characters rather than the calendar; for
        ' example, day-first text puts the 2nd of one month before the 30th of an earlier month.
        ' Amount and Balance hold whole numbers only.
        StrSql = "CREATE TABLE [FinTrans]([RowID] bigint IDENTITY(1,1) Not NULL,[AssesseeNo] bigint Not Null,[ReceiptNo] [nvarchar](max) NULL,[BDate] [nvarchar](50) NULL,[Amount] numeric(18,0) Null,[Balance] numeric(18,0) Null,[Remark] [nvarchar](Max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' AY is NOT NULL here, together with AssesseeNo, whereas many tables in this routine leave
        ' AY nullable. FileDate is limited to ten characters. With default ANSI settings, an
        ' insert of longer text is refused with a truncation error rather than cut short.
        StrSql = "CREATE TABLE [File154]([FileDesc] [nvarchar](max) NULL,[FileDate] [nvarchar](10) NULL,[FileName] [nvarchar](max) NULL,[AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](20) Not NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Each row pairs a BSDesc text of up to 200 characters with a whole-number BSAmount. Only
        ' AssesseeNo is required, so a row without AY is accepted.
        StrSql = "CREATE TABLE [FinITR7BS]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[BSDesc] [nvarchar](200) null,[BSAmount] [numeric](18,0) null)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' The amount columns are numeric(18,0) and the reason columns are text.
        ' DeemedApplicationReason has no length limit, while ReasonDesc stops at 200 characters.
        StrSql = "CREATE TABLE [ScheduleD]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[AppliedYear] [nvarchar](200) null,[AmountAppliedPY] [numeric](18,0) null,[DeemedApplicationReason] [nvarchar](max) null,[AmountToBeApplied] [numeric](18,0) null,[AmountAppliedCurrAY] [numeric](18,0) null,[ReasonDesc] [nvarchar](200) null,[AmountNotAppliedCurrAY] [numeric](18,0) null,[BalanceAmount] [numeric](18,0) null)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' AppliedYear-style period values such as FinacialYr are stored as nvarchar(200) text.
        ' Opening and closing balances, corpus received and the two Investment_11_5 amounts are
        ' whole numbers.
        StrSql = "CREATE TABLE [ScheduleJ_A1]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[CorpusDonation] [nvarchar](200) null,[OpeningBlc] [numeric](18,0) null,[ReceivedCorpus] [numeric](18,0) null,[AppliedPY] [numeric](18,0) null,[AmtDepositedBack] [numeric](18,0) null,[FinacialYr] [nvarchar](200) null,[ClosingBlc] [numeric](18,0) null,[Investment_11_5] [numeric](18,0) null,[Investment_11_5_Other] [numeric](18,0) null)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This table has the same balance and investment columns as ScheduleJ_A1. LoanBorrow and
        ' Repayment replace that table's corpus columns, and there is no text description column.
        StrSql = "CREATE TABLE [ScheduleJ_A2]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[OpeningBlc] [numeric](18,0) null,[LoanBorrow] [numeric](18,0) null,[AppliedPY] [numeric](18,0) null,[Repayment] [numeric](18,0) null,[FinacialYr] [nvarchar](200) null,[ClosingBlc] [numeric](18,0) null,[Investment_11_5] [numeric](18,0) null,[Investment_11_5_Other] [numeric](18,0) null)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This table has the same column names and types as Donation80GGA, which is created
        ' further down. PAN is nvarchar(10) and PinCode is nvarchar(10), so longer values fail to
        ' insert. The four amount columns keep whole numbers only.
        StrSql = "CREATE TABLE [Schedule80RA]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[strDonation] [nvarchar](max) NULL,[DonationFor] [nvarchar](max) NULL,	[CashDonation] [numeric](18, 0) NULL,[DonationAmt] [numeric](18, 0) NULL,[DonationTotal] [numeric](18, 0) NULL,[DonationEligible] [numeric](18, 0) NULL,[PAN] [nvarchar](10) NULL,[Address1] [nvarchar](200) NULL,[City] [nvarchar](100) NULL,[State] [nvarchar](100) NULL,[PinCode] [nvarchar](10) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Every column is nullable here, AssesseeNo included, so a row can be inserted with no
        ' assessee at all. Several name and place columns are varchar(max), which stores
        ' non-Unicode text: characters outside the code page of the database collation may be
        ' replaced when they are saved. The many yes/no style columns near the end are
        ' nvarchar(50) text, not bits.
        StrSql = "CREATE TABLE [ITRU]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](50) NULL,[AssName] [varchar](max) NULL,[PAN] [nvarchar](20) NULL,[AdhaarNo] [nvarchar](20) NULL,[AadharId] [nvarchar](100) NULL,[Wfield] [nvarchar](max) NULL,[Ackno][nvarchar](max) NULL,[OriginalDate] [nvarchar](max) NULL,[secthprov] [nvarchar](max) NULL,[Itr] [nvarchar](max) NULL,[Taxcre] [nvarchar](max) NULL,[Revretu] [nvarchar](max) NULL,[Updretu] [nvarchar](max) NULL,[Incsal] [numeric](18, 0) NULL,[Inchp] [numeric](18, 0) NULL,[IncBp] [numeric](18, 0) NULL,[Inccg] [numeric](18, 0) NULL,[Incothe] [numeric](18, 0) NULL,[TotaddInc] [numeric](18, 0) NULL,[Totinc] [numeric](18, 0) NULL,[TotBTI] [numeric](18, 0) NULL,[Amtpay] [numeric](18, 0) NULL, [Amtref] [numeric](18, 0) NULL,[Amtvalidret] [numeric](18, 0) NULL,[Refuclaime] [numeric](18, 0) NULL,[Totrefissue] [numeric](18, 0) NULL,[Retofinc] [numeric](18, 0) NULL,[Regasstax] [numeric](18, 0) NULL,[Refuissue] [numeric](18, 0) NULL,[Refunotissue] [numeric](18, 0) NULL,[Addinc] [numeric](18, 0) NULL,[Netmt] [numeric](18, 0) NULL,[Taxpaid] [numeric](18, 0) NULL,[Taxdue] [numeric](18, 0) NULL,[Relief89] [numeric](18, 0) NULL,[Namever] [varchar](max) NULL,[Verperpan] [varchar](max) NULL,[Capacity] [varchar](max) NULL,[Place] [varchar](max) NULL,[FatherName] [varchar](max) NULL,[Upto12] [nvarchar](50) NULL,[Between12to24] [nvarchar](50) NULL,[Retpreviously] [nvarchar](50) NULL,[IncnotRep] [nvarchar](50) NULL,[wrongHeadInc] [nvarchar](50) NULL,[Reducarfwd] [nvarchar](50) NULL,[ReduunabsDepr] [nvarchar](50) NULL,[RedTaxcredit] [nvarchar](50) NULL,[wrongRateTax] [nvarchar](50) NULL,[OtherRate] [nvarchar](50) NULL,[PreFiledRet] [nvarchar](50) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' AssesseeNo is nvarchar(50) text here, while it is bigint elsewhere. When the two are
        ' compared, SQL Server converts the text to bigint, and that conversion fails for any
        ' non-numeric value. Bsrcode is the only column that must be filled, and Amt is the only
        ' numeric one.
        StrSql = "CREATE TABLE [ITRUTaxDetails]([AssesseeNo] [nvarchar](50) NULL,[AY] [varchar](50) NULL,[PaymentType] [varchar](50) NULL,[Bsrcode] [nvarchar](50) NOT NULL,[Paymdate] [nvarchar](50) NULL,[Challanno] [nvarchar](50) NULL,[Amt] [numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' SQL keywords are case-insensitive, so the lowercase create table and not null behave
        ' exactly like the uppercase forms used elsewhere. DonationAmt is the only numeric column;
        ' every descriptive field is nvarchar(MAX).
        StrSql = "create table [Form10BD]([AssesseeNo] [bigint] not null,[AY] [nvarchar](10) null,[preAck] [nvarchar](MAX) null,[IDCode][nvarchar](MAX) null,[UINumber] [nvarchar](MAX) null,[SectionCode] [nvarchar](MAX) null,[URN] [nvarchar](MAX) null,[DateIssuance] [nvarchar](MAX) null,[DonerName] [nvarchar](MAX) null,[DonerAdd][nvarchar](MAX) null,[DonationType][nvarchar](MAX) null,[ModeOfReceipt][nvarchar](MAX) null,[DonationAmt][numeric](18,0) null,[RevisedType][nvarchar](MAX) null,[ReturnType][nvarchar](MAX) null)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Each row pairs a Nature text with a whole-number clauseamt. Any number of rows may exist
        ' per AssesseeNo and AY, because no key limits them.
        StrSql = "create table [ClauseivSeventhProviso]([AssesseeNo] [bigint] not null,[AY] [nvarchar](10) null,[Nature] [nvarchar](MAX) null,[clauseamt] [numeric](18,0) null)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' IncDate is nvarchar(20) text, so it is not checked as a date. IncAmount keeps whole
        ' numbers only.
        StrSql = "create table [Retirementbenefit89A]([AssesseeNo] [bigint] not null,[AY] [nvarchar](10) null,[IncDesc] [nvarchar](MAX) null,[IncAmount] [numeric](18,0) null,[IncDate] [nvarchar](20) null)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' The [dbo] prefix pins the schema explicitly. Both WorkDesc and WorkDate are unlimited
        ' text, and Max, MAX and max are accepted interchangeably.
        StrSql = "Create table [dbo].[WorkDoneOn]([AssesseeNo] [bigint] not null,[AY] [nvarchar](10) null,[WorkDesc] [nvarchar](MAX) null,[WorkDate] [nvarchar](Max) null)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' No column is required and no key is defined, so nothing stops several rows. BlockLicense
        ' and IsMultiuser are tinyint, which accepts whole numbers from 0 to 255 only, so an
        ' attempt to store -1 or 256 fails.
        StrSql = "CREATE TABLE [RegistrationDetails]([UserID] [nvarchar](max) NULL,[Location] [nvarchar](max) NULL,[TPCRN] [nvarchar](max) NULL,[Password] [nvarchar](max) NULL,[LicenseComputerName] [nvarchar](max) NULL,[SiteKeyComputerName] [nvarchar](max) NULL,[SiteKey] [nvarchar](max) NULL,[LicenseKey] [nvarchar](max) NULL,[BlockLicense] [tinyint] NULL,[IsMultiuser] [tinyint] NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' ID is an identity with a clustered primary key. Rows are therefore stored in ID order,
        ' and ID values stay unique even if identity insert is switched on. Sec is smallint, from
        ' -32768 to 32767. Each numeric Col1 to Col3 has a matching Und text column. The trailing
        ' semicolon ends the statement and changes nothing.
        StrSql = "CREATE TABLE [ReportTable2022]([ID] [bigint] IDENTITY(1,1) Not NULL,[Sec] [smallint] NULL,[Description] [nvarchar](max) NULL,[Encloser] [nvarchar](max) NULL,[Col1] [numeric](18, 0) NULL,[Und1] [nvarchar](50) NULL,[Col2] [numeric](18, 0) NULL,[Und2] [nvarchar](50) NULL,[Col3] [numeric](18, 0) NULL,[Und3] [nvarchar](50) NULL,[DescUnd] [nvarchar](50) NULL,[AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL, CONSTRAINT [PK_ReportTable2022] PRIMARY KEY CLUSTERED ([ID] ASC));"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' decimal(18,0) and numeric(18,0) are the same type in SQL Server, so OSIncome and TotTax
        ' behave like the numeric amounts of the other tables. The rate columns here are
        ' nvarchar(100) text, so they must be converted before any arithmetic.
        StrSql = "CREATE TABLE [dbo].[OS_SPI] ( [AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL, [OSIncome] decimal(18,0) NULL,[IncType] NVARCHAR (100) NULL, [TotTax] decimal(18,0) NULL, [OS_CountryName] NVARCHAR (100) NULL, [OS_CountryCode] NVARCHAR (100) NULL, [OS_Article] NVARCHAR (100) NULL, [RateperTreaty] NVARCHAR (100) NULL, [TRCobtained] NVARCHAR (100) NULL,[SecITAct] NVARCHAR (100) NULL,[RateITAct] NVARCHAR (100) NULL,[AppRate] NVARCHAR (100) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' RowId is an int identity, not bigint as in several other tables, so it can count only up
        ' to 2,147,483,647. No primary key is declared on it.
        StrSql = "CREATE TABLE [dbo].[Form10IEDetls] ([RowId] [int] IDENTITY(1,1) Not NULL,[AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL, [AckDate] NVARCHAR (50) NULL, [Ackno] NVARCHAR (50) NULL,[CurrentAYStatus] NVARCHAR (100) NULL,[NewTaxRegimeAY2122] NVARCHAR (50) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' DedDate is stored as text and DedAmount as a whole-number decimal. None of the five
        ' columns is required.
        StrSql = "CREATE TABLE [dbo].[Schedule80M] ( [AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL, [DedType] NVARCHAR (200) NULL, [DedDate] NVARCHAR (50) NULL, [DedAmount] decimal(18,0) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing


        ' The five Upto columns each hold one whole-number amount, so a row carries one CGDesc of
        ' up to 50 characters spread across five period columns.
        StrSql = "CREATE TABLE [dbo].[CG111A97A] ( [AssesseeNo] BIGINT NULL,[CGDesc] NVARCHAR (50) NULL,[AY] NVARCHAR (10) NULL,[UptoJune] decimal(18,0) NULL, [UptoSep] decimal(18,0) NULL, [UptoDec] decimal(18,0) NULL, [UptoMar] decimal(18,0) NULL, [UptoApr] decimal(18,0) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' SId is a plain int column that the caller supplies, not an identity, so its numbering is
        ' entirely up to the code that inserts rows. SpouseAmt keeps whole numbers only.
        StrSql = "CREATE TABLE [dbo].[SpouseDtls] ( [AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL, [SId] INT NULL,[IncFor] NVARCHAR (50) NULL, [SpouseName] NVARCHAR (200) NULL, [SpousePAN] NVARCHAR (50) NULL, [SpouseAadhar] nvarchar (50) NULL, [SpouseRelation] nvarchar (50) NULL, [SpouseNatureInc] nvarchar (50) NULL, [SpouseAmt] decimal(18,0) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' RowId is declared third, but it is still an identity with a clustered primary key. An
        ' INSERT that lists no columns must supply values for the other columns in their declared
        ' order and skip RowId. Every income column is a whole-number decimal, and TaxRegimeApp is
        ' the only text column apart from AY.
        StrSql = "CREATE TABLE [dbo].[NewTaxRegimeInc] ([AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL,[RowId] [bigint] IDENTITY(1,1) Not NULL,[SalaryInc] decimal(18,0) NULL,[SalaryIncAftSetoff] decimal(18,0) NULL,[HPInc] decimal(18,0) NULL,[HPIncAftSetoff] decimal(18,0) NULL,[BPInc] decimal(18,0) NULL,[BPIncAftSetoff] decimal(18,0) NULL,[OSInc] decimal(18,0) NULL,[OSIncAftSetoff] decimal(18,0) NULL,[ChaptVIADed] decimal(18,0) NULL,[TaxRegimeApp] Nvarchar (50) null,[SpeculationAftSetOff] decimal(18,0) NULL, [SpecifiedAftSetoff] decimal(18,0) NULL,[STCGAppAfterSetoff] decimal(18,0) NULL, CONSTRAINT [PK_NewTaxRegimeInc] PRIMARY KEY CLUSTERED ([RowId] Asc));"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' PercentageOfShare is REAL, a four-byte approximate type, so a value such as 33.33 is
        ' stored as the nearest binary fraction and may not compare equal to the decimal typed in.
        ' Name, address, city and state are each limited to 50 characters.
        StrSql = "CREATE TABLE [dbo].[ShareHolderDetails] ([AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL, [ShareHolderName] NVARCHAR (50) NULL, [Address]NVARCHAR (50) NULL, [City] NVARCHAR (50) NULL, [State] NVARCHAR (50) NULL,[Pincode]NVARCHAR (50) NULL, [PercentageOfShare] REAL NULL, [PAN] NVARCHAR (50) NULL,[AadharNo] NVARCHAR (50) NULL,[CountryName] nvarchar(200)NULL,[ZipCode] nvarchar(10) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' SharePercent is nvarchar(10) text here, unlike the REAL percentage in
        ' ShareHolderDetails, so summing it needs a conversion first. HPNo is an int, like the
        ' HPNo of HPIntBorrowCap and HPTenantDetails.
        StrSql = "CREATE TABLE [dbo].[HPCownerDetails] ( [AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL, [HPNo] INT NULL, [NameOfCowner] NVARCHAR (100) NULL, [PANOfCowner] NVARCHAR (50) NULL, [SharePercent] nvarchar (10) NULL, [AadharOfCowner] nvarchar (50) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' There is no AssesseeNo column, and AY is optional, so this schema ties receipts only to
        ' deductor details. ReceiptNo1 to ReceiptNo4 give four fixed slots, limited to 50
        ' characters each.
        StrSql = "CREATE TABLE [dbo].[Form16Receipt]([AY] [nvarchar](10) NULL,[DeductorName] [nvarchar](max) NULL,[DedAddress] [nvarchar](max) NULL,[PAN] [nvarchar](max) NULL,[TAN] [nvarchar](max) NULL,[ReceiptNo1] [nvarchar](50) NULL,[ReceiptNo2] [nvarchar](50) NULL,[ReceiptNo3] [nvarchar](50) NULL,[ReceiptNo4] [nvarchar](50) NULL) ON [PRIMARY] "
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Each row pairs a DescDtls name of up to 100 characters with an unlimited DescValue text.
        ' Storing a new item therefore needs a new row, not a new column.
        StrSql = "CREATE TABLE [dbo].[ITRGenInfo] ([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[DescDtls] [nvarchar](100) NULL,[DescValue] [nvarchar](max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        'tblProceedings
        StrSql = "CREATE TABLE [dbo].[tblProceedings]([RowId] [int] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[AssesseeName] [nvarchar](max) NULL,[AssesseePAN] [nvarchar](50) NULL,[AY] [nvarchar](10) NULL,[ProceedingName] [nvarchar](max) NULL,[ProceedingOpt] [nvarchar](100) NULL,[ProceedingStatus] [nvarchar](100) NULL,[LimitationDt] [nvarchar](50) NULL,[ClosureDt] [nvarchar](50) NULL,[NoticeID] [nvarchar](100) NULL,[Noticeus] [nvarchar](100) NULL,[Description] [nvarchar](max) NULL,[Issueon] [nvarchar](50) NULL,[DocumentID] [nvarchar](100) NULL,[serveOn] [nvarchar](50) NULL,[ResponceDt] [nvarchar](150) NULL,[Remark] [nvarchar](max) NULL,CONSTRAINT [PK_tblProceedings] PRIMARY KEY CLUSTERED ([RowId] Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' All seven amount columns are whole numbers. The table does not check that NetTaxPayable
        ' equals TotalAdditionalTax less TaxesPaid; any such rule is left to the code that writes
        ' the rows.
        StrSql = "CREATE TABLE [dbo].[ScheduleTSPADtls] ([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[AmtPrimaryAdjUs92CE_2A] [numeric](18, 0) NULL,[AdditionalIncTax18PercAbove] [numeric](18, 0) NULL,[Surcharge12Perc] [numeric](18, 0) NULL,[HealthEducationCess] [numeric](18, 0) NULL,[TotalAdditionalTax] [numeric](18, 0) NULL,[TaxesPaid] [numeric](18, 0) NULL,[NetTaxPayable] [numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' BSRCode, DepositDate and ChallanSrNo are unlimited text. Amount is the only numeric
        ' column.
        StrSql = "CREATE TABLE [dbo].[ScheduleTSPA] ([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[BankName] [nvarchar](max) NULL,[BranchName] [nvarchar](max) NULL,[BSRCode] [nvarchar](max) NULL,[DepositDate] [nvarchar](max) NULL,[ChallanSrNo] [nvarchar](max) NULL,[Amount] [numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' SavedFile is varbinary(max), which holds raw bytes up to 2,147,483,647 per value. A
        ' SqlDataReader returns it as a Byte array, so an entire file sits in memory when it is
        ' read this way.
        StrSql = "CREATE TABLE [dbo].[SaveFiles] ([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[Description] [nvarchar](max) NULL,[SavedFile] [varbinary](max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' AY is NOT NULL, together with AssesseeNo. The four answer columns are nvarchar(100)
        ' text, so any value is accepted, not just a yes or a no.
        StrSql = "CREATE TABLE [dbo].[BussYesNoDtls]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DeemedSecApp] [nvarchar](100) NULL,[Exceed1Crore] [nvarchar](100) NULL,[AgregateReceive] [nvarchar](100) NULL,[AgregateExp] [nvarchar](100) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' IntAmt is nvarchar(50) text rather than numeric, so totals need a conversion, and a
        ' non-numeric entry is not rejected when it is saved.
        StrSql = "CREATE TABLE [dbo].[HPIntBorrowCap]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[HPNo] [int] NULL,[InterestFrom] [nvarchar](max) NULL,[IntAmt] [nvarchar](50) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' RowId is an int identity without a primary key. SigningDate is nvarchar(20) text, and
        ' UdinRemarks stops at 50 characters.
        StrSql = "CREATE TABLE [dbo].[UdinGenInfo]([RowId] [int] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[CAName] [nvarchar](max) NULL,	[DocumentType] [nvarchar](max) NULL,[CetificateType] [nvarchar](max) NULL,[SigningDate] [nvarchar](20) NULL,[UnderAct] [nvarchar](Max) NULL,[DocumentDescription] [nvarchar](max) NULL,[UdinRemarks] [nvarchar](50) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' DemandAmount and DemandDate are unlimited text. AssesseeNo is required, but there is no
        ' AY column, and DemandYear is a separate text column of up to 50 characters.
        StrSql = "CREATE TABLE [dbo].[DemadStatus]([RowId] [int] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[DemandYear] [nvarchar](50) NULL,[SectionCode] [nvarchar](max) NULL,	[DIN] [nvarchar](max) NULL,	[DemandDate] [nvarchar](max) NULL,[DemandAmount] [nvarchar](max) NULL,[uploadBy] [nvarchar](150) NULL,[RectifictionRights] [nvarchar](150) NULL,[AssesseeName] [nvarchar](max) NULL,[AssesseePAN] [nvarchar](50) NULL,[Remarks] [nvarchar](max) NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' RowNo is a required bigint that the caller supplies, not an identity, so uniqueness
        ' within an assessee depends entirely on the code that inserts rows. MinorNo may stay
        ' NULL.
        StrSql = "CREATE TABLE [dbo].[OSPostOfficeInt]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[IncDesc] [nvarchar](max) NULL,[IncAmount] [numeric](18, 0) NULL,[IncType] [nvarchar](max) NULL,[MinorNo] [int] NULL,[RowNo] [bigint] Not NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' ISIN is required but carries no key, so duplicate ISIN rows are accepted. ISINChecked is
        ' char(10), which pads shorter values with spaces up to ten characters. SQL Server
        ' comparisons ignore the padding, but a value read into .NET still includes it, so that
        ' code must trim it before comparing.
        StrSql = "CREATE TABLE [dbo].[ISINMaster]([ISIN] [nvarchar](50) Not NULL,[FundName] [nvarchar](max) NULL,[ISINChecked] [char](10) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        'AOP conglemorate
        StrSql = "CREATE TABLE [dbo].[AOPTrustSchIEIV]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[ObjectiveOfInstitution] [nvarchar](max) NULL,[FlatDoorBlockNumber] [nvarchar](max) NULL,[PremisesBuildingName] [nvarchar](max) NULL,[RoadStreetPostOffice] [nvarchar](max) NULL,[AreaLocality] [nvarchar](max) NULL,[TownCityDistrict] [nvarchar](max) NULL,[StateCodeIE] [nvarchar](max) NULL,[PinCode] [nvarchar](max) NULL,[GrossAnnualReceipts] [numeric](18, 0) NULL,[AmountAppliedObj] [numeric](18, 0) NULL,[BalanceAccumulated] [numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This table has the same address columns as AOPTrustSchIEIV. It carries
        ' TotRcptVoluntaryContr and GovtGrants in place of GrossAnnualReceipts, which gives it
        ' four amounts instead of three.
        StrSql = "CREATE TABLE [dbo].[AOPTrustSchIEIII]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[ObjectiveOfInstitution] [nvarchar](max) NULL,[FlatDoorBlockNumber] [nvarchar](max) NULL,[PremisesBuildingName] [nvarchar](max) NULL,[RoadStreetPostOffice] [nvarchar](max) NULL,[AreaLocality] [nvarchar](max) NULL,[TownCityDistrict] [nvarchar](max) NULL,[StateCodeIE] [nvarchar](max) NULL,[PinCode] [nvarchar](max) NULL,[TotRcptVoluntaryContr] [numeric](18, 0) NULL,[GovtGrants] [numeric](18, 0) NULL,[AmountAppliedObj] [numeric](18, 0) NULL,[BalanceAccumulated] [numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' RowId is an identity with a clustered primary key. The IE1_ and IE2_ prefixes split the
        ' columns into two groups. In the second group, IE2_AnyIncomeTaxable is text of up to 50
        ' characters and the rest are whole numbers.
        StrSql = "CREATE TABLE [dbo].[AOPTrustScheduleIE]([RowId] [bigint] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[IE1_TotRcptVoluntaryContr] [numeric](18, 0) NULL,[IE1_AppIncTwrdsObjInstn] [numeric](18, 0) NULL,[IE1_AccmltnOfInc] [numeric](18, 0) NULL,[IE2_TotRcptVoluntaryContr] [numeric](18, 0) NULL,[IE2_AppIncTwrdsObjInstn] [numeric](18, 0) NULL,[IE2_AccmltnOfInc] [numeric](18, 0) NULL,[IE2_AnyIncomeTaxable] [nvarchar](50) NULL,[IE2_IncomeFromHP] [numeric](18, 0) NULL,[IE2_IncomeFromBP] [numeric](18, 0) NULL,[IE2_IncomeFromCG] [numeric](18, 0) NULL,[IE2_IncomeFromOS] [numeric](18, 0) NULL,CONSTRAINT [PK_AOPTrustScheduleIE] PRIMARY KEY CLUSTERED ([RowId] Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Four columns must be filled: AssesseeNo, AY, the caller-supplied RowNo and OwnerType.
        ' OwnerShare and every address part are unlimited text, so a share entered here is never
        ' validated as a number.
        StrSql = "CREATE TABLE [dbo].[OwnerInfo]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[RowNo] [bigint] Not NULL,[OwnerType] [nvarchar](max) Not NULL,[OwnerName] [nvarchar](max) NULL,[OwnerPAN] [nvarchar](max) NULL,[OwnerAdd] [nvarchar](max) NULL,[OwnerCity] [nvarchar](max) NULL,[OwnerState] [nvarchar](max) NULL,[OwnerPin] [nvarchar](max) NULL,[OwnerShare] [nvarchar](max) NULL,[OwnerCountry] [nvarchar](max) NULL,[OwnerZip] [nvarchar](max) NULL,[OwnerConRes] [nvarchar](max) NULL,[OwnerTIN] [nvarchar](max) NULL,[AadharNo] [nvarchar](Max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' The table stores any schedule as fourteen untyped text columns, SchCol1 to SchCol14.
        ' SchType and SchName, which must both be given, tell the rows apart. Numbers placed here
        ' are kept as text and need conversion before arithmetic.
        StrSql = "CREATE TABLE [dbo].[ScheduleSH_AL]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[SchType] [nvarchar](max) Not NULL,[SchName] [nvarchar](max) Not NULL,[SchCol1] [nvarchar](max) NULL,[SchCol2] [nvarchar](max) NULL,[SchCol3] [nvarchar](max) NULL,[SchCol4] [nvarchar](max) NULL,[SchCol5] [nvarchar](max) NULL,[SchCol6] [nvarchar](max) NULL,[SchCol7] [nvarchar](max) NULL,[SchCol8] [nvarchar](max) NULL,[SchCol9] [nvarchar](max) NULL,[SchCol10] [nvarchar](max) NULL,[SchCol11] [nvarchar](max) NULL,[SchCol12] [nvarchar](max) NULL,[SchCol13] [nvarchar](max) NULL,[SchCol14] [nvarchar](max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This table has the same layout as OSPostOfficeInt without its IncType column. RowNo is
        ' required and supplied by the caller, and MinorNo is optional.
        StrSql = "CREATE TABLE [dbo].[OSPassThroughIncDtls]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[IncDesc] [nvarchar](max) NULL,[IncAmount] [numeric](18, 0) NULL,[MinorNo] [int] NULL,[RowNo] [bigint] Not NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' DividentDate is limited to ten characters of text. DividentInc is a whole number, and
        ' RowNo is required and supplied by the caller.
        StrSql = "CREATE TABLE [dbo].[OSDividendIncDtls]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DividentFrom] [nvarchar](max) NULL,[DividentInc] [numeric](18, 0) NULL,[DividentDate] [nvarchar](10) NULL,[MinorNo] [int] NULL,[RowNo] [bigint] Not NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Every column after AY is unlimited text except AOPRegDate, which stops at 100
        ' characters. AssesseeNo and AY must be supplied.
        StrSql = "CREATE TABLE [dbo].[AOPTrustUnderOthITADtls]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[AOPTrustUndLaw] [nvarchar](Max) NULL,[AOPTrustDate] [nvarchar](Max) NULL,[AOPTrustReg] [nvarchar](Max) NULL,[AOPTrustAuth] [nvarchar](Max) NULL,[AOPRegNo][nvarchar](max) NULL,[AOPRegDate] [nvarchar](100) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' All nine descriptive columns are nvarchar(Max), so registration dates, numbers and
        ' section choices are all stored unchecked as text.
        StrSql = "CREATE TABLE [dbo].[AOPTrustUnderITADtls]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[AOPSec] [nvarchar](Max) NULL,[AOPOthSec] [nvarchar](Max) NULL,[AOPDate] [nvarchar](Max) NULL,[AOPApproveNo] [nvarchar](Max) NULL,[AOPAppAuth] [nvarchar](Max) NULL,[AppnForRegAsPerNewProv] [nvarchar](Max) NULL,[SectionRegnApplied] [nvarchar](Max) NULL,[DateOfAppnRegnOrApprPrv] [nvarchar](Max) NULL,[SecExempOptUndNewProvsn] [nvarchar](Max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' TaxableTurnover and GSTAmt are numeric(20,0). They are two digits wider than the (18,0)
        ' used elsewhere, but still whole numbers. GSTINNo, ARN, Dateoffiling and ReturnPeriod are
        ' each limited to 20 characters, and RowNo is required and supplied by the caller.
        StrSql = "CREATE TABLE [dbo].[GSTDetails]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[GSTINNo] [nvarchar](20) NULL,[ARN] [nvarchar](20) NULL,[Dateoffiling] [nvarchar](20) NULL ,[ReturnPeriod] [nvarchar](20) NULL,[TaxableTurnover] [numeric](20,0) NULL,[GSTAmt] [numeric](20,0) NULL,[RowNo] [bigint] Not NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' MeasurementOfLand and PinCode are limited to ten characters. The two flag columns are
        ' nvarchar(50) text, and RowNo must be supplied.
        StrSql = "CREATE TABLE [dbo].[AgriIncDtls]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameOfDistrict] [nvarchar](max) NULL,[PinCode] [nvarchar](10) NULL,[MeasurementOfLand] [nvarchar](10) NULL,[AgriLandOwnedFlag] [nvarchar](50) NULL,[AgriLandIrrigatedFlag] [nvarchar](50) NULL,[RowNo] [bigint] Not NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' EmployerId is a plain int, not a reference enforced by this schema. The extra spaces
        ' inside the column definitions have no effect, and AY is optional.
        StrSql = "CREATE TABLE [dbo].[Sal_17desc] ([AssesseeNo]  BIGINT Not NULL, [AY] nvarchar (10) NULL,[EmployerId]  INT NULL,[AllowDesc]   NVARCHAR (MAX) NULL, [AllowAmount] numeric(18,0) NULL,[SalType] NVARCHAR (50) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Every column after AY is nvarchar(max), including the balances, investment values and
        ' gross amounts. Arithmetic on them needs a conversion first, and nothing stops
        ' non-numeric text from being saved.
        StrSql = "CREATE TABLE [dbo].[ScheduleFADtlsForeignEquityDebtInterest]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](max) NULL,[NameOfEntity] [nvarchar](max) NULL,[AddressOfEntity] [nvarchar](max) NULL,[ZipCode] [nvarchar](max) NULL,[NatureOfEntity] [nvarchar](max) NULL,[InterestAcquiringDate] [nvarchar](max) NULL,[InitialValOfInvstmnt] [nvarchar](max) NULL,[PeakBalanceDuringPeriod] [nvarchar](max) NULL,[ClosingBalance] [nvarchar](max) NULL,[TotGrossAmtPaidCredited] [nvarchar](max) NULL,[TotGrossProceeds] [nvarchar](max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' As with the equity-interest table, balances and amounts here are text. AccOpenDate is
        ' stored as unlimited text rather than a date.
        StrSql = "CREATE TABLE [dbo].[ScheduleFADtlsForeignCustodialAcc]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](max) NULL,[FinancialInstName] [nvarchar](max) NULL,[FinancialInstAddress] [nvarchar](max) NULL,[ZipCode] [nvarchar](max) NULL,[AccountNumber] [nvarchar](max) NULL,[FinStatus] [nvarchar](max) NULL,[AccOpenDate] [nvarchar](max) NULL,[PeakBalanceDuringPeriod] [nvarchar](max) NULL,[ClosingBalance] [nvarchar](max) NULL,[GrossAmtPaidCredited] [nvarchar](max) NULL,[NatureOfAmount] [nvarchar](max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' ContractDate, CashValOrSurrenderVal and TotGrossAmtPaidCredited are unlimited text. Only
        ' AssesseeNo and AY are required.
        StrSql = "CREATE TABLE [dbo].[ScheduleFADtlsForeignCashValueInsurance]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](max) NULL,[FinancialInstName] [nvarchar](max) NULL,[FinancialInstAddress] [nvarchar](max) NULL,[ZipCode] [nvarchar](max) NULL,[ContractDate] [nvarchar](max) NULL,[CashValOrSurrenderVal] [nvarchar](max) NULL,[TotGrossAmtPaidCredited] [nvarchar](max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' BuyPAN and BuyPer are limited to ten characters, so a percentage must fit within ten
        ' characters. AssetNo is an int, like the AssetNo of CGExchangeRate and CGDTAA. BuyAmount
        ' is the only numeric column.
        StrSql = "CREATE TABLE [dbo].[CGBuyer]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[BuyName] [nvarchar](max) NULL,[BuyPAN] [nvarchar](10) NULL,[BuyPer] [nvarchar](10) NULL,[BuyAmount] [numeric](18, 0) NULL,[BuyAddress] [nvarchar](max) NULL,[BuyPin] [nvarchar](max) NULL,[AssetNo] [int] NULL,[BuyAadhar] [nvarchar](Max) NULL,[Buystate] [nvarchar](Max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Every status and non-resident column is unlimited text. AssesseeNo and AY are required.
        StrSql = "CREATE TABLE [dbo].[Ass_ResidentStatus]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[ResidentialStatus] [nvarchar](max) NULL,	[SubResStatus] [nvarchar](max) NULL,[Non_Res_Juri] [nvarchar](max) NULL,[Non_Res_TIN] [nvarchar](max) NULL,[Non_Res_POI_TotPeriod] [nvarchar](max) NULL,[Non_Res_POI_TIN] [nvarchar](max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        '20.11.2023
        StrSql = "CREATE TABLE [dbo].[Ass_UnlistedShares]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[ComName] [nvarchar](max) NULL,[ComType] [nvarchar](max) NULL,[ComPAN] [nvarchar](10) NULL,[OP_Shares] [numeric](18, 2) NULL,[OP_CostAqu] [numeric](18, 2) NULL,[Acq_Shares] [numeric](18, 2) NULL,[Acq_Date] [nvarchar](10) NULL,[Acq_FVPS] [numeric](18, 2) NULL,[Acq_IssuePriceShare] [numeric](18, 2) NULL,[Acq_PurchasePrice] [numeric](18, 2) NULL,[ST_Shares] [numeric](18, 2) NULL,[ST_SalesPrice] [numeric](18, 2) NULL,[CB_Shares] [numeric](18, 2) NULL,[CB_Acquisition] [numeric](18, 2) NULL,[RowID] [int] NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        'Director details added on 07.09.2023 for PartlyYes/ No
        StrSql = "CREATE TABLE [dbo].[Ass_Company_Dir]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[DirName] [nvarchar](max) NULL,[DirPAN] [nvarchar](10) NULL,[ShareType] [nvarchar](50) NULL,[DirDIN] [nvarchar](50) NULL,[ComType] [nvarchar](50) NULL,[RowID] [int] NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This table has the same columns and types as Schedule80RA, which is created earlier, so
        ' the two can hold rows of the same shape.
        StrSql = "CREATE TABLE [dbo].[Donation80GGA]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[strDonation] [nvarchar](max) NULL,[DonationFor] [nvarchar](max) NULL,	[CashDonation] [numeric](18, 0) NULL,[DonationAmt] [numeric](18, 0) NULL,[DonationTotal] [numeric](18, 0) NULL,[DonationEligible] [numeric](18, 0) NULL,[PAN] [nvarchar](10) NULL,[Address1] [nvarchar](200) NULL,[City] [nvarchar](100) NULL,[State] [nvarchar](100) NULL,[PinCode] [nvarchar](10) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' count(*) returns one integer, and ToString turns it into its digits. It is the emptiness
        ' of this one table that decides whether all three tables below are dropped.
        StrSql = "select count(*) from AOPTrustScheduleAI"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        Dim ct1 As String = sc.ExecuteScalar.ToString()
        sc = Nothing
        ' Val reads the leading number of the text, so a count of "0" enters the block and any
        ' positive count skips it. When the block is skipped, the three tables keep their rows and
        ' columns, and their later CREATE statements fail and are skipped.
        If Val(ct1) <= 0 Then
            ' Dropping an empty AOPTrustScheduleAI lets the CREATE further down rebuild it with
            ' the column list given there, including the second ER2/EC2 set. For that reason this
            ' drop must run before that CREATE.
            StrSql = "drop table AOPTrustScheduleAI"
            sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
            sc.ExecuteNonQuery()
            sc = Nothing

            ' AOPTrustSchDesc is dropped whenever AOPTrustScheduleAI was empty, whatever rows it
            ' holds itself, and it is recreated later in this routine.
            StrSql = "drop table AOPTrustSchDesc"
            sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
            sc.ExecuteNonQuery()
            sc = Nothing

            ' If this table does not exist, the DROP raises an error that the handler skips.
            ' Either way, the CREATE for AOPTrust115TDBank further down produces it with its
            ' current columns.
            StrSql = "drop table AOPTrust115TDBank"
            sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
            sc.ExecuteNonQuery()
            sc = Nothing
        End If

        ' VB evaluates the two equals signs from left to right, as (State = Open) = False, so the
        ' condition holds only when the connection is not open. Calling Open on an already open
        ' SqlConnection throws, and this test avoids that.
        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()

        'Mail log, 30/04/2021
        StrSql = "create Table [dbo].[SendMailLog]([SrNo] [bigint] IDENTITY(1,1) Not NULL,[AssesseeName] [nvarchar](max) NULL,[PAN][nvarchar](100) NULL,[MailSubject] [nvarchar](max) NULL,[MailFrom] [nvarchar](max) NULL,[MailTo] [nvarchar](max) NULL,[MailDate] [datetime] NULL,[PCLogin] [nvarchar](max) NULL,[PCName] [nvarchar](max) NULL, CONSTRAINT [PK_SendMailLog] PRIMARY KEY CLUSTERED ([SrNo] Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Every amount is its own numeric(18,0) column, and FY must be given in place of AY. No
        ' key stops a second row for the same AssesseeNo and FY. This table has the company
        ' profit-and-loss columns of FinPLCompany without BusinessName, plus the GST and
        ' Comprehensive groups.
        StrSql = "CREATE TABLE [dbo].[FinIASPL]([AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](50) Not NULL,[GrossReceiptSales] [numeric](18, 0) NULL,[GrossReceiptService] [numeric](18, 0) NULL,[GrossReceiptRevenue] [numeric](18, 0) NULL,[GrossReceiptInterest] [numeric](18, 0) NULL,[GrossReceiptFinancial] [numeric](18, 0) NULL,[UnionExciseDuties] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VAT] [numeric](18, 0) NULL,[AnyOtherDuty] [numeric](18, 0) NULL,[Interest] [numeric](18, 0) NULL,[Dividend] [numeric](18, 0) NULL,[ProfitOnSaleOfFixedAsset] [numeric](18, 0) NULL,[ProfitOnSaleOnInvest] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestment] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[CommissionOthIncome] [numeric](18, 0) NULL,[ProfitOnCurrencyFluctuation] [numeric](18, 0) NULL,[AgricultureIncome] [numeric](18, 0) NULL,[AnyOtherIncome] [numeric](18, 0) NULL,[ClosingStock] [numeric](18, 0) NULL,[ClosingStockWorkInProgress] [numeric](18, 0) NULL,[ClosingStockFinishedGood] [numeric](18, 0) NULL,[OpeningStock] [numeric](18, 0) NULL,[OpeningStockWorkInProgress] [numeric](18, 0) NULL,[OpeningStockFinishedGood] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SpecialAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyOnPurchase] [numeric](18, 0) NULL,[ServiceTaxOnPurchase] [numeric](18, 0) NULL,[VATOnPurchase] [numeric](18, 0) NULL,[AnyOtherTaxPaid] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL,[Consumption] [numeric](18, 0) NULL,[PowerAndFuel] [numeric](18, 0) NULL,[Rents] [numeric](18, 0) NULL,[RepairsToBuilding] [numeric](18, 0) NULL,[RepairsToMachinery] [numeric](18, 0) NULL,[SalaryAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[Reimbursement] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContributionToSuperAnnuation] [numeric](18, 0) NULL,[ContributionToRecgPF] [numeric](18, 0) NULL,[ContributionToGradutyFund] [numeric](18, 0) NULL,[ContributionToOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefit] [numeric](18, 0) NULL,[FBTPaid] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LIP] [numeric](18, 0) NULL,[KeyMansInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkExpences] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesAndPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[Commission] [numeric](18, 0) NULL,[CommissionOthers] [numeric](18, 0) NULL,[RoyaltyNonResident] [numeric](18, 0) NULL,[RoyaltyOthers] [numeric](18, 0) NULL,[ProfessionalNonResident] [numeric](18, 0) NULL,[ProfessionalOthers] [numeric](18, 0) NULL,[HotelBoarding] [numeric](18, 0) NULL,[TravelingExpences] [numeric](18, 0) NULL,[TravelingExpencesInclude] [numeric](18, 0) NULL,[ConveyanceExpences] [numeric](18, 0) NULL,[TelephoneExpences] [numeric](18, 0) NULL,[GuestHouseExpences] [numeric](18, 0) NULL,[ClubExpences] [numeric](18, 0) NULL,[FestivalCelebrationExpences] [numeric](18, 0) NULL,[ScholarShip] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyTaxPaid] [numeric](18, 0) NULL,[ServiceTaxPaid] [numeric](18, 0) NULL,[VATPaid] [numeric](18, 0) NULL,[CessPaid] [numeric](18, 0) NULL,[AnyOtherRatePaid] [numeric](18, 0) NULL,[AuditFee] [numeric](18, 0) NULL,[OtherExpences] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BadDebtsMoreThanLakh] [numeric](18, 0) NULL,[BadDebtsLessThanLakh] [numeric](18, 0) NULL,[ProvisionForBadDebts] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestAmount] [numeric](18, 0) NULL,[InterestOthers] [numeric](18, 0) NULL,[DepreciationAmount] [numeric](18, 0) NULL,[ProvisionForCurrentTax] [numeric](18, 0) NULL,[ProfitForDeferredTax] [numeric](18, 0) NULL,[BalanceBFFromPreviousYear] [numeric](18, 0) NULL,[TransferToReserveSurplus] [numeric](18, 0) NULL,[Proposeddividend] [numeric](18, 0) NULL,[taxondividend] [numeric](18, 0) NULL,[taxondividendearlyyrs] [numeric](18, 0) NULL,[RegularBookGrossReceipt] [numeric](18, 0) NULL,[RegularBookGrossProfit] [numeric](18, 0) NULL,[RegularBookExpenses] [numeric](18, 0) NULL,[RegularBookNetProfit] [numeric](18, 0) NULL,	[ProfitAfterTax] [numeric](18, 0) NULL,[ProfitBeforeTax] [numeric](18, 0) NULL,	[CGST] [numeric](18, 0) NULL,[SGST] [numeric](18, 0) NULL,[IGST] [numeric](18, 0) NULL,[UGST] [numeric](18, 0) NULL,[CGSTOnPurchase] [numeric](18, 0) NULL,[SGSTOnPurchase] [numeric](18, 0) NULL,[IGSTOnPurchase] [numeric](18, 0) NULL,[UGSTOnPurchase] [numeric](18, 0) NULL,[CGSTPaid] [numeric](18, 0) NULL,[SGSTPaid] [numeric](18, 0) NULL,[IGSTPaid] [numeric](18, 0) NULL,[UGSTPaid] [numeric](18, 0) NULL,[AnyOtherApp] [numeric](18, 0) NULL,[ComprehensiveSurplus] [numeric](18, 0) NULL,[ComprehensiveRemeasurement] [numeric](18, 0) NULL,[ComprehensiveEquity] [numeric](18, 0) NULL,[ComprehensiveFairValue] [numeric](18, 0) NULL,[ComprehensiveShare] [numeric](18, 0) NULL,[ComprehensiveOtherExpenses] [numeric](18, 0) NULL,[ComprehensiveIncomeTax] [numeric](18, 0) NULL,[ComprehensiveExchange] [numeric](18, 0) NULL,[ComprehensiveDebit] [numeric](18, 0) NULL,[ComprehensiveEffective] [numeric](18, 0) NULL,[ComprehensiveOCIShare] [numeric](18, 0) NULL,[ComprehensiveOtherExpenses2] [numeric](18, 0) NULL,[ComprehensiveIncomeTax2] [numeric](18, 0) NULL) ON [PRIMARY]"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This table is the long form of the same kind of data: one Header, AccountType and
        ' Discription per row, each with a single whole-number Amount. Adding an item adds a row
        ' here rather than a column. FY is optional.
        StrSql = "CREATE TABLE [dbo].[ITR6IASDetail]([AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](10) NULL,[Header] [nvarchar](max) NULL,	[AccountType] [nvarchar](max) NULL,	[Discription] [nvarchar](max) NULL,	[Amount] [numeric](18, 0) NULL)  ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Each row pairs a Description with a whole-number Amount for an AssesseeNo and a required
        ' FY.
        StrSql = "CREATE TABLE [dbo].[FinIASBS]([AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](50) Not NULL,[Description] [nvarchar](max) NULL,[Amount] [numeric](18, 0) NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' SrNo is an identity with a clustered primary key. Desc80D must be given, up to 50
        ' characters, while PremiumDesc and PremiumAmt may stay NULL.
        StrSql = "CREATE TABLE [dbo].[Deduction80D]([SrNo] [bigint] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Desc80D] [nvarchar](50) Not NULL,[PremiumDesc] [nvarchar](200) NULL,[PremiumAmt] [numeric](18, 0) NULL, CONSTRAINT [PK_Deduction80D] PRIMARY KEY CLUSTERED ([SrNo] Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' The table has no AY column, so its rows belong to an AssesseeNo across all years. RowId
        ' is an identity with a clustered primary key.
        StrSql = "CREATE TABLE [dbo].[BusinessNatureCode]([RowId] [bigint] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[Sector] [nvarchar](max) NULL,[SubSector] [nvarchar](max) NULL,[Code] [nvarchar](50) NULL,[BusSection] [nvarchar](50) NULL,  CONSTRAINT [PK_BusinessNatureCode] PRIMARY KEY CLUSTERED ([RowId] Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' SrNo and BPSrNo are required and supplied by the caller, not identities. A liability
        ' description and amount sit side by side with an asset description and amount in the same
        ' row.
        StrSql = "CREATE TABLE [dbo].[BussBSDetails]([SrNo] [bigint] Not NULL,[BPSrNo] [bigint] Not NULL,[AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[LiaDescriptions] [nvarchar](max) NULL,[LiaAmount] [numeric](18, 0) NULL,[AssDescriptions] [nvarchar](max) NULL,[AssAmount] [numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' The table has a single required nvarchar(50) column and no key, so it can hold any
        ' number of rows.
        StrSql = "CREATE TABLE [dbo].[LockAssPwd]([LockPwd] [nvarchar](50) Not NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' FAApplicable is text of up to 20 characters. All three columns are nullable.
        StrSql = "CREATE TABLE [dbo].[Assessee_OtherDetails] ([AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10)  NULL,[FAApplicable]Nvarchar(20) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' PurRate is numeric(18,4), so four decimal places survive; for example, 7.12345 is stored
        ' as 7.1235. IntAmt and PurMaturity keep whole numbers only. PurYear, PurMonth and PurDay
        ' are separate bigint parts kept beside the PurDate text.
        StrSql = "CREATE TABLE [dbo].[KisanVP]([KVPId] [bigint] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[PurDesc] [nvarchar](50) NULL,[PurFrom] [nvarchar](100) NULL,[PurDate] [nvarchar](20) NULL,[PurAmt][numeric](18, 0) NULL,[PurYear] bigint NULL,[PurMonth] bigint NULL,[PurDay] bigint NULL,[PurRate] [numeric](18, 4) NULL,[IntAmt] [numeric](18, 0) NULL,[PurMaturity] [numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' DITId is an identity without a primary key. AssesseeNo is nullable here, so a profile
        ' row may exist with no assessee.
        StrSql = "CREATE TABLE [dbo].[DITProfile]([DITId] [bigint] IDENTITY(1,1) Not NULL,[PriMobileBelong] [nvarchar](100) NULL,[SecMobileBelong] [nvarchar](100) NULL,[PriEmailBelong] [nvarchar](100) NULL,[SecEmailBelong] [nvarchar](100) NULL,[JointAcName] [nvarchar](100) NULL,[AcLinkMobNo] [nvarchar](100) NULL,[AssesseeNo] [bigint] NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' The first three income columns are numeric(18,2) and the rest are numeric(18,0). For
        ' example, 1250.75 is kept in RentAI but becomes 1251 in CommissionAI. This CREATE takes
        ' effect only when the table is missing, either dropped above because it was empty or
        ' never created.
        StrSql = "CREATE TABLE [dbo].[AOPTrustScheduleAI]([RowId] [bigint] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[RecptMainObjAI] [numeric](18, 2) NULL,[RecptsIncidentalObjAI] [numeric](18, 2) NULL,[RentAI] [numeric](18, 2) NULL,[CommissionAI] [numeric](18, 0) NULL,[DividendIncomeAI] [numeric](18, 0) NULL,[InterestIncomeAI] [numeric](18, 0) NULL,[AgricultureIncomeAI] [numeric](18, 0) NULL,[TotalofOtherIncomesAI] [numeric](18, 0) NULL,[TotalAIIncomeAI] [numeric](18, 0) NULL,[RentER] [numeric](18, 0) NULL,[RepairER] [numeric](18, 0) NULL,[CompensationER] [numeric](18, 0) NULL,[InsuranceER] [numeric](18, 0) NULL,[WorkStafWelfareExpER] [numeric](18, 0) NULL,[EntertainHospitER] [numeric](18, 0) NULL,[AdvertisementER] [numeric](18, 0) NULL,[CommissionER] [numeric](18, 0) NULL,[RoyaltyER] [numeric](18, 0) NULL,	[PrfnlCsulncyFeeER] [numeric](18, 0) NULL,[CovncTrvlExpER] [numeric](18, 0) NULL,[ForegTrvExpER] [numeric](18, 0) NULL,[ShlrshipER] [numeric](18, 0) NULL,[GiftER] [numeric](18, 0) NULL,[DonationER] [numeric](18, 0) NULL,[CorpusER] [numeric](18, 0) NULL,[OthThanCorpusER] [numeric](18, 0) NULL,[RatesTaxPaidPayGovtER] [numeric](18, 0) NULL,[AuditFeeER] [numeric](18, 0) NULL,[TotothRevExpER] [numeric](18, 0) NULL,[ExpTotalER] [numeric](18, 0) NULL,[BadDebtsER] [numeric](18, 0) NULL,[ProvisionER] [numeric](18, 0) NULL,[InterestER] [numeric](18, 0) NULL,[DepAmoztionER] [numeric](18, 0) NULL,[TotRevExpER] [numeric](18, 0) NULL,[AddCapWorkEC] [numeric](18, 0) NULL,[AcqtFixAsstEC] [numeric](18, 0) NULL,[TotofAddCapAcqEC] [numeric](18, 0) NULL,[NetTrasferCapAsstEC] [numeric](18, 0) NULL,[Exetnus111AEC] [numeric](18, 0) NULL,[NetTranfCapAssExeus111AEC] [numeric](18, 0) NULL,[TotofOthCapExpEC] [numeric](18, 0) NULL,[TotofCapExpEC] [numeric](18, 0) NULL,[FMVTotTrustInstTD] [numeric](18, 0) NULL,[LessTotLiaTrustInstTD] [numeric](18, 0) NULL,[NetValAsstTD] [numeric](18, 0) NULL,[FMVAsstAcqrdRfrdSec101TD] [numeric](18, 0) NULL,[FMVAsstAcqPeriodFromDateCrtnTD] [numeric](18, 0) NULL,[FMVAsstTrnfsrdSec115TD2TD] [numeric](18, 0) NULL,[FMVTotalTD] [numeric](18, 0) NULL,[LiabilityRespectofAsset4AboveTD] [numeric](18, 0) NULL,[AccretedIncomeSection115TD] [numeric](18, 0) NULL,[AddIncPay115TDMarginalRateTD] [numeric](18, 0) NULL,[InterestPayable115TETD] [numeric](18, 0) NULL ,[RentER2] [numeric](18, 0) NULL,[RepairER2] [numeric](18, 0) NULL,[CompensationER2] [numeric](18, 0) NULL,[InsuranceER2] [numeric](18, 0) NULL,[WorkStafWelfareExpER2] [numeric](18, 0) NULL,[EntertainHospitER2] [numeric](18, 0) NULL,[AdvertisementER2] [numeric](18, 0) NULL,[CommissionER2] [numeric](18, 0) NULL,[RoyaltyER2] [numeric](18, 0) NULL,[PrfnlCsulncyFeeER2] [numeric](18, 0) NULL,[CovncTrvlExpER2] [numeric](18, 0) NULL,[ForegTrvExpER2] [numeric](18, 0) NULL,[ShlrshipER2] [numeric](18, 0) NULL,[GiftER2] [numeric](18, 0) NULL,[DonationER2] [numeric](18, 0) NULL,[CorpusER2] [numeric](18, 0) NULL,[OthThanCorpusER2] [numeric](18, 0) NULL,[RatesTaxPaidPayGovtER2] [numeric](18, 0) NULL,[AuditFeeER2] [numeric](18, 0) NULL,[TotothRevExpER2] [numeric](18, 0) NULL,[ExpTotalER2] [numeric](18, 0) NULL,[BadDebtsER2] [numeric](18, 0) NULL,[ProvisionER2] [numeric](18, 0) NULL,[InterestER2] [numeric](18, 0) NULL,[DepAmoztionER2] [numeric](18, 0) NULL,[TotRevExpER2] [numeric](18, 0) NULL,[AddCapWorkEC2] [numeric](18, 0) NULL,[AcqtFixAsstEC2] [numeric](18, 0) NULL,[TotofAddCapAcqEC2] [numeric](18, 0) NULL,[NetTrasferCapAsstEC2] [numeric](18, 0) NULL,[Exetnus111AEC2] [numeric](18, 0) NULL,[NetTranfCapAssExeus111AEC2] [numeric](18, 0) NULL,[TotofCapExpEC2] [numeric](18, 0) NULL,CONSTRAINT [PK_AOPTrustScheduleAI] PRIMARY KEY CLUSTERED ([RowId] Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' RowId is an identity with a clustered primary key. BSRCode and SrlNoOfChaln are limited
        ' to ten characters, so longer text fails to insert.
        StrSql = "CREATE TABLE [dbo].[AOPTrust115TDBank]([RowId] [bigint] IDENTITY(1,1) Not NULL, [AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DateDep] [nvarchar](20) NULL,[NameBankBranch] [nvarchar](200) NULL,[BSRCode] [nvarchar](10) NULL,[SrlNoOfChaln] [nvarchar](10) NULL,[Amount115TD] [numeric](18, 0) NULL ,CONSTRAINT [PK_AOPTrust115TDBank] PRIMARY KEY CLUSTERED ([RowId] Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' SchName and Discription stop at 200 characters. TrustAmount and OthAmountEY are whole
        ' numbers.
        StrSql = "CREATE TABLE [dbo].[AOPTrustSchDesc]([RowId] [bigint] IDENTITY(1,1) Not NULL, [AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[SchName] [nvarchar](200) NULL, [Discription] [nvarchar](200) NULL, [TrustAmount] [numeric](18, 0) NULL,[OthAmountEY] [numeric](18, 0) NULL,CONSTRAINT [PK_AOPTrustSchDesc] PRIMARY KEY CLUSTERED ([RowId] Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Building, Road, Area, Town, StateName, Country and PinCode are each limited to 50
        ' characters, so a longer address part is refused on insert. Flat allows 200 characters
        ' and Description 500.
        StrSql = "CREATE TABLE [dbo].[SchALImmovable]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Description] [nvarchar](500) NULL,[Flat] [nvarchar](200) NULL,[Building] [nvarchar](50) NULL,[Road] [nvarchar](50) NULL,[Area] [nvarchar](50) NULL,[Town] [nvarchar](50) NULL,[StateName] [nvarchar](50) NULL,[Country] [nvarchar](50) NULL,[PinCode] [nvarchar](50) NULL,[ImmAmount] [numeric](18,0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This table has the same address columns as SchALImmovable, plus NameofFirm, PAN and
        ' AOPAmount. AssesseeNo and AY are required.
        StrSql = "CREATE TABLE [dbo].[SchALAOP]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameofFirm] [nvarchar](500) NULL,[PAN] [nvarchar](100) NULL,[Flat] [nvarchar](200) NULL,[Building] [nvarchar](50) NULL,[Road] [nvarchar](50) NULL,[Area] [nvarchar](50) NULL,[Town] [nvarchar](50) NULL,[StateName] [nvarchar](50) NULL,[Country] [nvarchar](50) NULL,[PinCode] [nvarchar](50) NULL,[AOPAmount] [numeric](18,0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        '##########Added on 13/07/2020
        StrSql = "CREATE TABLE [dbo].[AssesseeEmailList]([UserMailId] [nvarchar](200) NULL,[UserPassword] [nvarchar](200) NULL,[CheckIt] [nvarchar](50) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' AuditDate is text of up to 50 characters. AuditAct and AuditSection allow 500 characters
        ' each.
        StrSql = "CREATE TABLE [dbo].[OtherAuditReportDetail]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[AuditAct] [nvarchar](500) NULL,[AuditSection] [nvarchar](500) NULL,[AuditDate] [nvarchar](50) NULL,[AuditFlag] [nvarchar](50) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' BuyingRate, SellingRate, AverageExchangeRate and ForeignAmt are nvarchar(50) text.
        ' AmountRs is a whole number, so any exchange arithmetic must convert the text first.
        StrSql = "CREATE TABLE [dbo].[CGExchangeRate]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[AssetNo] int null,[Particulars] [nvarchar](500) NULL,[AmountRs] [numeric](18, 0) NULL,[CGDate] [nvarchar](50) NULL,[CurrencyRs] [nvarchar](50) NULL,[BuyingRate] [nvarchar](50) NULL,[SellingRate] [nvarchar](50) NULL,[AverageExchangeRate] [nvarchar](50) NULL,[ForeignAmt] [nvarchar](50) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' BussSrNo is an optional bigint, and this schema enforces no link between it and any
        ' other table.
        StrSql = "CREATE TABLE [dbo].[ScheduleICDS]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[ICDSDesc] [nvarchar](500) NULL,[ICDSAmount] [numeric](18, 0) NULL,[BussSrNo] [bigint] NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' IncomeAmt, TDSAmt, IncInvestFnd and NetIncomeLoss are whole numbers, and numeric accepts
        ' negative values. The descriptive columns are text.
        StrSql = "CREATE TABLE [dbo].[SchedulePTI]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[InvstmntCvrdUs115UA115UB] [nvarchar](500) NULL,[BusinessName] [nvarchar](500) NULL,[BusinessPAN] [nvarchar](50) NULL,[IncomeHead] [nvarchar](200) NULL,[SecCode] [nvarchar](100) NULL,[IncomeAmt] [numeric](18, 0) NULL,[TDSAmt] [numeric](18, 0) NULL,[IncInvestFnd][numeric](18, 0) NULL,[NetIncomeLoss][numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' TallyID is an identity with a clustered primary key. Debit and credit are kept in
        ' separate whole-number columns. ListMaxi and ParentNode are text of up to 50 characters.
        StrSql = "CREATE TABLE [dbo].[FinTallyTrialBalance]([TallyID] [bigint] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](50) Not NULL,[SrNo] [bigint] NULL,[ListMaxi] [nvarchar](50) NULL,[ParentNode] [nvarchar](50) NULL,[Particulars] [nvarchar](max) NULL,[DebitBalance] [numeric](18, 0) NULL,[CreditBalance] [numeric](18, 0) NULL,[LinkToITR] [nvarchar](max) NULL,CONSTRAINT [PK_FinTallyTrialBalance] PRIMARY KEY CLUSTERED([TallyID] Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' With no key, one UserName can be paired with several GroupName values, or even with the
        ' same group twice.
        StrSql = "CREATE TABLE [dbo].[UserGroup]([UserName] [nvarchar](50) NULL,[GroupName] [nvarchar](100) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' The three rate columns are numeric(18,0), so a rate with a fraction is rounded; for
        ' example, 7.5 is stored as 8. This differs from the text rate columns of OS_SPI.
        StrSql = "CREATE TABLE [dbo].[CGDTAA]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[AssetNo] [int] NULL,[CountryName] [nvarchar](200) NULL,[CountryCode] [nvarchar](50) NULL,[DTAAArticle] [nvarchar](200) NULL,[TRCObtained] [nvarchar](10) NULL,[DTAAAmount] [numeric](18, 0) NULL,[RateAsPerTreaty] [numeric](18, 0) NULL,[SecITAct] [nvarchar](Max) NULL,[RateAsPerITAct] [numeric](18, 0) NULL,[ApplicableRate] [numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' All four columns are nullable. EncloserRow is unlimited text rather than a number.
        StrSql = "CREATE TABLE [dbo].[Enclosure]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[EnclosureDes] [nvarchar](max) NULL,[EncloserRow] [nvarchar](max) NULL) "
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        '#################Document manager, 29/06/2020
        StrSql = "CREATE TABLE [dbo].[DocumentSetting]([IntimationSearch] [nvarchar](max) NULL,[ITRVSearch] [nvarchar](max) NULL,[SearchDate] [nvarchar](50) NULL,[ITRVReceipt] [nvarchar](50) NULL,[ComputerName] [nvarchar](500) NULL,[SettingFlag] [bigint] NULL,[Pop3Host] [nvarchar](max) NULL,[PortNumber] [nvarchar](max) NULL,[LoginID] [nvarchar](50) NULL,[UserPassword] [nvarchar](50) NULL,[UseSSL] [nvarchar](50) NULL,[AdditionalEmail] [nvarchar](max) NULL,[UseIMAP] [nvarchar](50) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' IntiID is an identity without a primary key. ReceiptDate and ReturnDate are text of up
        ' to 50 characters, and the mail fields are unlimited text.
        StrSql = "CREATE TABLE [dbo].[AssesseeDocumentManager]([IntiID] [bigint] IDENTITY(1,1) NOT NULL,[AssesseeNo] [bigint] NULL,[ReceiptDate] [nvarchar](50) NULL,[PAN] [nvarchar](50) NULL,[Assessee_Name] [nvarchar](500) NULL,[MailType] [nvarchar](max) NULL,[AY] [nvarchar](10) NULL,	[MailSubject] [nvarchar](max) NULL,	[ReturnDate] [nvarchar](50) NULL,[AckNo] [nvarchar](max) NULL,[MailRemark] [nvarchar](max) NULL,[RectificationFiledOn] [nvarchar](max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' AssesseeNo and AY are required. The status, dates and WhetherYesNo are all text.
        StrSql = "CREATE TABLE [dbo].[ReturnInfoPendingDetails]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[ITRVStatus] [nvarchar](300) NULL,[SendingDate] [nvarchar](50) NULL,[WhetherYesNo] [nvarchar](50) NULL,	[ReceivedDate] [nvarchar](50) NULL,[BillRaised] [nvarchar](250) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This table has the same single-column layout as LockAssPwd, with one required
        ' nvarchar(50) column and no key.
        StrSql = "CREATE TABLE [dbo].[AssesseeDelPwd]([assPwd] [nvarchar](50) NOT NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' The column names RowID, AssPAN and AssesseeNo appear without brackets, which works
        ' because none of them is a reserved word. RowID is an identity with a clustered primary
        ' key, and AssesseeNo is required.
        StrSql = "CREATE TABLE [dbo].[PANRegQuestion](RowID [bigint] IDENTITY(1,1) NOT NULL,AssPAN [nvarchar](10) NULL ,AssesseeNo [BigInt] not null,[PriQue] [nvarchar](max) NULL,[PriAns] [nvarchar](max) NULL,[SecQue] [nvarchar](max) NULL,[SecAns] [nvarchar](max) NULL, CONSTRAINT [PK_PANRegQuestion] PRIMARY KEY CLUSTERED ([RowID]Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Each row pairs a NonTaxableDesc of up to 500 characters with a whole-number
        ' NonTaxableAmt.
        StrSql = "CREATE TABLE [dbo].[NonTaxableSalary]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[NonTaxableDesc] [nvarchar](500) NULL,[NonTaxableAmt] [numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Every column is nullable and every value column is unlimited text, so numbers placed in
        ' Col1 to Col10 come back as strings.
        StrSql = "CREATE TABLE [dbo].[IT_TablePrint]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[Description] [nvarchar](max) NULL,[Col1] [nvarchar](max) NULL,[Col2] [nvarchar](max) NULL,[Col3] [nvarchar](max) NULL,[Col4] [nvarchar](max) NULL,[Col5] [nvarchar](max) NULL,[Col6] [nvarchar](max) NULL,[Col7] [nvarchar](max) NULL,[Col8] [nvarchar](max) NULL,[Col9] [nvarchar](max) NULL,[Col10] [nvarchar](max) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' AssesseeNo and AY are required. HPNo is an int, like the HPNo of HPCownerDetails.
        StrSql = "CREATE TABLE [dbo].[HPTenantDetails]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[HPNo] [int] NULL,[NameOfTenant] [nvarchar](max) NULL,[PANOfTenant] [nvarchar](50) NULL,[AadharOfTenant] [nvarchar](50) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Assessee is nvarchar(MAX) text, not the bigint AssesseeNo used elsewhere, and PcName
        ' stops at 100 characters. Nothing here makes a lock row unique.
        StrSql = "CREATE TABLE [dbo].[AssesseeLock] ([PcName]   NVARCHAR (100) NULL, [Assessee] NVARCHAR (MAX) NULL, [AY] NVARCHAR (50)  NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        'SMS, 05/03/2021
        StrSql = "CREATE TABLE [dbo].[SMSMaster]([ID] [bigint] IDENTITY(1,1) NOT NULL,[SMSSubject] [nvarchar](100) NULL,[SMSText] [nvarchar](max) NULL,CONSTRAINT [PK_TDS_SMSMaster] PRIMARY KEY CLUSTERED ([ID]Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' RememberUserID and RememberPassword are tinyint, limited to 0 to 255. The constraint
        ' name PK_TDS_SMSOption carries the same schema-wide uniqueness rule.
        StrSql = "CREATE TABLE [dbo].[SMSOption]([ID] [bigint] IDENTITY(1,1) NOT NULL,[SMSHostName] [nvarchar](100) NULL,[SMSUserID] [nvarchar](50) NULL,[SMSPassword] [nvarchar](50) NULL,[RememberUserID] [tinyint] NULL,[RememberPassword] [tinyint] NULL,CONSTRAINT [PK_TDS_SMSOption] PRIMARY KEY CLUSTERED ([ID]Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This is the same not-open test as before; it opens cnTPIT only when it is not already
        ' open, so the commands that follow have a live connection.
        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
        'Custom work status
        StrSql = "CREATE TABLE [dbo].[CustomWorkStatus]([ID] [bigint] IDENTITY(1,1) NOT NULL,[AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[AssesseeName] [nvarchar](max) NULL,[PersonMonitoring] [nvarchar](250) NULL,[PersonAssigned] [nvarchar](250) NULL,[AssignedDate] [nvarchar](50) NULL,[WorkStatus] [nvarchar](250) NULL,[CompletionDate] [nvarchar](50) NULL,[Remarks] [nvarchar](max) NULL, CONSTRAINT [PK_CustomWorkStatus] PRIMARY KEY CLUSTERED ([ID]Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' A positive adjustment and a negative adjustment, each with its own whole-number amount,
        ' share one row. Either side may be left NULL.
        StrSql = "CREATE TABLE [dbo].[BookProfitAdjustment]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[PositiveAdjustment] [nvarchar](max) NULL,[PositiveAmt] [numeric](18, 0) NULL,[NegativeAdjustment] [nvarchar](max) NULL,[NegativeAmt] [numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        '21/06/2022
        StrSql = "CREATE TABLE [dbo].[TaxCredit115JAACreditLapsed]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,CreditAY [nvarchar](10) NULL,[AutoCalculated] [int] NULL,[BookProfit] [nvarchar](max) NULL,[TaxableIncome] [numeric](18, 0) NULL,[TaxBookProfit] [numeric](18, 0) NULL,[TaxTaxableIncome] [numeric](18, 0) NULL,[AmountCredit] [numeric](18, 0) NULL,[CumulativeCredit] [numeric](18, 0) NULL,[Setoff] [numeric](18, 0) NULL,[TaxCreditLapsed] [numeric](18, 0) NULL,[CreditCarried] [numeric](18, 0) NULL,[TaxPayable] [numeric](18, 0) NULL) ON [PRIMARY]"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing
        'created on 06/08/2022 as it is missing to create
        StrSql = "CREATE TABLE [dbo].[AssesseeLock] ([PcName]   NVARCHAR (100) NULL, [Assessee] NVARCHAR (MAX) NULL, [AY]       NVARCHAR (50)  NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing
        'Remark
        StrSql = "CREATE TABLE [dbo].[Remarks] ([AssesseeNo] BIGINT   NULL,    [AY]   nvarchar (10)     NULL, [Remarks]    NVARCHAR (MAX) NULL,  [Notes]      NVARCHAR (MAX) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' OwnerStatus is float while the balances and amounts are nvarchar(50) text. Schedule and
        ' ItemNumber appear in each of the ScheduleFAA to ScheduleFAG tables.
        StrSql = "CREATE TABLE [dbo].[ScheduleFAA]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](50) NULL,[NameOfBank] [nvarchar](max) NULL,[AddressOfBank] [nvarchar](max) NULL,[NameInAccount] [nvarchar](max) NULL,[OwnerStatus] [float] NULL,[AccountNo] [nvarchar](50) NULL,[AccountDate] [nvarchar](50) NULL,[PeakBalance] [nvarchar](50) NULL,[InterestAccrued] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' NatureInterest is float. TotalInvestment, IncomeAccrued and InterestAmount are text
        ' limited to 50 characters.
        StrSql = "CREATE TABLE [dbo].[ScheduleFAB]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](50) NULL,[NatureOfEntity] [nvarchar](max) NULL,[NameOfEntity] [nvarchar](max) NULL,[AddressOfEntity] [nvarchar](max) NULL,[NatureInterest] [float] NULL,[DateSince] [nvarchar](50) NULL,[TotalInvestment] [nvarchar](50) NULL,[IncomeAccrued] [nvarchar](50) NULL,[NatureOfIncome] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Ownership is unlimited text here, not the float used in ScheduleFAA and ScheduleFAB.
        ' DateAquisition is text.
        StrSql = "CREATE TABLE [dbo].[ScheduleFAC]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](50) NULL,[Ownership] [nvarchar](max) NULL,[DateAquisition] [nvarchar](50) NULL,[TotalInvestment] [nvarchar](50) NULL,[IncomeDerivedFrom] [nvarchar](50) NULL,[NatureOfIncome] [nvarchar](max) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This table has the same columns as ScheduleFAC plus NatureOfAsset, with Ownership
        ' narrowed to 50 characters.
        StrSql = "CREATE TABLE [dbo].[ScheduleFAD]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](50) NULL,	[NatureOfAsset] [nvarchar](max) NULL,[Ownership] [nvarchar](50) NULL,[DateAquisition] [nvarchar](50) NULL,[TotalInvestment] [nvarchar](50) NULL,[IncomeDerivedFrom] [nvarchar](50) NULL,[NatureOfIncome] [nvarchar](max) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' PeakBanlance, IncomeAccrued and IncomeAccruedAmt are text limited to 50 characters.
        ' There are no country columns in this table.
        StrSql = "CREATE TABLE [dbo].[ScheduleFAE]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[IntitutionName] [nvarchar](max) NULL,[IntitutionAdd] [nvarchar](max) NULL,[AccountHolderName] [nvarchar](max) NULL,[AccountNo] [nvarchar](50) NULL,[PeakBanlance] [nvarchar](50) NULL,[IncomeAccrued] [nvarchar](50) NULL,[IncomeAccruedAmt] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' The settlor, beneficiary and trust columns are unlimited text, and the dates and amounts
        ' are text limited to 50 characters.
        StrSql = "CREATE TABLE [dbo].[ScheduleFAF]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](max) NULL,[TrustName] [nvarchar](max) NULL,[TrustAddress] [nvarchar](Max) NULL,[SettlorName] [nvarchar](MAx) NULL,[SettlorAddress] [nvarchar](MAx) NULL,[BeneficiaryName] [nvarchar](Max) NULL,[BeneficiaryAdd] [nvarchar](Max) NULL,[DateSince] [nvarchar](50) NULL,[IncomeDerived] [nvarchar](50) NULL,[IncomeDerivedAmt] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' WhetherTaxable is text of up to 50 characters, not a bit, so any answer string is
        ' accepted.
        StrSql = "CREATE TABLE [dbo].[ScheduleFAG]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[PersonName] [nvarchar](max) NULL,[PersonAddress] [nvarchar](max) NULL,[IncomeDerived] [nvarchar](max) NULL,[NatureOfIncome] [nvarchar](max) NULL,[WhetherTaxable] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' NoTimes is text of up to 50 characters and Expenses is unlimited text, so neither is
        ' validated as a number.
        StrSql = "CREATE TABLE [dbo].[ScheduleFT]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](max) NULL,[NoTimes] [nvarchar](50) NULL,[Expenses] [nvarchar](max) NULL) ON [PRIMARY];"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' IncomeReceived, Amtapportioned, AmtTDS and TDSapportioned are all text, so apportionment
        ' totals need conversion before they are computed.
        StrSql = "CREATE TABLE [dbo].[Schedule5A]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[IncomeHead] [nvarchar](200) NULL,[IncomeReceived] [nvarchar](50) NULL,[Amtapportioned] [nvarchar](50) NULL,[AmtTDS] [nvarchar](50) NULL,[TDSapportioned] [nvarchar](50) NULL) ON [PRIMARY];"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing


        ' Every column is nullable. AccountNumber and BalanceAmount are text limited to 50
        ' characters.
        StrSql = "CREATE TABLE [dbo].[SchBBank]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[IFSC] [nvarchar](50) NULL,[BankName] [nvarchar](max) NULL,[JointHoderName] [nvarchar](max) NULL,[AccountNumber] [nvarchar](50) NULL,[BalanceAmount] [nvarchar](50) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' strDateTime is a real datetime despite its prefix, so log rows sort chronologically. ANo
        ' is a nullable bigint.
        StrSql = "CREATE TABLE [dbo].[TaxProLog]([ANo] [bigint] NULL,[UserName] [nvarchar](250) NULL,[PCName] [nvarchar](250) NULL,[DeletedAssesseeName] [nvarchar](250) NULL,[strDateTime] [datetime] NULL,[WorkStatus] [nvarchar](50) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        'User management and permission, 22/08/2022
        StrSql = "CREATE TABLE [dbo].[UserManagement]([UserName] [nvarchar](200) NULL,[Password] [nvarchar](50) NULL,[UserLevel] [nvarchar](200) NULL,[UserStatus] [nvarchar](50) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' RowID is an identity with a clustered primary key. Permission is text limited to ten
        ' characters.
        StrSql = "CREATE TABLE [dbo].[UserPermission]([RowID] [bigint] IDENTITY(1,1) NOT NULL,[UserLevel] [nvarchar](50) NULL,[ModuleName] [nvarchar](100) NULL,[Permission] [nvarchar](10) NULL,CONSTRAINT [PK_UserPermission] PRIMARY KEY CLUSTERED ([RowID]Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing


        ' AssesseeNo is required, but nothing makes a lock row unique, so several computers can
        ' hold rows for the same assessee.
        StrSql = "CREATE TABLE [dbo].[ITAssesseeLocking]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NULL,[ComputerName] [nvarchar](250) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Description is the only required column, while AssesseeNo and AY may stay NULL.
        ' Difference is stored as its own column and is not computed from the other two amounts.
        StrSql = "CREATE TABLE [dbo].[OthIncomeImmovable]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[AssetType] [nvarchar](Max) NULL,[Description][nvarchar](500) NOT NULL,[StampDutyPaid] [numeric](18, 0) NULL,[PurchaseConsideration] [numeric](18, 0) NULL,[Difference] [numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Version, Major and Minor are required text columns. Comparing them as text goes
        ' character by character, so "10" sorts before "9" unless they are converted to numbers
        ' first.
        StrSql = "CREATE TABLE [dbo].[DatabaseVersion]([Version] [nvarchar](10) NOT NULL,[Major] [nvarchar](10) NOT NULL,[Minor] [nvarchar](10) NOT NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        '09-12-2022
        StrSql = "CREATE TABLE [dbo].[Form16Annexure1Details]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[TaxDeposited] [float] NULL,[ReceiptNo0f24G] [nvarchar](10) NULL,[DDOSeqNo] [nvarchar](10) NULL,[TaxDepositedDate] [nvarchar](10) NULL,[CertificateNo] [nvarchar](10) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        '09-12-2022
        StrSql = "CREATE TABLE [dbo].[Form16Annexure2Details]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[TaxDeposited] [float] NULL,[BankBranchBSRCode] [nvarchar](10) NULL,[ChallanSrNo] [nvarchar](10) NULL,[TaxDepositedDate] [nvarchar](10) NULL,[BookingStatus] [nvarchar](10) NULL,[CertificateNo] [nvarchar](10) NULL,[FormType] [nvarchar](10) NULL,[DeducteePAN] [nvarchar](50) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        '09-12-2022
        StrSql = "CREATE TABLE [dbo].[Form16ChapVIADetails]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[FormType] [nvarchar](50) NULL,[DeducteePAN] [nvarchar](50) NULL,[CertificateNo] [nvarchar](50) NULL,[Description] [nvarchar](max) NULL,[SectionID] [nvarchar](50) NULL,[GrossAmount] [float] NULL,[QualifyingAmt] [float] NULL,[DeductibleAmt] [float] NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Each row carries one Description and one float Amount, along with the certificate and
        ' form identifiers.
        StrSql = "CREATE TABLE [dbo].[Form16Deduction10Details]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[FormType] [nvarchar](50) NULL,[CertificateNo] [nvarchar](50) NULL,[DeducteePAN] [nvarchar](50) NULL,[Description] [nvarchar](max) NULL,[Amount] [float] NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        '09-12-2022
        StrSql = "CREATE TABLE [dbo].[Form16InvestmentDetails]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[FormType] [nvarchar](50) NULL,[DeducteePAN] [nvarchar](50) NULL,[CertificateNo] [nvarchar](50) NULL,[Description] [nvarchar](max) NULL,[SectionID] [nvarchar](50) NULL,[GrossAmount] [float] NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        '09-12-2022
        StrSql = "CREATE TABLE [dbo].[Form16OtherIncomeDetails]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[FormType] [nvarchar](50) NULL,[DeducteePAN] [nvarchar](50) NULL,[CertificateNo] [nvarchar](50) NULL,[Description] [nvarchar](max) NULL,[Amount] [float] NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        '09-12-2022
        StrSql = "CREATE TABLE [dbo].[Form16GeneralInfo ]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[DeductorName] [nvarchar](max) NULL,[DeductorAddress] [nvarchar](max) NULL,[DeductorPAN] [nvarchar](50) NULL,[DeductorTAN] [nvarchar](50) NULL,[CITName] [nvarchar](max) NULL,[CITCity] [nvarchar](50) NULL,[CITPin] [nvarchar](50) NULL,[PeriodFrom] [nvarchar](50) NULL,[PeriodTo] [nvarchar](50) NULL,[DeducteeName] [nvarchar](max) NULL,[DeducteePAN] [nvarchar](50) NULL,[DeducteeAddress] [nvarchar](max) NULL,[Designation] [nvarchar](100) NULL,[AmtPaid1] [float] NULL,[AmtPaid2] [float] NULL,[AmtPaid3] [float] NULL,[AmtPaid4] [float] NULL,[TaxAmtDeducted1] [float] NULL,[TaxAmtDeducted2] [float] NULL,[TaxAmtDeducted3] [float] NULL,[TaxAmtDeducted4] [float] NULL,[TaxAmtDeposited1] [float] NULL,[TaxAmtDeposited2] [float] NULL,[TaxAmtDeposited3] [float] NULL,[TaxAmtDeposited4] [float] NULL,[ReceiptNo1] [nvarchar](50) NULL,[ReceiptNo2] [nvarchar](50) NULL,[ReceiptNo3] [nvarchar](50) NULL,[ReceiptNo4] [nvarchar](50) NULL,[TotalTDSDeposited] [float] NULL,[AmtToWord] [nvarchar](max) NULL,[TotalTDSDeducted] [float] NULL,[AuthorizePerson] [nvarchar](200) NULL,[AuthorizePersonFatherName] [nvarchar](200) NULL,[AuthorizePersonDesignation] [nvarchar](150) NULL,[UserNote] [nvarchar](300) NULL,[LastUudatedOn] [nvarchar](50) NULL,[FormType] [nvarchar](50) NULL,[CertificateNo] [nvarchar](50) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        '09-12-2022
        StrSql = "CREATE TABLE [dbo].[Form16PartB]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[FormType] [nvarchar](50) NULL,[CertificateNo] [nvarchar](50) NULL,[EmployeePAN] [nvarchar](50) NULL,[SalaryA] [float] NULL,[SalaryB] [float] NULL,[SalaryC] [float] NULL,[TotalGrossSalary] [float] NULL,[Deduction10] [float] NULL,[SalaryAfterDeduction10] [float] NULL,[EntertainmentAllowance] [float] NULL,[ProfTax] [float] NULL,[Total16Deduction] [float] NULL,[IncomeChargeableToSalary] [float] NULL,[TotalOtherIncome] [float] NULL,[GrossTotalIncome] [float] NULL,[Gross80CCE] [float] NULL,[Deductible80CCE] [float] NULL,[OtherChapVIA] [float] NULL,[AggregateChapVIADeduction] [float] NULL,[TotalIncome] [float] NULL,[TaxOnTotalIncome] [float] NULL,[EduCess] [float] NULL,[TaxPayable] [float] NULL,[Relief89] [float] NULL,[BalanceTaxPayable] [float] NULL,[FormPlace] [nvarchar](50) NULL,[FormDate] [nvarchar](50) NULL,[PreviousEmployerTaxableSal] [float] NULL,[TotalSal] [float] NULL,[Rebate87A] [float] NULL,[TaxAfterRebate] [float] NULL,[Surcharge] [float] NULL,[TDSCurrEmployer] [float] NULL,[TDSPrevEmployer] [float] NULL,[TotalTDS] [float] NULL,[BalanceRefund] [float] NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        '#########################For 234 A, B, C
        StrSql = "CREATE TABLE [dbo].[Interest234A]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[Rate] [numeric](18, 0) NOT NULL,[DateFrom] [nvarchar](50) NOT NULL,[DateTo] [nvarchar](50) NOT NULL,[NoOfMonth] [int] NULL,[TaxAmount] [numeric](18, 0) NULL,[IntrestAmount] [numeric](18, 0) NULL)"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' The four answer columns are text limited to 50 characters, including PercentageOfMember,
        ' so the percentage is not checked as a number.
        StrSql = "CREATE TABLE [dbo].[AOPBOIConfig]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[AOPSharesDetermined] [nvarchar](50) NULL,[AOPMemIncomeExceeds] [nvarchar](50) NULL,[IsAnyMemberForeignCompany] [nvarchar](50) NULL,[PercentageOfMember] [nvarchar](50) NULL) "
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' RowId is an identity with a clustered primary key. KeyName is not unique, so the same
        ' option name can be stored on more than one row.
        StrSql = "CREATE TABLE [dbo].[ITOptions]([RowId]BIGINT  IDENTITY (1, 1) NOT NULL,[KeyName] [nvarchar](max) NULL,[KeyValue] [nvarchar](max) NULL, CONSTRAINT [PK_ITOptions] PRIMARY KEY CLUSTERED ([RowId] ASC))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing


        ' ReminderID is an identity with a clustered primary key. ReminderDate and
        ' DaysBeforToRemind are both text, so the day count must be converted before date
        ' arithmetic.
        StrSql = "CREATE TABLE [dbo].[ReminderDetails]([ReminderID] [bigint] IDENTITY(1,1) NOT NULL,[AssesseeName] [nvarchar](max) NULL,[ReminderMessage] [nvarchar](max) NULL,[ReminderDate] [nvarchar](20) NULL,[DaysBeforToRemind] [nvarchar](20) NULL,CONSTRAINT [PK_ReminderDetails] PRIMARY KEY CLUSTERED([ReminderID]Asc))"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Added on 07/06/2023
        StrSql = "CREATE TABLE [dbo].[Interest234B]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NULL,[Month] [varchar](20) NULL,[Year] [char](10) NULL,[BalTaxPayable] [numeric](18, 0) NULL,[Interest234B] [numeric](18, 0) NULL,[Interest] [numeric](18, 0) NULL,[BalInterest] [numeric](18, 0) NULL) ON [PRIMARY]"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Every column is nullable. Name, designation and address parts are unlimited text, while
        ' Pincode and PAN stop at 50 characters.
        StrSql = "CREATE TABLE [dbo].[KeyPersonsDetails] ( [AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL, [KeyPersonName] NVARCHAR (Max) NULL, [Designation] NVARCHAR (Max) NULL,[Address] NVARCHAR (Max) NULL,[City] NVARCHAR (Max) NULL,[State] NVARCHAR (Max) NULL, [Pincode] NVARCHAR (50) NULL,[PAN]NVARCHAR (50) NULL,[DIN] NVARCHAR (Max) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing


        ' rd reads the DueDate check below. While it is open, it occupies cnTPIT for any other
        ' command, unless the connection allows multiple active result sets.
        Dim rd As SqlClient.SqlDataReader
        Dim strID As String = ""
        ' Only whether any row comes back matters. Finding the newest year's DueDate row is taken
        ' to mean that the full set was loaded before, so only two rows need refreshing.
        StrSql = "Select * from Master where Description='DueDate' and col1='2024-25'"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        rd = sc.ExecuteReader
        ' Read moves to the first row, if there is one. HasRows reports whether the result has any
        ' rows at all, regardless of this call.
        rd.Read()
        If rd.HasRows Then
            ' The reader is closed before any further SQL, so that cnTPIT is free for the update
            ' batch.
            rd.Close()
            ' The two UPDATE statements are joined with semicolons into one batch. If the older
            ' year's row is missing, its UPDATE simply affects no rows and inserts nothing.
            StrSql = "Update Master set Col2='31/07/2023',Col3='31/10/2023',Col4='30/11/2023' where Description= 'DueDate' and Col1= '2023-24';"
            StrSql += "Update Master set Col2='31/07/2024',Col3='31/10/2024',Col4='30/11/2024' where Description= 'DueDate' and Col1= '2024-25';"
            ' The batch goes through Connect.RunSql instead of a local SqlCommand. Any exception
            ' it lets escape is skipped by this routine's error handler.
            Connect.RunSql(StrSql)
        Else
            ' The reader is closed on this path too, before the Delete, for the same reason as in
            ' the first branch.
            rd.Close()
            ' Every DueDate row for every year is removed, so the inserts below rebuild the whole
            ' set without duplicates. Master rows with any other Description are untouched.
            StrSql = "Delete from Master where Description='DueDate'"
            Connect.RunSql(StrSql)
            ' This is the same not-open test as before, so the insert batch below runs on an open
            ' connection even if the Delete left cnTPIT closed.
            If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
            ' The INSERT statements are appended with no separator and sent as one T-SQL batch.
            ' SQL Server accepts consecutive statements without semicolons. The three dates per
            ' year are stored as day/month/year text.
            StrSql = "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2024-25','31/07/2024','31/10/2024','30/11/2024')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2023-24','31/07/2023','31/10/2023','30/11/2023')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2022-23','31/07/2022','07/11/2022','30/11/2022')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2021-22','31/12/2021','15/03/2022','15/03/2022')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2020-21','10/01/2021','15/02/2021','15/02/2021')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2019-20','31/08/2019','30/09/2019','30/11/2019')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2018-19','31/08/2018','30/09/2018','30/11/2018')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2017-18','05/08/2017','07/11/2017','30/11/2017')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2016-17','05/08/2016','17/10/2016','30/11/2016')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2015-16','07/09/2015','31/10/2015','30/11/2015')"
            ' From here on, the INSERT statements name only Col2 and Col3, so the older year keys
            ' get whatever Col4 default the Master table defines rather than a third date.
            StrSql += "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2014-15','31/07/2014','30/09/2014')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2013-14','05/08/2013','30/09/2013')"
            StrSql += "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2012-13','31/08/2012','30/09/2012')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2011-12','31/07/2011','30/09/2011')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2010-11','04/08/2010','15/10/2010')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2009-10','31/07/2009','30/09/2009')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2008-09','30/09/2008','30/09/2008')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2007-08','02/11/2007','15/11/2007')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2006-07','31/10/2006','31/12/2006')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2005-06','31/07/2005','31/10/2005')"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2004-05','31/10/2004','31/10/2004')"

            ' The whole insert batch goes to SQL Server in one round trip. An exception it raises
            ' is skipped by the handler like any other.
            sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
            sc.ExecuteNonQuery()
            sc = Nothing
        End If

        ' DepRate is real, an approximate type. [Index] needs brackets because INDEX is a reserved
        ' word, and as tinyint it holds 0 to 255. The half-year columns split additions, sales,
        ' written-down values and depreciation into separate whole-number fields.
        StrSql = "CREATE TABLE [dbo].[FinDepreciationSheet]([AssesseeNo] [bigint] NULL,[FY] [nvarchar](20) NULL,[Asset] [nvarchar](Max) NULL,[DepRate] [real] NULL,[OpeningBal] [numeric](18, 0) NULL,[AddBef30Sep] [numeric](18, 0) NULL,[AddAft30Sep] [numeric](18, 0) NULL,[Sale] [numeric](18, 0) NULL,[WDV] [numeric](18, 0) NULL,[Depreciation] [numeric](18, 0) NULL,[ClosingBal] [numeric](18, 0) NULL,[Index] [tinyint] NULL,[BlockOfAsset] [nvarchar](Max) NULL,[SaleBef30Sep] [numeric](18, 0) NULL,[SaleAft30Sep] [numeric](18, 0) NULL,[WDVOn30Sep] [numeric](18, 0) NULL,[WDVOn31Mar] [numeric](18, 0) NULL,[DeprOn30Sep] [numeric](18, 0) NULL,[DeprOn31Mar] [numeric](18, 0) NULL,[DeprOnBefore30Sep] [numeric](18, 0) NULL,[DeprOnAfter30Sep] [numeric](18, 0) NULL,[BlockExistsFlag] [varchar](10) NULL,[CapitalGainOrLoss] [numeric](18, 0) NULL,[Sheet] [nvarchar](MAX) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' AssesseeNo is required but FY is not. CompenstionYesNo is the only text column among the
        ' amounts, with AmountIfYes next to it as a whole number.
        StrSql = "CREATE TABLE [dbo].[FinPLIndOrHUF]([AssesseeNo] [bigint] NOT NULL,[FY] nvarchar(20) NULL,[BusinessName] nvarchar(Max) NULL,[Salesofgoods] [numeric](18, 0) NULL,[Salesofservices] [numeric](18, 0) NULL,[Otheroperating] [numeric](18, 0) NULL,[UnionExciseDuties] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VAT] [numeric](18, 0) NULL,[AnyOtherDuty] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[CommissionOthIncome] [numeric](18, 0) NULL,[Dividend] [numeric](18, 0) NULL,[Interest] [numeric](18, 0) NULL,[ProfitOnSaleOfFixedAsset] [numeric](18, 0) NULL,[ProfitOnSaleOnInvest] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestment] [numeric](18, 0) NULL,[ProfitOnCurrencyFluctuation] [numeric](18, 0) NULL,[AgricultureIncome] [numeric](18, 0) NULL,[AnyOtherIncome] [numeric](18, 0) NULL,[ClosingStockRawMaterial] [numeric](18, 0) NULL,[ClosingStockWork] [numeric](18, 0) NULL,[ClosingStockFinished] [numeric](18, 0) NULL,[OpeningStockRawMaterial] [numeric](18, 0) NULL,[OpeningStockWork] [numeric](18, 0) NULL,[OpeningStockFinished] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SpecialAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyOnPurchase] [numeric](18, 0) NULL,[ServiceTaxOnPurchase] [numeric](18, 0) NULL,[VATOnPurchase] [numeric](18, 0) NULL,[AnyOtherTaxPaid] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL,[Consumption] [numeric](18, 0) NULL,[PowerAndFuel] [numeric](18, 0) NULL,[Rents] [numeric](18, 0) NULL,[RepairsToBuilding] [numeric](18, 0) NULL,[RepairsToMachinery] [numeric](18, 0) NULL,[SalaryAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[Reimbursement] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContributionToSuperAnnuation] [numeric](18, 0) NULL,[ContributionToRecgPF] [numeric](18, 0) NULL,[ContributionToGradutyFund] [numeric](18, 0) NULL,[ContributionToOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefit] [numeric](18, 0) NULL,[FBTPaid] [numeric](18, 0) NULL,[CompenstionYesNo] nvarchar(50) NULL,[AmountIfYes] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LIP] [numeric](18, 0) NULL,[KeyMansInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkExpences] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesAndPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[CommissionPaid] [numeric](18, 0) NULL,[CommissionOthers] [numeric](18, 0) NULL,[RoyaltyPaid] [numeric](18, 0) NULL,[RoyaltyWork] [numeric](18, 0) NULL,[ProfesionalPaid] [numeric](18, 0) NULL,[ProfesionalWork] [numeric](18, 0) NULL,[HotelBoarding] [numeric](18, 0) NULL,[TravelingExpences] [numeric](18, 0) NULL,[Foreignexpenses] [numeric](18, 0) NULL,[ConveyanceExpences] [numeric](18, 0) NULL,[TelephoneExpences] [numeric](18, 0) NULL,[GuestHouseExpences] [numeric](18, 0) NULL,[ClubExpences] [numeric](18, 0) NULL,[FestivalCelebrationExpences] [numeric](18, 0) NULL,[ScholarShip] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyTaxPaid] [numeric](18, 0) NULL,[ServiceTaxPaid] [numeric](18, 0) NULL,[VATPaid] [numeric](18, 0) NULL,[CessPaid] [numeric](18, 0) NULL,[AnyOtherRatePaid] [numeric](18, 0) NULL,[AuditFee] [numeric](18, 0) NULL,[OtherExpences] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BaddebtsOthersmorethanRsonelakh] [numeric](18, 0) NULL,[BaddebtsOtherslessthanRsonelakh] [numeric](18, 0) NULL,[ProvisionForBadDebts] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestAmount] [numeric](18, 0) NULL,[InterestOthers] [numeric](18, 0) NULL,[DepreciationAmount] [numeric](18, 0) NULL,[ProvisionForCurrentTax] [numeric](18, 0) NULL,[ProvisionForFBT] [numeric](18, 0) NULL,[ProfitForDeferredTax] [numeric](18, 0) NULL,[BalanceBFFromPreviousYear] [numeric](18, 0) NULL,[TransferToReserveSurplus] [numeric](18, 0) NULL,[GrossReceipts] [numeric](18, 0) NULL,[GrossProfit] [numeric](18, 0) NULL,[ExpencesPY] [numeric](18, 0) NULL,[NetProfitPY] [numeric](18, 0) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' Every column is nullable, AssesseeNo included. Every balance item is its own
        ' whole-number column, and no key limits the rows per AssesseeNo and FY.
        StrSql = "CREATE TABLE [dbo].[FinBSIndOrHUF]([AssesseeNo] [bigint] NULL,[FY] [nvarchar](50) NULL,[BusinessName] [nvarchar](max) NULL,[PropritorCapital] [numeric](18, 0) NULL,[RevaluationReserve] [numeric](18, 0) NULL,[CapitalReserve] [numeric](18, 0) NULL,[StatutaryReserve] [numeric](18, 0) NULL,[AnyOtherReserve] [numeric](18, 0) NULL,[ForeginCurrencyLoan] [numeric](18, 0) NULL,[SecLoanFromBank] [numeric](18, 0) NULL,[SecLoanFromOther] [numeric](18, 0) NULL,[UnSecLoanFromBank] [numeric](18, 0) NULL,[UnSecLoanFromOther] [numeric](18, 0) NULL,[DeferredtaxLiability] [numeric](18, 0) NULL,[GrossBlock] [numeric](18, 0) NULL,[Depriciation] [numeric](18, 0) NULL,[CapitalWorkInProgress] [numeric](18, 0) NULL,[QuotedGovtOthSecurities] [numeric](18, 0) NULL,[UnquotedGovtOthSecurities] [numeric](18, 0) NULL,[EquityShare] [numeric](18, 0) NULL,[PreferenceShare] [numeric](18, 0) NULL,[Debenture] [numeric](18, 0) NULL,[PackagingMaterial] [numeric](18, 0) NULL,[RawMaterial] [numeric](18, 0) NULL,[StockInProcess] [numeric](18, 0) NULL,[FinishedGood] [numeric](18, 0) NULL,[SundryDebtors] [numeric](18, 0) NULL,[CashInHand] [numeric](18, 0) NULL,[BalanceWithBank] [numeric](18, 0) NULL,[OtherCurrentAsset] [numeric](18, 0) NULL,[AdvanceRecoverable] [numeric](18, 0) NULL,[Deposits] [numeric](18, 0) NULL,[BalanceWithTaxAuthorities] [numeric](18, 0) NULL,[SundryCreditors] [numeric](18, 0) NULL,[LiabilityForLeasedAsset] [numeric](18, 0) NULL,[InterestAccured] [numeric](18, 0) NULL,[InterestAccuredDueOnLoan] [numeric](18, 0) NULL,[ProvisionForIT] [numeric](18, 0) NULL,[ProvisionForFBT] [numeric](18, 0) NULL,[ProvisionForWT] [numeric](18, 0) NULL,[ProvisionForLeaveEncashment] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[MiscExpend] [numeric](18, 0) NULL,[DeferredTaxAsset] [numeric](18, 0) NULL,[PLAccount] [numeric](18, 0) NULL,[AmtTotalSundryDebtors] [numeric](18, 0) NULL,[AmtTotalSundryCreaditors] [numeric](18, 0) NULL,[AmtTotalStockInTrade] [numeric](18, 0) NULL,[AmtCashBalance] [numeric](18, 0) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' AssesseeNo and FY are both required. Unlike the individual table,
        ' WhetherCompesionatAmtPaid is numeric here, so a yes or no answer cannot be stored in it
        ' as text.
        StrSql = "CREATE TABLE [dbo].[FinPLFirm]([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](50) NOT NULL,[BusinessName] [nvarchar](max) NULL,[SaleOfGoods] [numeric](18, 0) NULL,[SaleOfService] [numeric](18, 0) NULL,[OtherOperatingRevenue] [numeric](18, 0) NULL,[UnionExciseDuty] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VATSalesTax] [numeric](18, 0) NULL,[AnyOtherTax] [numeric](18, 0) NULL,[RentOI] [numeric](18, 0) NULL,[CommissionOI] [numeric](18, 0) NULL,[DividendOI] [numeric](18, 0) NULL,[InterestOI] [numeric](18, 0) NULL,[ProfitOnFixdAssetOI] [numeric](18, 0) NULL,[ProfitOnSaleOfInvestmentOI] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestmentOI] [numeric](18, 0) NULL,[ProfitOnCurrFluctationOI] [numeric](18, 0) NULL,[ProfitOnAgriIncome] [numeric](18, 0) NULL,[ProfitOnAnyOtherIncome] [numeric](18, 0) NULL,[RawMaterialCS] [numeric](18, 0) NULL,[WorkInProgressCS] [numeric](18, 0) NULL,[FinishedGoodsCS] [numeric](18, 0) NULL,[RawMaterialOS] [numeric](18, 0) NULL,[WorkInProgressOS] [numeric](18, 0) NULL,[FinishedGoodsOS] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SplAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyDT] [numeric](18, 0) NULL,[ServiceTaxDT] [numeric](18, 0) NULL,[VatSalesTaxDT] [numeric](18, 0) NULL,[AnyOtherTaxDT] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL,	[ConsumptionToStores] [numeric](18, 0) NULL,[PowerAndFuels] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[RepairToBuilding] [numeric](18, 0) NULL,[RepairToMachinery] [numeric](18, 0) NULL,[SalariesAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[ReimbursementOfMedicalExpense] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContSupernnuationFund] [numeric](18, 0) NULL,[ContProvidentFund] [numeric](18, 0) NULL,[ContGratuityFund] [numeric](18, 0) NULL,[ContOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefitToEmp] [numeric](18, 0) NULL,[WhetherCompesionatAmtPaid] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LifeInsurance] [numeric](18, 0) NULL,[KeymanInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkMenStaffExpense] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[CommissionForeignComp] [numeric](18, 0) NULL,[CommissionOther] [numeric](18, 0) NULL,[RoyaltyForeignComp] [numeric](18, 0) NULL,[RoyaltyOther] [numeric](18, 0) NULL,[ConsultForeignComp] [numeric](18, 0) NULL,[ConsultOther] [numeric](18, 0) NULL,[HotelLodging] [numeric](18, 0) NULL,[TravellingExpense] [numeric](18, 0) NULL,[ForeignTravellingExpense] [numeric](18, 0) NULL,[ConveyanceExpense] [numeric](18, 0) NULL,[TelephoneExpense] [numeric](18, 0) NULL,[GuestHouseExpense] [numeric](18, 0) NULL,[ClubExpense] [numeric](18, 0) NULL,[FestivalExpense] [numeric](18, 0) NULL,[Scholarship] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyGT] [numeric](18, 0) NULL,[ServiceTaxGT] [numeric](18, 0) NULL,[VatSalesGT] [numeric](18, 0) NULL,[CessGT] [numeric](18, 0) NULL,[AnyOtherCessGT] [numeric](18, 0) NULL,	[AuditFee] [numeric](18, 0) NULL,[OtherExpenses] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BadDebtOneLakhMore] [numeric](18, 0) NULL,[BadDebtOneLakhLess] [numeric](18, 0) NULL,[ProvisoForDoubtfulDebt] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestForeignComp] [numeric](18, 0) NULL,[InterstOthers] [numeric](18, 0) NULL,[Depreciation] [numeric](18, 0) NULL,[CurrentTaxProvision] [numeric](18, 0) NULL,	[DeferredTaxProvision] [numeric](18, 0) NULL,[BFLossesFrmPreviousYr] [numeric](18, 0) NULL,[ReservedAndSurplus] [numeric](18, 0) NULL,[GrossReceipt] [numeric](18, 0) NULL,[GrossProfit] [numeric](18, 0) NULL,[GrossExpenses] [numeric](18, 0) NULL,[NetProfit] [numeric](18, 0) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' AssesseeNo is required but FY is optional. Long-term and short-term investment groups
        ' use the LT and ST prefixes, and current items use the CA prefix, all as whole numbers.
        StrSql = "CREATE TABLE [dbo].[FinBSFirm]([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](50) NULL,[BusinessName] [nvarchar](max) NULL,[PartenerCapital] [numeric](18, 0) NULL,[RevaluationReserve] [numeric](18, 0) NULL,	[CapitalReserve] [numeric](18, 0) NULL,	[StatutoryReserve] [numeric](18, 0) NULL,[AnyOtherReserve] [numeric](18, 0) NULL,[CreditBalPLAccount] [numeric](18, 0) NULL,[SecForeignCurrencyLoan] [numeric](18, 0) NULL,[SecBankLoan] [numeric](18, 0) NULL,[SecOthLoan] [numeric](18, 0) NULL,[UnSecForeignCurrencyLoan] [numeric](18, 0) NULL,[UnSecBankLoan] [numeric](18, 0) NULL,[UnSecFrmPersonSpecUS40A2b] [numeric](18, 0) NULL,[UnSecOthLoan] [numeric](18, 0) NULL,[DeferredTaxLiability] [numeric](18, 0) NULL,[AdvFrmPersonSpecUS40A2b] [numeric](18, 0) NULL,[AdvFrmOther] [numeric](18, 0) NULL,[FAGrossBlock] [numeric](18, 0) NULL,[FADepreciation] [numeric](18, 0) NULL,	[FACapWorkInProgress] [numeric](18, 0) NULL,[LTInvestInProperty] [numeric](18, 0) NULL,[LTListedEquity] [numeric](18, 0) NULL,[LTUnlistedEquity] [numeric](18, 0) NULL,[LTPreferenceShares] [numeric](18, 0) NULL,[LTGovtSecurities] [numeric](18, 0) NULL,[LTDebuntureBonds] [numeric](18, 0) NULL,[LTMutualFund] [numeric](18, 0) NULL,[LTOther] [numeric](18, 0) NULL,[STListedEquity] [numeric](18, 0) NULL,[STUnlistedEquity] [numeric](18, 0) NULL,[STPreferenceShares] [numeric](18, 0) NULL,[STGovtSecurities] [numeric](18, 0) NULL,[STDebuntureBonds] [numeric](18, 0) NULL,[STMutualFunds] [numeric](18, 0) NULL,[STOthers] [numeric](18, 0) NULL,[CARawMaterial] [numeric](18, 0) NULL,[CAWorkInProgress] [numeric](18, 0) NULL,[CAFinishedGoods] [numeric](18, 0) NULL,[CAStockInTrade] [numeric](18, 0) NULL,[CAStoreConsumable] [numeric](18, 0) NULL,[CALooseTools] [numeric](18, 0) NULL,[CAOthers] [numeric](18, 0) NULL,[CASDOutstandingMoreThanYr] [numeric](18, 0) NULL,[CASDOthers] [numeric](18, 0) NULL,[CABalanceWithBank] [numeric](18, 0) NULL,[CACashInHand] [numeric](18, 0) NULL,[CACBBOthers] [numeric](18, 0) NULL,[CAOthCurAssets] [numeric](18, 0) NULL,[CAAdvanceRecoverable] [numeric](18, 0) NULL,[CADeposits] [numeric](18, 0) NULL,[CABalWithRevenueAuth] [numeric](18, 0) NULL,[CAForBussPurpose] [numeric](18, 0) NULL,[CANotForBussPurpose] [numeric](18, 0) NULL,[CAOutstandingMoreThanYr] [numeric](18, 0) NULL,[CACurrentLiabilityOthers] [numeric](18, 0) NULL,[CALeasedLiabilityAssets] [numeric](18, 0) NULL,[CAInterestAccured] [numeric](18, 0) NULL,[CAIntrAccuredNotDueLoan] [numeric](18, 0) NULL,[CAIncomeRcvdInAdvance] [numeric](18, 0) NULL,[CAOTHERPayable] [numeric](18, 0) NULL,[CAIncomeTaxProvision] [numeric](18, 0) NULL,[CAWealthTaxProvision] [numeric](18, 0) NULL,[CALeaveEncashmentProvision] [numeric](18, 0) NULL,[CAOtherProvision] [numeric](18, 0) NULL,[MiscExpendNotWrittenOFF] [numeric](18, 0) NULL,[DeferredTaxAssets] [numeric](18, 0) NULL,[ProfitLossAccount] [numeric](18, 0) NULL,[TotalSundryDebtor] [numeric](18, 0) NULL,[TotalSundryCreditor] [numeric](18, 0) NULL,[TotalStockInTrade] [numeric](18, 0) NULL,[TotalCashBalance] [numeric](18, 0) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This table has the profit-and-loss columns of FinIASPL plus BusinessName, without the
        ' GST and Comprehensive groups. AssesseeNo and FY are required.
        StrSql = "CREATE TABLE [dbo].[FinPLCompany]([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](50) NOT NULL,[BusinessName] [nvarchar](max) NULL,[GrossReceiptSales] [numeric](18, 0) NULL,[GrossReceiptService] [numeric](18, 0) NULL,[GrossReceiptRevenue] [numeric](18, 0) NULL,[GrossReceiptInterest] [numeric](18, 0) NULL,[GrossReceiptFinancial] [numeric](18, 0) NULL,[UnionExciseDuties] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VAT] [numeric](18, 0) NULL,[AnyOtherDuty] [numeric](18, 0) NULL,[Interest] [numeric](18, 0) NULL,[Dividend] [numeric](18, 0) NULL,[ProfitOnSaleOfFixedAsset] [numeric](18, 0) NULL,[ProfitOnSaleOnInvest] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestment] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[CommissionOthIncome] [numeric](18, 0) NULL,[ProfitOnCurrencyFluctuation] [numeric](18, 0) NULL,[AgricultureIncome] [numeric](18, 0) NULL,[AnyOtherIncome] [numeric](18, 0) NULL,[ClosingStock] [numeric](18, 0) NULL,[ClosingStockWorkInProgress] [numeric](18, 0) NULL,[ClosingStockFinishedGood] [numeric](18, 0) NULL,[OpeningStock] [numeric](18, 0) NULL,[OpeningStockWorkInProgress] [numeric](18, 0) NULL,[OpeningStockFinishedGood] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SpecialAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyOnPurchase] [numeric](18, 0) NULL,[ServiceTaxOnPurchase] [numeric](18, 0) NULL,[VATOnPurchase] [numeric](18, 0) NULL,[AnyOtherTaxPaid] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL,[Consumption] [numeric](18, 0) NULL,[PowerAndFuel] [numeric](18, 0) NULL,[Rents] [numeric](18, 0) NULL,[RepairsToBuilding] [numeric](18, 0) NULL,[RepairsToMachinery] [numeric](18, 0) NULL,[SalaryAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[Reimbursement] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContributionToSuperAnnuation] [numeric](18, 0) NULL,[ContributionToRecgPF] [numeric](18, 0) NULL,[ContributionToGradutyFund] [numeric](18, 0) NULL,[ContributionToOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefit] [numeric](18, 0) NULL,[FBTPaid] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LIP] [numeric](18, 0) NULL,[KeyMansInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkExpences] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesAndPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[Commission] [numeric](18, 0) NULL,[CommissionOthers] [numeric](18, 0) NULL,[RoyaltyNonResident] [numeric](18, 0) NULL,[RoyaltyOthers] [numeric](18, 0) NULL,[ProfessionalNonResident] [numeric](18, 0) NULL,[ProfessionalOthers] [numeric](18, 0) NULL,[HotelBoarding] [numeric](18, 0) NULL,[TravelingExpences] [numeric](18, 0) NULL,	[TravelingExpencesInclude] [numeric](18, 0) NULL,[ConveyanceExpences] [numeric](18, 0) NULL,[TelephoneExpences] [numeric](18, 0) NULL,[GuestHouseExpences] [numeric](18, 0) NULL,[ClubExpences] [numeric](18, 0) NULL,[FestivalCelebrationExpences] [numeric](18, 0) NULL,[ScholarShip] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyTaxPaid] [numeric](18, 0) NULL,[ServiceTaxPaid] [numeric](18, 0) NULL,	[VATPaid] [numeric](18, 0) NULL,	[CessPaid] [numeric](18, 0) NULL,[AnyOtherRatePaid] [numeric](18, 0) NULL,[AuditFee] [numeric](18, 0) NULL,[OtherExpences] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BadDebtsMoreThanLakh] [numeric](18, 0) NULL,[BadDebtsLessThanLakh] [numeric](18, 0) NULL,[ProvisionForBadDebts] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestAmount] [numeric](18, 0) NULL,[InterestOthers] [numeric](18, 0) NULL,[DepreciationAmount] [numeric](18, 0) NULL,[ProvisionForCurrentTax] [numeric](18, 0) NULL,[ProfitForDeferredTax] [numeric](18, 0) NULL,[BalanceBFFromPreviousYear] [numeric](18, 0) NULL,[TransferToReserveSurplus] [numeric](18, 0) NULL,[Proposeddividend] [numeric](18, 0) NULL,[taxondividend] [numeric](18, 0) NULL,[taxondividendearlyyrs] [numeric](18, 0) NULL,[RegularBookGrossReceipt] [numeric](18, 0) NULL,[RegularBookGrossProfit] [numeric](18, 0) NULL,[RegularBookExpenses] [numeric](18, 0) NULL,[RegularBookNetProfit] [numeric](18, 0) NULL,[ProfitAfterTax] [numeric](18, 0) NULL,[ProfitBeforeTax] [numeric](18, 0) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This is the widest balance-sheet layout here, every item a whole-number column.
        ' AssesseeNo is required and FY is optional.
        StrSql = "CREATE TABLE [dbo].[FinBSCompany]([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](50) NULL,[BusinessName] [nvarchar](max) NULL,[Authorised] [numeric](18, 0) NULL,[issuedsubscribepaidup] [numeric](18, 0) NULL,[Subscribed] [numeric](18, 0) NULL,[CapitalReserve] [numeric](18, 0) NULL,[CapitalRedemptionReserve] [numeric](18, 0) NULL,[securitypremiumaccount] [numeric](18, 0) NULL,[DebenturesRedemptionReserve] [numeric](18, 0) NULL,[RevaluationReserve] [numeric](18, 0) NULL,[ShareOptAmount] [numeric](18, 0) NULL,[OtherReserve] [numeric](18, 0) NULL,[Profitlossaccount] [numeric](18, 0) NULL,[MoneyShareWarrent] [numeric](18, 0) NULL,[SharePendingLessOne] [numeric](18, 0) NULL,[SharePendingMoreOne] [numeric](18, 0) NULL,[BondsForeignCurrency] [numeric](18, 0) NULL,[BondsRupee] [numeric](18, 0) NULL,[ForeginCurrencyLoan] [numeric](18, 0) NULL,[SecLoanFromBank] [numeric](18, 0) NULL,[SecLoanFromOther] [numeric](18, 0) NULL,[DeferredPaymentLiability] [numeric](18, 0) NULL,[DepositFromParties] [numeric](18, 0) NULL,[OtherDeposits] [numeric](18, 0) NULL,[LoansAndAdvanceFromParty] [numeric](18, 0) NULL,[OtherLoansAndAdvance] [numeric](18, 0) NULL,[LTMaturitiesFromParty] [numeric](18, 0) NULL,[DeferredtaxLiability] [numeric](18, 0) NULL,[OLTTradePayables] [numeric](18, 0) NULL,[OLTLiabilityOthers] [numeric](18, 0) NULL,[LTPForEmployee] [numeric](18, 0) NULL,[LTPFroOthers] [numeric](18, 0) NULL,[STLoanFromBank] [numeric](18, 0) NULL,[STLoanFromNonBank] [numeric](18, 0) NULL,[STLoanFromInstitute] [numeric](18, 0) NULL,[STLoanFromOthers] [numeric](18, 0) NULL,[STLoanPartyDeposits] [numeric](18, 0) NULL,[STLoanPartyLaonsAdv] [numeric](18, 0) NULL,[STLoanOtherLoansAdv] [numeric](18, 0) NULL,[STLoanOtherDeposits] [numeric](18, 0) NULL,[TPOutstandingMoreOne] [numeric](18, 0) NULL,[TPOthers] [numeric](18, 0) NULL,[Unpaidmatured] [numeric](18, 0) NULL,[LiabilityForLeasedAsset] [numeric](18, 0) NULL,[InterestAccured] [numeric](18, 0) NULL,[InterestAccuredDueOnLoan] [numeric](18, 0) NULL,[OCLIncomeRecInAdv] [numeric](18, 0) NULL,[Unpaiddividend] [numeric](18, 0) NULL,[Unpaidcallmoney] [numeric](18, 0) NULL,[OCLUnpaidDeposits] [numeric](18, 0) NULL,[OCLUnpaidDebenture] [numeric](18, 0) NULL,[OCLOtherPayable] [numeric](18, 0) NULL,[STPForEmployee] [numeric](18, 0) NULL,[ProvisionForIT] [numeric](18, 0) NULL,[ProvisionForWT] [numeric](18, 0) NULL,[Proposeddividend] [numeric](18, 0) NULL,[taxondividend] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[GrossBlock] [numeric](18, 0) NULL,[Depriciation] [numeric](18, 0) NULL,[TangibleImpairmentLoss] [numeric](18, 0) NULL,[IntangibleGrossBlock] [numeric](18, 0) NULL,[IntagibleAmortization] [numeric](18, 0) NULL,[IntangibleImpairmentLoss] [numeric](18, 0) NULL,[CapitalWorkInProgress] [numeric](18, 0) NULL,[FixedIntagibleAssets] [numeric](18, 0) NULL,[InvestmentInProperty] [numeric](18, 0) NULL,[EquityShare] [numeric](18, 0) NULL,[UnListedEquity] [numeric](18, 0) NULL,[PreferenceShare] [numeric](18, 0) NULL,[QuotedGovtOthSecurities] [numeric](18, 0) NULL,[Debenture] [numeric](18, 0) NULL,[MutualFunds] [numeric](18, 0) NULL,[Partnership] [numeric](18, 0) NULL,[OtherInvestments] [numeric](18, 0) NULL,[DeferredTaxAsset] [numeric](18, 0) NULL,[LTCapitalAdvance] [numeric](18, 0) NULL,[LTSecurityDeposits] [numeric](18, 0) NULL,[LTLoansAdvances] [numeric](18, 0) NULL,[LTOtherLoansAdvances] [numeric](18, 0) NULL,[LTBusinessProfession] [numeric](18, 0) NULL,[LTNotBusinessProfession] [numeric](18, 0) NULL,[LTGivenToShareholder] [numeric](18, 0) NULL,[ONCASecuredGoods] [numeric](18, 0) NULL,[ONCAUnsecuredGoods] [numeric](18, 0) NULL,[ONCADoubtful] [numeric](18, 0) NULL,[ONCAOthers] [numeric](18, 0) NULL,[ONCANonAssets] [numeric](18, 0) NULL,[CIListedEquity] [numeric](18, 0) NULL,[CIUnListedEquity] [numeric](18, 0) NULL,[CIPreferenceShare] [numeric](18, 0) NULL,[CIGovnOrTrustSecurity] [numeric](18, 0) NULL,[CIDebentureOrBonds] [numeric](18, 0) NULL,[CIMutualFunds] [numeric](18, 0) NULL,[CIPartnerShipFirm] [numeric](18, 0) NULL,[CIOtherInvestments] [numeric](18, 0) NULL,[RawMaterial] [numeric](18, 0) NULL,[WorkInProcess] [numeric](18, 0) NULL,[FinishedGood] [numeric](18, 0) NULL,[StockInProcess] [numeric](18, 0) NULL,[StoresAndSpares] [numeric](18, 0) NULL,[LooseTools] [numeric](18, 0) NULL,[InventriesOthers] [numeric](18, 0) NULL,[Oversixmonth] [numeric](18, 0) NULL,[TradeRecOthers] [numeric](18, 0) NULL,[BalanceWithBank] [numeric](18, 0) NULL,[ChaqueDraftInHands] [numeric](18, 0) NULL,[CashInHand] [numeric](18, 0) NULL,[CashAndCashEquOthers] [numeric](18, 0) NULL,[STLALoansAndAdvance] [numeric](18, 0) NULL,[STLAOthers] [numeric](18, 0) NULL,[STLAForBusOrProf] [numeric](18, 0) NULL,[STLANotForBusOrProf] [numeric](18, 0) NULL,[STLAGivenShareHolder] [numeric](18, 0) NULL,[OtherCurrentAsset] [numeric](18, 0) NULL);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' ID is an int identity with a clustered primary key. IGNORE_DUP_KEY = OFF makes a
        ' duplicate key raise an error instead of being dropped silently. The cbo YesNo columns
        ' are short text, chk11b and chk11c are int, and the turnover and ratio figures are float.
        StrSql = "CREATE TABLE [dbo].[Form3CDMain]([ID] [int] IDENTITY(1,1) NOT NULL,[AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[FirstName] [nvarchar](100) NULL,[MiddleName] [nvarchar](100) NULL,[LastName] [nvarchar](100) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](100) NULL,[Pincode] [nvarchar](15) NULL,[CompanyState] [nvarchar](100) NULL,[PAN] [nvarchar](10) NULL,[cbo4YesNo] [nvarchar](10) NULL,[cboStatus] [nvarchar](50) NULL,[mskFromDate] [nvarchar](10) NULL,[mskToDate] [nvarchar](10) NULL,[txtFormPlace] [nvarchar](100) NULL,[cboCAName2] [nvarchar](100) NULL,[txtDesignation] [nvarchar](100) NULL,[txtCAFirstName] [nvarchar](100) NULL,[txtCAMiddleName] [nvarchar](100) NULL,[txtCALastName] [nvarchar](100) NULL,[txtCAFirmName] [nvarchar](100) NULL,[txtCAAddress1] [nvarchar](max) NULL,[txtCAAddress2] [nvarchar](max) NULL,[txtCACity] [nvarchar](100) NULL,[txtCAPin] [nvarchar](15) NULL,[cboCAState] [nvarchar](100) NULL,[txtCAMembershipNo] [nvarchar](100) NULL,[txtFRN] [nvarchar](100) NULL,[cbo9aYesNo] [nvarchar](10) NULL,[cbo9bYesNo] [nvarchar](10) NULL,[cbo10bYesNo] [nvarchar](10) NULL,[cbo11aYesNo] [nvarchar](10) NULL,[chk11b] [int] NULL,[chk11c] [int] NULL,[cbo12YesNo] [nvarchar](10) NULL,[cboMethodOfAccounting] [nvarchar](100) NULL,[cbo13cYesNo] [nvarchar](10) NULL,[cbo13dYesNo] [nvarchar](10) NULL,[cbo14bYesNo] [nvarchar](10) NULL,[txtMethodOfValuation] [nvarchar](100) NULL,[txt21biii] [nvarchar](max) NULL,[txt21biv] [nvarchar](max) NULL,[txt21bv] [nvarchar](max) NULL,[txt21bvii] [nvarchar](max) NULL,[txt21bviii] [nvarchar](max) NULL,[cbo21dAYesNo] [nvarchar](10) NULL,[cbo21dBYesNo] [nvarchar](10) NULL,[txt21e] [nvarchar](max) NULL,[txt21f] [nvarchar](max) NULL,[txt21i] [nvarchar](max) NULL,[txt22] [nvarchar](max) NULL,[txt26] [nvarchar](max) NULL,[cbo27aYesNo] [nvarchar](10) NULL,[cbo28YesNo] [nvarchar](10) NULL,[cbo26YesNo] [nvarchar](10) NULL,[cbo29YesNo] [nvarchar](10) NULL,[cbo30YesNo] [nvarchar](10) NULL,[cbo31CYesNo] [nvarchar](10) NULL,[cbo32bYesNo] [nvarchar](10) NULL,[cbo32cYesNo] [nvarchar](10) NULL,[cbo32dYesNo] [nvarchar](10) NULL,[cbo32eYesNo] [nvarchar](10) NULL,[txt32c] [nvarchar](max) NULL,[txt32d] [nvarchar](max) NULL,[txt32e] [nvarchar](max) NULL,[cbo33YesNo] [nvarchar](10) NULL,[cbo34aYesNo] [nvarchar](10) NULL,[cbo34bYesNo] [nvarchar](10) NULL,[cbo34cYesNo] [nvarchar](10) NULL,[cbo37YesNo] [nvarchar](10) NULL,[cbo38YesNo] [nvarchar](10) NULL,[cbo39YesNo] [nvarchar](10) NULL,[txt37] [nvarchar](max) NULL,[txt38] [nvarchar](max) NULL,[txt39] [nvarchar](max) NULL,[txtCYTurnover] [float] NULL,[txtPYTurnover] [float] NULL,[txtCYGrossProfit] [float] NULL,[txtPYGrossProfit] [float] NULL,[txtCYGPTurnoved] [float] NULL,[txtPYGPTurnoved] [float] NULL,[txtCYGPPercent] [float] NULL,[txtPYGPPercent] [float] NULL,[txtCYNetProfit] [float] NULL,[txtPYNetProfit] [float] NULL,[txtCYNetTurnover] [float] NULL,[txtPYNetTurnover] [float] NULL,[txtCYNetProfitPercent] [float] NULL,[txtPYNetProfitPercent] [float] NULL,[txtCYStockInTrade] [float] NULL,[txtPYStockInTrade] [float] NULL,[txtCYStockTurnover] [float] NULL,[txtPYStockTurnover] [float] NULL,[txtCYStockPercent] [float] NULL,[txtPYStockPercent] [float] NULL,[txtCYFinishGood] [float] NULL,[txtPYFinishGood] [float] NULL,[txtCYMaterialConsumed] [float] NULL,[txtPYMaterialConsumed] [float] NULL,[txtCYFinishPercent] [float] NULL,[txtPYFinishPercent] [float] NULL,CONSTRAINT [PK_Form3CDMain] PRIMARY KEY CLUSTERED([ID] Asc)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]);"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This is the same not-open test, so cnTPIT is opened if needed before the last two
        ' tables.
        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
        'License tables
        StrSql = "CREATE TABLE [dbo].[LicenseDetails]([ID] [bigint] IDENTITY(1,1) NOT NULL,[TPCRN] [nvarchar](50) NULL,[Location] [nvarchar](50) NULL,[SiteKey] [nvarchar](100) NULL,[SurrenderDate] [nvarchar](22) NULL,[ActivationCycleNo] [nvarchar](10) NULL,CONSTRAINT [PK_LicenseDetails] PRIMARY KEY CLUSTERED ([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

        ' This table has the same key layout as LicenseDetails. ProductName, PCName and
        ' UnlimitedClientFlag are each limited to 50 characters of text.
        StrSql = "CREATE TABLE [dbo].[LicenseProducts]([ID] [bigint] IDENTITY(1,1) NOT NULL,[TPCRN] [nvarchar](50) NULL,[Location] [nvarchar](50) NULL,[ProductName] [nvarchar](50) NULL,[PCName] [nvarchar](50) NULL,[UnlimitedClientFlag] [nvarchar](50) NULL,CONSTRAINT [PK_LicenseProducts] PRIMARY KEY CLUSTERED ([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        sc = New SqlClient.SqlCommand(StrSql, cnTPIT)
        sc.ExecuteNonQuery()
        sc = Nothing

    End Sub
End Class
