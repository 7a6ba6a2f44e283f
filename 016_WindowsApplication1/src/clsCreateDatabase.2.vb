' Creates a SQL Server schema for assessees, tax computations, return filing and financial
' statements, then seeds three lookup tables. CreateSQLTable opens one connection from the
' supplied string and runs a long fixed sequence on it, each step as its own hard-coded
' SqlCommand: CREATE TABLE statements first, then INSERT batches for Master, BusinessCode and
' TaxRate, then the financial-statement tables and Form3CDMain. On Error Resume Next covers the
' whole method, so an unreachable server, an existing table or a rejected seed row is skipped
' without notice and the next statement still runs. No foreign keys link the tables, so creation
' order matters only in one way: each seeded table must be created before its INSERT batch.
Imports System.Data.SqlClient
Partial Public Class clsCreateDataBase

    ''' <summary>
    ''' Takes only a connection string and returns nothing; its result is the set of tables and seed
    ''' rows left in the target database. Every statement names the [dbo] schema explicitly, so the
    ''' connection must reach a database where dbo objects can be created. Statements run in the
    ''' order written, on one connection and with no transaction, so tables created before a failing
    ''' step stay in place afterwards.
    ''' </summary>
    Public Sub CreateSQLTable(ByVal connectString As String)
        ' With On Error Resume Next, a runtime error in any statement is discarded and execution
        ' continues at the next statement; Err is never read. If Open fails, each later
        ' ExecuteNonQuery also fails and the method returns normally having done nothing. If a
        ' table already exists, its CREATE fails quietly and the rest proceed. A second call
        ' therefore creates only the missing tables, but it runs the three seed batches again, and
        ' because Master, BusinessCode and TaxRate have no key or unique index, those rows are
        ' appended a second time.
        On Error Resume Next
        ' This first SqlCommand is never executed; each block below replaces MyCommand with a new
        ' command bound to the shared connection before calling ExecuteNonQuery.
        Dim MyCommand As New SqlClient.SqlCommand
        ' Sql is the working buffer for every statement; most blocks overwrite it with a fresh
        ' assignment, and a few continue one statement across several assignments with += or +.
        Dim Sql As String = ""
        ' One connection serves every command in the method, so all DDL and seed inserts run one
        ' after another on a single session.
        Dim myConnection As New SqlClient.SqlConnection(connectString)

        ' Open must succeed before any command can run. A bad server name or login raises an error
        ' here; the handler above swallows it, and every following command then fails against a
        ' closed connection.
        myConnection.Open()

        ' [ID] is an IDENTITY(1,1) clustered primary key, so on an empty table the first insert
        ' gets ID 1 and the next gets 2, and inserts supply only the other columns. SurrenderDate
        ' is text of at most 22 characters rather than a date type, so comparisons on it run
        ' character by character. The WITH options spell out SQL Server's defaults; IGNORE_DUP_KEY
        ' = OFF makes a duplicate key raise an error instead of being dropped.
        Sql = "CREATE TABLE [dbo].[LicenseDetails](" & _
            "[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
            "[TPCRN] [nvarchar](50) NULL," & _
            "[Location] [nvarchar](50) NULL," & _
            "[SiteKey] [nvarchar](100) NULL," & _
            "[SurrenderDate] [nvarchar](22) NULL," & _
            "[ActivationCycleNo] [nvarchar](10) NULL," & _
            "CONSTRAINT [PK_LicenseDetails] PRIMARY KEY CLUSTERED " & _
            "(" & _
            "[ID] ASC" & _
            ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" & _
            ") ON [PRIMARY]"
        ' Each block follows the same three steps: bind the current Sql text to a new command on
        ' the open connection, execute it, then drop the reference so the next block starts clean.
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        ' ExecuteNonQuery returns -1 for DDL statements and the affected row count for INSERT
        ' batches. The value is discarded here, so no step's success is checked.
        MyCommand.ExecuteNonQuery()
        ' Setting MyCommand to Nothing releases only this variable's reference; the shared
        ' connection stays open for the next statement.
        MyCommand = Nothing

        ' Shares TPCRN and Location with LicenseDetails, but no foreign key links the two tables,
        ' so the database does not check that a product row has a matching license row.
        ' UnlimitedClientFlag is text of up to 50 characters, not a bit.
        Sql = "CREATE TABLE [dbo].[LicenseProducts](" & _
    "[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
    "[TPCRN] [nvarchar](50) NULL," & _
    "[Location] [nvarchar](50) NULL," & _
    "[ProductName] [nvarchar](50) NULL," & _
    "[PCName] [nvarchar](50) NULL," & _
    "[UnlimitedClientFlag] [nvarchar](50) NULL," & _
    "CONSTRAINT [PK_LicenseProducts] PRIMARY KEY CLUSTERED " & _
    "(" & _
    "[ID] ASC" & _
    ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" & _
    ") ON [PRIMARY]"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Has no primary key. AssesseeNo and AY are NOT NULL, so an insert that omits either
        ' fails, but nothing stops two rows with the same assessee, year and installment.
        ' InstallmentNo is tinyint and holds 0 to 255. The numeric(18,0) amounts keep no decimals:
        ' an insert of 1234.56 is stored as 1235.
        Sql = "CREATE TABLE [dbo].[AdvTax](" & _
            "[AssesseeNo] [bigint] NOT NULL," & _
            "[AY] [nvarchar](10) NOT NULL," & _
            "[InstallmentNo] [tinyint] NULL," & _
            "[InstallmentPaid] [numeric](18, 0) NULL," & _
            "[Shortfall] [numeric](18, 0) NULL," & _
            "[Interest] [numeric](18, 0) NULL," & _
            "[TaxPayablePer] [nvarchar](50) NULL," & _
            "[TaxPaidPer] [nvarchar](50) NULL" & _
            ");"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Every column is nullable, AssesseeNo and AY included. The gain columns are float, an
        ' approximate eight-byte type: a value such as 0.1 is kept as the nearest binary fraction,
        ' so exact equality tests on these columns can miss. InstallmentNo is int here, while
        ' AdvTax uses tinyint for the same name.
        Sql = "CREATE TABLE [dbo].[AdvTaxCalcCGBreakup](" & _
                "[AssesseeNo] [BIGINT] NULL," & _
                "[AY] [nvarchar](10) NULL," & _
                "[LTCG10] [float] NULL," & _
                "[LTCG20] [float] NULL," & _
                "[STCG15] [float] NULL," & _
                "[STCG30] [float] NULL," & _
                "[STCGAppRate] [float] NULL," & _
                "[InstallmentNo] [int] NULL" & _
                ");"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Each insert adds one wide row of float columns, and nothing enforces a single row per
        ' AssesseeNo and AY. Names such as [Dedcution], [ClubingIncome] and [OthAssestIncome] are
        ' the real identifiers, so queries must spell them exactly as written. The leading space
        ' inside the string before CREATE is harmless whitespace.
        Sql = " CREATE TABLE [dbo].[AdvanceTaxCalcDetails](" & _
    "[AssesseeNo] [BIGINT] NULL," & _
    "[AY] [nvarchar](10) NULL," & _
    "[SalaryIncome] [float] NULL," & _
    "[HPIncome] [float] NULL," & _
    "[BusinessIncome] [float] NULL," & _
    "[BusinessProfession] [float] NULL," & _
    "[SpeculationBusiness] [float] NULL," & _
    "[CGIncome] [float] NULL," & _
    "[OtherSourceIncome] [float] NULL," & _
    "[CasualIncome] [float] NULL," & _
    "[RaceHorseIncome] [float] NULL," & _
    "[ClubingIncome] [float] NULL," & _
    "[Dedcution] [float] NULL," & _
    "[AgriIncome] [float] NULL," & _
    "[TaxableIncome] [float] NULL," & _
    "[Tax] [float] NULL," & _
    "[Rebate] [float] NULL," & _
    "[TaxAfterRebate] [float] NULL," & _
    "[SC] [float] NULL," & _
    "[Cess] [float] NULL," & _
    "[TDS] [float] NULL," & _
    "[TaxAfterTDS] [float] NULL," & _
    "[AdvTax15Jun] [float] NULL," & _
    "[AdvTax15Sep] [float] NULL," & _
    "[AdvTax15Dec] [float] NULL," & _
    "[AdvTax15Mar] [float] NULL," & _
    "[WinningIncome] [float] NULL," & _
    "[WinningTax] [float] NULL," & _
    "[STCGIncome] [float] NULL," & _
    "[STCGTax] [float] NULL," & _
    "[RegularIncome] [float] NULL," & _
    "[RegularTax] [float] NULL," & _
    "[NRIIncome] [float] NULL," & _
    "[NRITax] [float] NULL," & _
    "[ListedSecIncome] [float] NULL," & _
    "[ListedSecTax] [float] NULL," & _
    "[OthAssestIncome] [float] NULL," & _
    "[OthAssetTax] [float] NULL," & _
    "[Relief] [float] NULL" & _
    ");"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Mixes bracketed and bare type names. A closing bracket ends an identifier, so
        ' [ChallanAmount]numeric parses without a space. BSRCode holds at most 7 characters and
        ' ChallanNo at most 5; a longer string makes the INSERT fail with a truncation error.
        Sql = "CREATE TABLE [dbo].[AdvTaxDetails] (" & _
                 "[AssesseeNo] BIGINT NULL," & _
                 "[AY] NVARCHAR (10) NULL," & _
                 "[InstallmentNo] TINYINT NULL," & _
                 "[ChallanDate] NVARCHAR (10) NULL," & _
                 "[ChallanAmount]numeric(18,0) NULL," & _
                 "[BSRCode] NVARCHAR (7) NULL," & _
                 "[BankBranchName] NVARCHAR (500) NULL," & _
                 "[BankBranch] NVARCHAR (50) NULL," & _
                 "[ChallanNo] NVARCHAR (5) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Four nvarchar(max) columns with no key and no assessee column, so the table holds any
        ' number of free-standing question-and-answer rows. nvarchar(max) columns cannot be index
        ' key columns, so lookups on these values scan the whole table.
        Sql = "CREATE TABLE [dbo].[PANRegQuestion](" & _
        "[PriQue] [nvarchar](max) NULL," & _
        "[PriAns] [nvarchar](max) NULL," & _
        "[SecQue] [nvarchar](max) NULL," & _
        "[SecAns] [nvarchar](max) NULL)"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' MinorNo is tinyint (0 to 255), NSCPurchaseAmt and YearOfAccrual are int with a ceiling
        ' of 2,147,483,647, and NSCPurchaseDate is ten characters of text. OthIncome declares a
        ' column of the same name as datetime, so the two tables store that date in different
        ' types.
        Sql = "CREATE TABLE [dbo].[AINSC] (" & _
                 "[AssesseeNo] BIGINT NULL, " & _
                 "[AY] NVARCHAR (10) NULL, " & _
                 "[MinorNo] TINYINT NULL, " & _
                 "[NSCPurchaseDate] NVARCHAR (10) NULL, " & _
                 "[NSCPurchaseAmt] INT NULL, " & _
                 "[YearOfAccrual] INT NULL, " & _
                 "[NSCAccruedInt] numeric(18,0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Uses FY rather than AY, and FY may be up to 255 characters. Amounts are split between
        ' numeric(18,0) and plain int. RepairByTenant is tinyint, so it holds a small value from 0
        ' to 255. The column list runs across several string pieces, each ending in a comma, so
        ' the concatenation stays one list.
        Sql = "CREATE TABLE [dbo].[AnnualRent] (" & _
        "[AssesseeNo] BIGINT NULL, " & _
        "[FY] NVARCHAR (255) NULL, " & _
        "[AssetType] TINYINT NULL, " & _
        "[PropertyNo] INT NULL, " & _
        "[RecievableRent] numeric(18,0) NULL,[TaxesBorneByTenant] numeric(18,0) NULL,[RepairByTenant] TINYINT NULL,[DepositAccepted] INT NULL, " & _
          "[AmtDepositedformonths] INT NULL,[RecievedAMTforLeaseProperty] INT NULL,[BenefitFromTenantToOwner] INT NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' NUMERIC (18) has scale 0, the same as numeric(18,0) elsewhere. CoMat and
        ' PercentageOfMember are REAL, a four-byte type with about seven significant digits:
        ' 12345678.9 would be stored as 12345679. The last three columns are written without
        ' brackets, which works because their names contain no spaces or reserved words.
        Sql = "CREATE TABLE [dbo].[AOPCoTrustGenInfo] (" & _
         "[AssesseeNo] BIGINT NULL, " & _
         "[AY] NVARCHAR (10) NULL, " & _
         "[AOPSharesDetermined] BIGINT NULL, " & _
         "[AOPMemIncomeExceeds] BIGINT NULL, " & _
         "[CoNetProfit] NUMERIC (18) NULL, " & _
         "[CoProvisoAdjustment] NUMERIC (18) NULL, " & _
         "[CoBookProfit] NUMERIC (18) NULL, " & _
         "[CoMat] REAL NULL, " & _
         "[IsAnyMemberForeignCompany] NVARCHAR (10) NULL, " & _
         "[PercentageOfMember] REAL NULL, " & _
          "[DeductionChapVI]NUMERIC (18) NULL, " & _
           "[Deduction10A] NUMERIC (18) NULL,PLAcntPrepSchedVICompAct NVARCHAR (10) NULL,PLAcctFlg NVARCHAR (10) NULL,PLAcntPrepAsperAGM NVARCHAR (10) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' ProfitRatio is numeric(18,2), so it keeps two decimals and rounds the third: 33.335 is
        ' stored as 33.34. The other money columns round to whole units. PartnerAddress is
        ' nvarchar(MAX) and PartnerPIN allows at most ten characters.
        Sql = "CREATE TABLE [dbo].[AOPIncomeAllocation] (" & _
        "[AssesseeNo]BIGINT NULL," & _
        "[AY] NVARCHAR (10) NULL," & _
        "[MemberName] NVARCHAR (40) NULL," & _
        "[Remuneration] numeric(18,0) NULL," & _
        "[Interest] numeric(18,0) NULL," & _
        "[ProfitRatio] numeric(18,2) NULL," & _
        "[ProfitShare] numeric(18,0) NULL," & _
        "[TotalIncome] numeric(18,0) NULL, [IsCompany] NVARCHAR (50) NULL, [PartnerPAN] NVARCHAR (50) NULL, [PartnerAddress] NVARCHAR (MAX) NULL, [PartnerCity] NVARCHAR (50) NULL,[PartnerState] NVARCHAR (50) NULL, [PartnerPIN] NVARCHAR (10) NULL,[MemberStatus] NVARCHAR (100) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' The widest trust table: float amounts sit beside many flag-named nvarchar(10) and
        ' nvarchar(50) columns and registration fields. Some fragments begin with a tab inside the
        ' string, which SQL Server treats as ordinary whitespace. Date columns such as AuditDate
        ' and RegDateUs12A are short text, so they sort as strings, not as calendar values.
        Sql = "CREATE TABLE [dbo].[AOPTrustDetails](" & _
            "[AssesseeNo] [BIGINT] NULL," & _
            "[AY] [nvarchar](10) NULL," & _
            "[AmtApplied] [float] NULL," & _
            "[AmtDeemedToBeApplied] [float] NULL," & _
            "[AmtAccumulated11A] [float] NULL," & _
            "[AmtExemption11C] [float] NULL," & _
            "[AmtExemption11D] [float] NULL," & _
            "[Us10ExemptDesc1] [nvarchar](250) NULL," & _
            "[Us10ExemptDesc2] [nvarchar](250) NULL," & _
            "[Us10ExemptAmt1] [float] NULL," & _
            "[Us10ExemptAmt2] [float] NULL," & _
            "[Us10ExemptAmtTotal] [float] NULL," & _
            "[AmtAccumulatedAmtTotal] [float] NULL," & _
            "[IncomeClaimed] [float] NULL," & _
            "[IncomeChargeable11B] [float] NULL," & _
            "[IncomeChargeable113] [float] NULL," & _
            "[IncomeExemptionUs11] [float] NULL," & _
            "[IncomeChargeableUs12] [float] NULL," & _
            "[IsBooksMaintained] [nvarchar](50) NULL," & _
            "[IsRecordExcess] [nvarchar](50) NULL," & _
            "[IsAudited] [nvarchar](50) NULL," & _
            "[IsReportSubmitted] [nvarchar](50) NULL," & _
            "[AuditDate] [nvarchar](15) NULL," & _
            "[AutoPupulateIncomeHeldUnderTrust] [nvarchar](50) NULL," & _
            "[IncomeHeldUnderTrust] [float] NULL," & _
            "[IncomeChargableUs114] [float] NULL," & _
            "[IsCharitable] [nvarchar](10) NULL," & _
            "[IsCommercialUs215] [nvarchar](10) NULL," & _
            "[IsAggregate] [nvarchar](10) NULL," & _
            "[AggegateAnnualRcpt] [float] NULL," & _
            "[IsClaimUs10] [nvarchar](10) NULL," & _
            "[IsRegisterUs12A] [nvarchar](10) NULL," & _
            "[RegNoUs12A] [nvarchar](50) NULL," & _
            "[RegDateUs12A] [nvarchar](10) NULL," & _
            "[Activity] [nvarchar](50) NULL," & _
            "[IsApprovalUs35] [nvarchar](10) NULL," & _
            "[ApprRegNoUS35] [nvarchar](50) NULL," & _
            "[ApprDateUS35] [nvarchar](50) NULL," & _
            "[IsApprovalUs80G] [nvarchar](10) NULL," & _
            "[ApprNoUS80G] [nvarchar](50) NULL," & _
            "[DateUs80G] [nvarchar](50) NULL," & _
            "[IsChange] [nvarchar](10) NULL," & _
            "[IsPoliticalUs13A] [nvarchar](10) NULL," & _
            "[IsRegNo13A] [nvarchar](10) NULL," & _
            "[PolRegNoUs13A] [nvarchar](50) NULL," & _
            "[RegAuthority12A] [nvarchar](50) NULL," & _
            "	[AuthorityUS35] [nvarchar](50) NULL," & _
            "[ResearchUS35] [nvarchar](50) NULL," & _
            "	[bussActivityUS35] [nvarchar](50) NULL," & _
            "	[ElectoralTrust] [nvarchar](50) NULL," & _
            "[ApprovalNo] [nvarchar](50) NULL," & _
            "[DateOfApproval] [nvarchar](50) NULL," & _
            "[FCRA] [nvarchar](50) NULL," & _
            "[RegistrationNo] [nvarchar](50) NULL," & _
            "[DateOfRege] [nvarchar](50) NULL," & _
            "[TotalAmt] [nvarchar](50) NULL," & _
            "[Purpose] [nvarchar](50) NULL," & _
            "[LiabletoTaxUS164] [nvarchar](50) NULL," & _
            "[FirstReturn] [nvarchar](50) NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' PurposeOfAccumulation is nvarchar(Max); type names and the MAX keyword are
        ' case-insensitive, so Max, MAX and max mean the same. AmtDeemedToBeIncome and
        ' [AmtDeemedtAOPoBeIncome] are separate columns and must be addressed by those exact
        ' names.
        Sql = "CREATE TABLE [dbo].[AOPTrustDetailsofAmountAccumulated](" & _
         "[AssesseeNo] [BIGINT] NULL," & _
         "[AY] [nvarchar](10) NULL," & _
         "[YearOfAccumulation] [nvarchar](50) NULL," & _
         "[AmountAccumulated] [float] NULL," & _
         "[IsInvestedInSec11of5] [nvarchar](10) NULL," & _
         "[PurposeOfAccumulation] [nvarchar](Max) NULL," & _
         "[AmtAppliedDuringYear] [float] NULL," & _
         "[BalanceAmtAvailable] [float] NULL," & _
         "[AmtDeemedToBeIncome] [float] NULL," & _
         "[AmtDeemedtAOPoBeIncome] [float] NULL," & _
         "[AmtCharitableUptoBegOfPrevYr] [float] NULL," & _
         "[AmtDepositedUS115] [float] NULL," & _
         "[AmtCharitableDuringPrevYr] [float] NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AssesseeNo and AY are NOT NULL, and AY allows 15 characters here against 10 in most
        ' tables. InvestmentAMT and MaturityAMT are nvarchar(10) text while Amount is float. A
        ' ten-character amount string such as '1234567890' fits, but an eleven-character one fails
        ' the insert.
        Sql = "CREATE TABLE [dbo].[AOPTrustInvestmentSection11of5](" & _
"[AssesseeNo] [BIGINT] NOT NULL," & _
"[AY] [nvarchar](15) NOT NULL," & _
           "[Description] [nvarchar](250) NULL," & _
           "[Amount] [float] NULL," & _
"[InvestmentDate] [nvarchar](10) NULL," & _
"[MaturityDate] [nvarchar](10) NULL," & _
"[InvestmentAMT] [nvarchar](10) NULL," & _
"[MaturityAMT] [nvarchar](10) NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' All seventeen columns are nullable, AssesseeNo and AY included, so the database accepts
        ' rows with no owner. Name and address parts are nvarchar(max). NoOfShare and
        ' NominalValueOfInvestment are stored as text of up to 50 characters, not as numbers.
        Sql = "CREATE TABLE [dbo].[AOPTrustInvestmentSection13of3](" & _
            "[AssesseeNo] [BIGINT] NULL," & _
            "[AY] [nvarchar](10) NULL," & _
            "[FName] [nvarchar](max) NULL," & _
            "[MName] [nvarchar](max) NULL," & _
            "[LName] [nvarchar](max) NULL," & _
            "[Address1] [nvarchar](max) NULL," & _
            "[Address2] [nvarchar](max) NULL," & _
            "[Address3] [nvarchar](max) NULL," & _
            "[Address4] [nvarchar](max) NULL," & _
            "[StateName] [nvarchar](max) NULL," & _
            "[Pin] [nvarchar](50) NULL," & _
            "[IsCompany] [nvarchar](50) NULL," & _
            "[NoOfShare] [nvarchar](50) NULL," & _
            "[ClassOfShare] [nvarchar](50) NULL," & _
            "[NominalValueOfInvestment] [nvarchar](50) NULL," & _
            "[IncomeFromInvestment] [nvarchar](50) NULL," & _
            "[IsAmountExceed] [nvarchar](50) NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' RegistrationNo uses lower-case nvarchar, which SQL Server accepts because type names are
        ' case-insensitive. It holds at most ten characters, while both date columns allow 50.
        Sql = "CREATE TABLE [dbo].[AOPTrustOtherDetails1](" & _
"[AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL," & _
           "[Section] NVARCHAR (30) NULL," & _
"[ApprovalDate] NVARCHAR (50) NULL," & _
"[RegistrationNo] nvarchar (10) NULL, [ValidDate] NVARCHAR (50) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' One row per insert with a UniversityName and a whole-unit AggrAnnualReceipt.
        ' [Section]NVARCHAR needs no space because the closing bracket ends the name.
        Sql = "CREATE TABLE [dbo].[AOPTrustOtherDetails2] (" & _
            "[AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL,[Section]NVARCHAR (30) NULL,[UniversityName] NVARCHAR (50) NULL,[AggrAnnualReceipt] numeric(18,0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Uses the same name-and-address layout as AOPTrustInvestmentSection13of3, with three
        ' differences: AssesseeNo and AY are NOT NULL, ClassOfShare and NoOfShare appear in
        ' swapped order, and there are no income or threshold columns. Code that copies rows
        ' between the two tables must therefore map columns by name, not by position.
        Sql = "CREATE TABLE [dbo].[AOPTrustOtherInvestment](" & _
            "[AssesseeNo] [BIGINT] NOT NULL," & _
            "[AY] [nvarchar](10) NOT NULL," & _
            "[FName] [nvarchar](max) NULL," & _
            "[MName] [nvarchar](max) NULL," & _
            "[LName] [nvarchar](max) NULL," & _
            "[Address1] [nvarchar](max) NULL," & _
            "[Address2] [nvarchar](max) NULL," & _
            "[Address3] [nvarchar](max) NULL," & _
            "[Address4] [nvarchar](max) NULL," & _
            "[StateName] [nvarchar](max) NULL," & _
            "[Pin] [nvarchar](50) NULL," & _
            "[IsCompany] [nvarchar](50) NULL," & _
            "[ClassOfShare] [nvarchar](50) NULL," & _
            "[NoOfShare] [nvarchar](50) NULL," & _
            "[NominalValueOfInvestment] [nvarchar](50) NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Pin is nvarchar(6): a six-digit code fits, and a seventh character makes the insert
        ' fail. The three amount columns are numeric(18,0). AssesseeNo is NOT NULL, but AY may be
        ' NULL.
        Sql = "CREATE TABLE [dbo].[AOPTrustVoluntaryContribution](" & _
                "[AssesseeNo] [BIGINT] NOT NULL," & _
                "[AY] [nvarchar](10) NULL," & _
                "[FName] [nvarchar](100) NULL," & _
                "[MName] [nvarchar](100) NULL," & _
                "[LName] [nvarchar](100) NULL," & _
                "[Address1] [nvarchar](100) NULL," & _
                "[Address2] [nvarchar](100) NULL," & _
                "[Address3] [nvarchar](100) NULL," & _
                "[Address4] [nvarchar](100) NULL," & _
                "[State] [nvarchar](100) NULL," & _
                "[Pin] [nvarchar](6) NULL," & _
                "[ValueOfContribution] [numeric](18, 0) NULL," & _
                "[Amount115] [numeric](18, 0) NULL," & _
                "[Amount113] [numeric](18, 0) NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Repeats four column names from AOPCoTrustGenInfo, where they are BIGINT, REAL or
        ' NVARCHAR(10). Here every one is nvarchar(50), so values moved between the two tables
        ' need conversion. The space after the closing parenthesis is harmless.
        Sql = "CREATE TABLE [dbo].[AOPBOIConfig](" & _
            "[AssesseeNo] [bigint] NOT NULL," & _
            "[AY] [nvarchar](50) NOT NULL," & _
            "[AOPSharesDetermined] [nvarchar](50) NULL," & _
            "[AOPMemIncomeExceeds] [nvarchar](50) NULL," & _
            "[IsAnyMemberForeignCompany] [nvarchar](50) NULL," & _
            "[PercentageOfMember] [nvarchar](50) NULL" & _
            ") "

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Description-and-amount line items. Both AssesseeNo and AY are NOT NULL, and AY allows 50
        ' characters.
        Sql = "CREATE TABLE [dbo].[AOPIncDtlUS10](" & _
                "[AssesseeNo] [BIGINT] NOT NULL," & _
                "[AY] [nvarchar](50) NOT NULL," & _
                "[Description] [nvarchar](max) NULL," & _
                "[Amt] [numeric](18, 0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' [FAApplicable]Nvarchar(20) parses without a space. The table holds one text column
        ' beside the assessee and year, and every column is nullable.
        Sql = "CREATE TABLE [dbo].[Assessee_OtherDetails] (" & _
       "[AssesseeNo] BIGINT NULL," & _
       "[AY] NVARCHAR (50) NULL," & _
       "[FAApplicable]Nvarchar(20) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' The only table here whose AssesseeNo is generated: IDENTITY(1,1) with a clustered
        ' primary key, so a fresh table numbers assessees 1, 2, 3 in insert order. The other
        ' tables hold AssesseeNo as a plain bigint or int with no foreign key, so the database
        ' neither rejects rows for unknown assessees nor cascades deletes. HideStatus has no NULL
        ' or NOT NULL, so its nullability follows the session's ANSI default. PK_AssesseeInfo123
        ' must not be reused by another dbo object, or this CREATE fails and is skipped.
        Sql = "CREATE TABLE [dbo].[AssesseeInfo] (" & _
            "[AssesseeNo] BIGINT IDENTITY (1, 1) NOT NULL,[Name_Prefix] NVARCHAR (50) NULL, [FirstName] NVARCHAR (MAX) NULL, [MiddleName] NVARCHAR (MAX) NULL, [LastName] NVARCHAR (MAX) NULL, [AssesseeName] NVARCHAR (MAX) NULL, [FatherName] NVARCHAR (MAX) NULL, [PAN] NVARCHAR (50) NULL, [TAN] NVARCHAR (50) NULL, [OfficeName] NVARCHAR (MAX) NULL, [DOB] NVARCHAR (50) NULL," & _
            " [Sex] NVARCHAR (50) NULL," & _
            " [ResidentialStatus] NVARCHAR (MAX) NULL," & _
            " [PAFlat] NVARCHAR (MAX) NULL, [PAPremises] NVARCHAR (MAX) NULL," & _
            " [PARoad] NVARCHAR (MAX) NULL, [PAArea] NVARCHAR (MAX) NULL," & _
            " [PATown] NVARCHAR (MAX) NULL, [PADistrict] NVARCHAR (MAX) NULL," & _
            " [PAState]NVARCHAR (MAX) NULL, [PAPin] NVARCHAR (MAX) NULL," & _
            " [PASTDCode] NVARCHAR (MAX) NULL," & _
            " [PAPhone]NVARCHAR (MAX) NULL," & _
            " [PAMobileNo] NVARCHAR (MAX) NULL," & _
            " [PAFax] NVARCHAR (MAX) NULL," & _
            " [RAFlat] NVARCHAR (MAX) NULL," & _
            " [RAPremises] NVARCHAR (MAX) NULL," & _
            " [RARoad] NVARCHAR (MAX) NULL," & _
            " [RAArea] NVARCHAR (MAX) NULL," & _
            " [RATown] NVARCHAR (MAX) NULL, [RADistrict] NVARCHAR (MAX) NULL," & _
            " [RAState]NVARCHAR (MAX) NULL," & _
            " [RAPin] NVARCHAR (MAX) NULL," & _
            " [RASTDCode] NVARCHAR (MAX) NULL," & _
            " [RAPhone]NVARCHAR (MAX) NULL," & _
            " [RAMobile] NVARCHAR (MAX) NULL," & _
            " [RAFax] NVARCHAR (MAX) NULL," & _
            " [eFileMail] NVARCHAR (MAX) NULL," & _
            " [eMail2] NVARCHAR (MAX) NULL," & _
            " [Assessee_Group] NVARCHAR (MAX) NULL," & _
            " [eFilePwd] NVARCHAR (MAX) NULL," & _
            " [File_No]NVARCHAR (MAX) NULL, [Ward] NVARCHAR (MAX) NULL, [AuthName] NVARCHAR (MAX) NULL," & _
            " [AuthFName] NVARCHAR (MAX) NULL," & _
            " [AuthPAN]NVARCHAR (10) NULL," & _
            " [AuthDOB] NVARCHAR (10) NULL," & _
            " [AuthMail] NVARCHAR (MAX) NULL," & _
            " [AuthCap]NVARCHAR (MAX) NULL," & _
            " [AuthPhone] NVARCHAR (MAX) NULL," & _
            " [status] NVARCHAR (50) NULL," & _
            " [EnableStatus] NVARCHAR (5) NULL," & _
            " [EmpCat] NVARCHAR (20) NULL," & _
            " [TrustReg] NVARCHAR (50) NULL," & _
            " [RegDate]NVARCHAR (10) NULL,[AssesseeLock] NVARCHAR (10) NULL,[HideStatus] NVARCHAR (MAX) ,RepName NVARCHAR (MAX) NULL,RepAdd NVARCHAR (MAX) NULL,RepPAN NVARCHAR (MAX) NULL," & _
            " OldAssesseeNo BIGINT NULL,ResAddressFlag nvarchar(10) null,RepFlag nvarchar(10) null,[MarkCallFlag] Bit NULL,AssesseeNo1 BIGINT NULL,MATApplicable nvarchar(10) null,AadharNo nvarchar(250) null,PassportNo nvarchar(250) null,PassportDate nvarchar(250) null," & _
            " CONSTRAINT [PK_AssesseeInfo123] PRIMARY KEY CLUSTERED ([AssesseeNo] ASC));"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Records a PC name, an assessee as nvarchar(MAX) text and a year, with no key. It has no
        ' tie to the AssesseeLock columns in AssesseeInfo and ReturnInfo beyond the shared name.
        Sql = "CREATE TABLE [dbo].[AssesseeLock] (" & _
            "[PcName] NVARCHAR (100) NULL, " & _
            "[Assessee] NVARCHAR (MAX) NULL, " & _
            "[AY] NVARCHAR (50) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' One NOT NULL column and no key; this method creates the table empty and inserts nothing
        ' into it.
        Sql = "CREATE TABLE [dbo].[AssesseeDelPwd](" & _
            "[assPwd] [nvarchar](50) NOT NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AssesseeNo is NOT NULL; AY and AuditStatus are optional.
        Sql = "CREATE TABLE [dbo].[AuditReportFiled] (" & _
                "[AssesseeNo] BIGINT NOT NULL, " & _
                "[AY] NVARCHAR (10) NULL,[AuditStatus] NVARCHAR (50) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' The statement has no trailing semicolon, which is fine because each command here holds a
        ' single CREATE. FilledBy and status are both nvarchar(max).
        Sql = "CREATE TABLE [dbo].[AuditReportInfo](" & _
            "[AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NULL,[FilledBy] [nvarchar](max) NULL,[FilledOn] [nvarchar](50) NULL,[Form] [nvarchar](50) NULL,[AckNo] [nvarchar](50) NULL,[status] [nvarchar](Max) NULL)"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Keeps the assessee's name and PAN as text alongside AssesseeNo. FiledBy, FiledOn and
        ' FormName allow 255 characters; AckNo, Status and Remarks are nvarchar(MAX).
        Sql = "CREATE TABLE [dbo].[AuditReturnFile] (" & _
          "[AssesseeNo] BIGINT NULL," & _
          "[AY]NVARCHAR (10) NULL,[AssesseeName] NVARCHAR (MAX) NULL, [AssesseePAN] NVARCHAR (MAX) NULL, [FiledBy] NVARCHAR (255) NULL, [FiledOn] NVARCHAR (255) NULL, [FormName] NVARCHAR (255) NULL, [AckNo] NVARCHAR (MAX) NULL, [Status] NVARCHAR (MAX) NULL, [Remarks] NVARCHAR (MAX) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Has no AssesseeNo column, so rows can be matched to an assessee only through the
        ' AssesseeName or UserID text.
        Sql = "CREATE TABLE [dbo].[AuditUploadedReturn] (" & _
          "[AssesseeName] NVARCHAR (MAX) NULL, [UserID] NVARCHAR (MAX) NULL, [AY] NVARCHAR (50) NULL," & _
          "[FormName] NVARCHAR (255) NULL, [SubmittedOn] NVARCHAR (255) NULL, [ApproveStatus] NVARCHAR (MAX) NULL, [Remarks] NVARCHAR (MAX) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' srNo is INT IDENTITY(1,1), so rows are numbered 1, 2, 3 as inserted, but unlike most
        ' identity columns here it has no PRIMARY KEY or unique constraint. Bank rows carry no AY.
        ' BSRCode, AccountType and MICRCode allow ten characters, and ECS allows five.
        Sql = "CREATE TABLE [dbo].[Bank] (" & _
            "[AssesseeNo] BIGINT NULL, [BankName] NVARCHAR (MAX) NULL, [BranchAddress] NVARCHAR (MAX) NULL,[BSRCode] NVARCHAR (10) NULL, [AccountType] NVARCHAR (10) NULL, [ECS]NVARCHAR (5) NULL, [MICRCode] NVARCHAR (10) NULL, [AccountNumber] NVARCHAR (50) NULL, [City] NVARCHAR (MAX) NULL, [IFSCCode] NVARCHAR (50) NULL, [srNo] INT IDENTITY (1, 1) NOT NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Each row pairs the current AY with the year a loss arose (LossAY) and splits the loss
        ' into numeric(18,0) buckets by kind. [RetDate]NVARCHAR and numeric(18,0)NULL parse
        ' without spaces because brackets and parentheses delimit the tokens.
        Sql = "CREATE TABLE [dbo].[BfLosses] (" & _
            "[AssesseeNo] BIGINT NULL," & _
            "[AY] NVARCHAR (10) NULL," & _
            "[LossAY] NVARCHAR (10) NULL," & _
            "[RetWithinDueDate] NVARCHAR (50) NULL, " & _
            "[RetDate]NVARCHAR (10) NULL, " & _
            "[HPLoss] numeric(18,0) NULL,[SpeculationLoss] numeric(18,0) NULL, " & _
            "[SpecifiedLoss] numeric(18,0) NULL ,[BussLoss] numeric(18,0)NULL, " & _
            "[DepreciationLoss]numeric(18,0) NULL, " & _
            "[BussAllowanceLoss] numeric(18,0) NULL," & _
            "[CGLoss] numeric(18,0) NULL,[STCGLoss] numeric(18,0) NULL,[RaceHorseLoss] numeric(18,0) NULL, [STCG15] numeric(18,0) NULL,[STCG30] numeric(18,0) NULL, [STCGOther] numeric(18,0) NULL, [LTCG10] numeric(18,0) NULL, [LTCG20] numeric(18,0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AssesseeNo and AY are NOT NULL. SourceOfIncome is free text, so one assessee-year can
        ' hold a row per source, with no uniqueness check.
        Sql = "CREATE TABLE [dbo].[BfLossesSetOff] (" & _
            "[AssesseeNo] BIGINT NOT NULL, [AY] NVARCHAR (10) NOT NULL, [SourceOfIncome] NVARCHAR (MAX) NULL, [IncomeAfterSetOff] numeric(18,0) NULL, [BFLoss] numeric(18,0) NULL, [BFDepriciation] numeric(18,0) NULL, [BFAllowance] numeric(18,0) NULL, [CurrYearIncome] numeric(18,0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' BookAccountId is an identity primary key. BussSrNo ties a row to a business number only,
        ' with no foreign key. AOPProfitSharFlag is a bit, which stores 0 or 1; any nonzero input
        ' becomes 1.
        Sql = "CREATE TABLE [dbo].[BookAccountDetails](" & _
        "[BookAccountId] [bigint] IDENTITY(1,1) NOT NULL,[AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[BussSrNo] [bigint] NULL," & _
"[TotaLTurnover] [numeric](18, 0) NULL,[DeemedProfit] [numeric](18, 0) NULL,[NetProfit44AD] [numeric](18, 0) NULL,[GrossReceipts] [numeric](18, 0) NULL,[GrossProfit] [numeric](18, 0) NULL,[Expences] [numeric](18, 0) NULL," & _
"[NetProfitBooksNotMaintained] [numeric](18, 0) NULL,[SundryDebtors] [numeric](18, 0) NULL,[SundryCreditors] [numeric](18, 0) NULL,[StockInTrade] [numeric](18, 0) NULL,[CashBalance] [numeric](18, 0) NULL," & _
"[WorkDone] [numeric](18, 0) NULL,[MaterialSupplied] [numeric](18, 0) NULL,[AOPSalary] [numeric](18, 0) NULL,[AOPInterest] [numeric](18, 0) NULL,[AOPCommission] [numeric](18, 0) NULL," & _
"[AOPProfitShare] [numeric](18, 0) NULL,[AOPTotalIncome] [numeric](18, 0) NULL,[AOPProfitSharFlag] [bit] NULL,[GovtAgentCommission] [numeric](18, 0) NULL," & _
"[GovtAgentIncome] [numeric](18, 0) NULL,CONSTRAINT [PK_BookAccountDetails] PRIMARY KEY CLUSTERED" & _
"([BookAccountId] ASC));"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Each row carries one positive and one negative adjustment side by side, each a text
        ' description with a whole-unit amount.
        Sql = "CREATE TABLE [dbo].[BookProfitAdjustment] (" & _
            "[AssesseeNo] BIGINT NULL," & _
            " [AY] NVARCHAR (10) NULL,[PositiveAdjustment] NVARCHAR (MAX) NULL,[PositiveAmt] NUMERIC (18) NULL, [NegativeAdjustment] NVARCHAR (MAX) NULL,[NegativeAmt] NUMERIC (18) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' The INSERT batch near the end of the method fills this table, so this CREATE must
        ' succeed first or every seed insert fails. BusinessId is IDENTITY(1,1) with no primary
        ' key. BusinessCode is nvarchar, which keeps the leading zero in codes such as '0101'; a
        ' numeric column would store 101.
        Sql = "CREATE TABLE [dbo].[BusinessCode] (" & _
                "[BusinessId] BIGINT IDENTITY (1, 1) NOT NULL, " & _
                "[Sector] NVARCHAR (MAX) NULL," & _
                "[SubSector] NVARCHAR (MAX) NULL, [BusinessCode] NVARCHAR (MAX) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Has the same holding name, address, PAN, city, state and pin columns as HoldingStatus
        ' and SubsidiaryCompany, plus its own CompanyDetails column. Pin allows 250 characters
        ' here.
        Sql = "CREATE TABLE [dbo].[BusinessOrganisation] (" & _
            "[AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL,[HoldingName] NVARCHAR (250) NULL,[HoldingAdd] NVARCHAR (250) NULL, [PAN] NVARCHAR (50) NULL, [City]NVARCHAR (250) NULL, [State] NVARCHAR (250) NULL, [Pin] NVARCHAR (250) NULL, [CompanyDetails] NVARCHAR (250) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' BusinessProfessionId is the identity primary key. NetProfitLoss is stored as
        ' nvarchar(MAX) text, so summing it in SQL needs a CAST. SrNo is an ordinary nullable
        ' bigint, not generated.
        Sql = "CREATE TABLE [dbo].[BusinessProfessionDetails] (" & _
            "[BusinessProfessionId] BIGINT IDENTITY (1, 1) NOT NULL, [AssesseeNo]BIGINT NULL,[BusinessName] NVARCHAR (MAX) NULL,[BusOrProfNature] NVARCHAR (MAX) NULL, [BookOfAccount] NVARCHAR (MAX) NULL," & _
            "[AuditSection] NVARCHAR (MAX) NULL, [NetProfitLoss] NVARCHAR (MAX) NULL, [BusinessNature] NVARCHAR (MAX) NULL, [BusinessCode] NVARCHAR (MAX) NULL, [SrNo] BIGINT NULL, [AY]NVARCHAR (10) NULL,[Business] NVARCHAR (50) NULL, CONSTRAINT [PK_BusinessProfessionDetails] PRIMARY KEY CLUSTERED ([BusinessProfessionId] ASC));"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Rows are identified by AssesseeNo, AY and BussSrNo, plus the identity primary key
        ' AddLessID, which numbers rows 1, 2, 3 on a fresh table. AddLessType holds up to ten
        ' characters and CommanAddLessFlag is a bit.
        Sql = "CREATE TABLE [dbo].[BussAddLess](" & _
            "[AddLessID] [bigint] IDENTITY(1,1) NOT NULL,[AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[BussSrNo] [bigint] NULL," & _
            "[AddLessAmt] [numeric](18, 0) NULL,[AddLessDesc] [nvarchar](max) NULL,[AddLessType] [nvarchar](10) NULL,[CommanAddLessFlag] [bit] NULL," & _
            "CONSTRAINT [PK_BussAddLess] PRIMARY KEY CLUSTERED " & _
            "(" & _
            "[AddLessID] ASC" & _
            "));"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' BussSrNo is TINYINT here (0 to 255), while the other business tables use BIGINT for the
        ' same name: a business number of 256 fits those tables but not this one. SrNo is NOT NULL
        ' with no default, so every insert must supply it.
        Sql = "CREATE TABLE [dbo].[BussAdjDetails] (" & _
            "[ID] BIGINT IDENTITY (1, 1) NOT NULL,[AssesseeNo] BIGINT NULL, [AY]NVARCHAR (50) NULL, [BussSrNo] TINYINT NULL, [SrNo] BIGINT NOT NULL, [Amount] numeric(18,0) NULL, [SectionName] NVARCHAR (50) NULL, [AddLessRowNo] numeric(18,0) NULL,[Description] [nvarchar](max) NULL, CONSTRAINT [PK_BussAdjDetails] PRIMARY KEY CLUSTERED ([ID] ASC));"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' PersonMonitoring and PersonAssigned are nvarchar(Max), and WorkStatus allows 250
        ' characters. ON [PRIMARY] places the table in the PRIMARY filegroup explicitly.
        Sql = "CREATE TABLE [dbo].[CustomWorkStatus](" & _
"[AssesseeNo] [bigint] NULL," & _
"[AY] [nvarchar](10) NULL," & _
"[PersonMonitoring] [nvarchar](Max) NULL," & _
"[PersonAssigned] [nvarchar](Max) NULL," & _
"[WorkStatus] [nvarchar](250) NULL," & _
"[Remarks] [nvarchar](max) NULL" & _
") ON [PRIMARY]"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' EmpId is a BIGINT identity primary key named PK_EmpId. The salary tables below declare
        ' their EmployerId columns as INT or numeric(18,0); an id above 2,147,483,647 fits bigint
        ' but not the INT ones.
        Sql = "CREATE TABLE [dbo].[EmployerDetails](" & _
        "[EmpId] [BIGINT]IDENTITY (1, 1) NOT NULL," & _
        "[EmpName] [nvarchar](max) NULL," & _
        "[EmpAddress] [nvarchar](max) NULL," & _
        "[EmpCity] [nvarchar](max) NULL," & _
        "[EmpState] [nvarchar](max) NULL," & _
        "[PIN] [nvarchar](50) NULL," & _
        "[TAN] [nvarchar](50) NULL," & _
        "[PAN] [nvarchar](50) NULL," & _
        "CONSTRAINT [PK_EmpId] PRIMARY KEY CLUSTERED ([EmpId] ASC));"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' NoCarriage and Months are int counts. Income44AE and Income44AEShown are whole-unit
        ' NUMERIC (18).
        Sql = "CREATE TABLE [dbo].[BussGoodsCarriage] (" & _
           "[AssesseeNo] BIGINT NULL,[AY]NVARCHAR (10) NULL,[BussSrNo] BIGINT NULL,[CarriageType] NVARCHAR (MAX) NULL," & _
           "[NoCarriage] INT NULL, [Months] INT NULL, [Income44AE] NUMERIC (18) NULL, [Income44AEShown] NUMERIC (18) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' ProfitPercent is numeric(18,0), so it holds whole numbers only: a share of 12.5 would be
        ' stored as 13. FirmPAN is limited to ten characters and FirmAudited to five. ID is an
        ' identity primary key.
        Sql = "CREATE TABLE [dbo].[BussIncomeFromFirm] (" & _
            "[ID] BIGINT IDENTITY (1, 1) NOT NULL, " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (10) NULL, " & _
            "[BussSrNo] BIGINT NULL, " & _
            "[FirmName] NVARCHAR (MAX) NULL, " & _
            "[FirmPAN] NVARCHAR (10) NULL, " & _
            "[FirmAudited] NVARCHAR (5) NULL, " & _
            "[SalaryAllowable]numeric(18,0) NULL, [InterestAllowable] numeric(18,0) NULL, " & _
            "[TotalSalaryInterest] numeric(18,0) NULL, " & _
            "[ProfitShare] numeric(18,0) NULL, " & _
               "[ProfitPercent]numeric(18,0) NULL, " & _
               "[CapitalBalanceOn31stMarch] numeric(18,0) NULL, " & _
               "[SalaryActual] numeric(18,0) NULL, " & _
               "[InterestActual] numeric(18,0) NULL, " & _
               "CONSTRAINT [PK_BussIncomeFromFirm] PRIMARY KEY CLUSTERED ([ID] ASC));"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' LiableSec44AA, LiableSec44AB and IsAccAuditByAccountant are bit columns. The
        ' method-of-accounting fields are text, and AuditDate and AuditFurnishDate are text rather
        ' than date types.
        Sql = "CREATE TABLE [dbo].[BussOtherInfo] ( " & _
            "[AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL,[MethodOfAccounting] NVARCHAR (50) NULL,[ChangeInMethodOfAccounting] NVARCHAR (50) NULL," & _
            " [EffectOnPLFromAccountingStandard] numeric(18,0) NULL, [RawMaterial] numeric(18,0) NULL, " & _
            "[FinishedGoods] numeric(18,0) NULL, [ChangeInStockValuation] NVARCHAR (50) NULL, " & _
            "[EffectOnPLFromValuation] numeric(18,0) NULL, [AmtSec28] numeric(18,0) NULL, " & _
            "[Credits] numeric(18,0) NULL, [EscalationClaims] numeric(18,0) NULL, " & _
            "[OtherItem] numeric(18,0) NULL, [CapitalReceipt] numeric(18,0) NULL, " & _
            "[ExciseDuty] numeric(18,0) NULL, [ServiceTax] numeric(18,0) NULL,[VAT] numeric(18,0) NULL, " & _
            "[OtherTax] numeric(18,0) NULL, [IncomePriorPeriod] numeric(18,0) NULL, " & _
            "[AuditDate] NVARCHAR (50) NULL, [LiableSec44AA] BIT NULL, " & _
            "[LiableSec44AB] BIT NULL, [AuditorName] NVARCHAR (50) NULL, " & _
            "[AuditorMemNo] NVARCHAR (50) NULL,[AuditorFirmName] NVARCHAR (50) NULL," & _
            "[AuditorPAN] NVARCHAR (50) NULL, [ShowPartAOI] NVARCHAR (50) NULL, " & _
            "[HoldingStatus] NVARCHAR (200) NULL, [AuditFurnishDate] NVARCHAR (20) NULL," & _
            "[IsAccAuditByAccountant] [bit] NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' ProfitRatio and SalRatio are text of up to 20 characters, whereas ProfitRatio in
        ' AOPIncomeAllocation is numeric(18,2). PartenershipDate is VARCHAR(10), a non-Unicode
        ' type, while the other text columns are NVARCHAR. PartnerID is the identity primary key;
        ' SrNo and BussSrNo are ordinary nullable numbers.
        Sql = "CREATE TABLE [dbo].[BussPartner] (" & _
            "[PartnerID] BIGINT IDENTITY (1, 1) NOT NULL, " & _
            "[SrNo] BIGINT NULL, " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (10) NULL, " & _
            "[PartnerName] NVARCHAR (MAX) NULL, " & _
            "[ProfitRatio] NVARCHAR (20) NULL, " & _
            "[ProfitShare] NUMERIC (18) NULL, " & _
            "[SalRatio] NVARCHAR (20) NULL,[PartnerSal] NUMERIC (18) NULL,[PartnerInt] NUMERIC (18) NULL," & _
            "[AutoCalcFlag] BIT NULL,[PartnerPAN] NVARCHAR (10) NULL," & _
                "[PartnerAddress] NVARCHAR (MAX) NULL,[PartnerCity] NVARCHAR (MAX) NULL, [PartnerState] NVARCHAR (MAX) NULL, [PartnerPIN] NVARCHAR (10) NULL,[PartnerPANstatus] NVARCHAR (MAX) NULL," & _
                "[PartenershipDate] VARCHAR (10) NULL, [BussSrNo] BIGINT NULL, [CapitalBalance] NUMERIC (18) NULL, CONSTRAINT [PK_BussPartner] PRIMARY KEY CLUSTERED ([PartnerID] ASC));"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Every amount is float. AssesseeNo is NOT NULL, and the statement needs no terminator.
        Sql = "CREATE TABLE [dbo].[BBSDetails](" & _
            "[AssesseeNo] [bigint] NOT NULL," & _
            "[AY] [nvarchar](10) NULL," & _
            "[DeclarationDate] [nvarchar](50) NULL," & _
            "[AmtConsideration] [float] NULL," & _
            "[AmtReceive] [float] NULL," & _
            "[DisIncome] [float] NULL," & _
            "[AdditionIncome] [float] NULL," & _
            "[Surcharge] [float] NULL," & _
            "[EduCess] [float] NULL," & _
            "[TotalTaxpayable] [float] NULL," & _
            "[InterestPayable] [float] NULL," & _
            "[Additional_TaxPlusInt] [float] NULL," & _
            "[TaxPlusInterest] [float] NULL," & _
            "[NetPayable] [float] NULL)"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' SrNo and Amount are nvarchar(50) text, so ordering by SrNo is alphabetical: '10' sorts
        ' before '2'.
        Sql = "CREATE TABLE [dbo].[BBSPDetails](" & _
                "[AssesseeNo] [bigint] NULL," & _
                "[AY] [nvarchar](50) NULL," & _
                "[SrNo] [nvarchar](50) NULL," & _
                "[BankName] [nvarchar](500) NULL," & _
                "[BranchName] [nvarchar](50) NULL," & _
                "[BSRCode] [nvarchar](50) NULL," & _
                "[DepositDate] [nvarchar](50) NULL," & _
                "[ChallanSrNo] [nvarchar](50) NULL," & _
                "[Amount] [nvarchar](50) NULL)"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' The identity primary key carries explicit WITH index options but no ON clause, so the
        ' table goes to the database's default filegroup. BussinessName is nvarchar(max), and the
        ' money columns round to whole units.
        Sql = "CREATE TABLE [dbo].[BussFirmSalInt](" & _
            "[ID] [bigint] IDENTITY(1,1) NOT NULL,[AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[InterestToPartners] [numeric](18, 0) NULL," & _
            "[InterestDisallowable] [numeric](18, 0) NULL,[SalaryToPartners] [numeric](18, 0) NULL,[SalaryAllowable] [numeric](18, 0) NULL,[BussSrNo] [bigint] NULL,[BussinessName] [nvarchar](max) NULL,[BookProfit] [numeric](18, 0) NULL," & _
            "CONSTRAINT [PK_BussFirmSalInt] PRIMARY KEY CLUSTERED(" & _
            "[ID] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON));"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Commission amounts and Deduction are numeric(18,0); CommissionFrom is free text. The
        ' primary key uses the same WITH options as BussFirmSalInt.
        Sql = "CREATE TABLE [dbo].[BussLICAgent](" & _
            "[ID] [bigint] IDENTITY(1,1) NOT NULL,[AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[BussSrNo] [bigint] NULL," & _
            "[CommissionFrom] [nvarchar](max) NULL,[TotalCommissionIncludingBonus] [numeric](18, 0) NULL,[FirstYearCommissionReceived] [numeric](18, 0) NULL," & _
            "[RenewalCommissionReceived] [numeric](18, 0) NULL,[BonusCommissionAndOther] [numeric](18, 0) NULL,[Deduction] [numeric](18, 0) NULL," & _
            "[Income] [numeric](18, 0) NULL,CONSTRAINT [PK_BussLICAgent] " & _
            "PRIMARY KEY CLUSTERED" & _
            "(" & _
            "[ID] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON));"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' The statement is assembled in two steps. This assignment ends after TotalSTCG with a
        ' trailing comma, and the += below appends the last four columns and the closing
        ' parenthesis. Dropping that comma or the next piece's leading space would run two column
        ' definitions together into invalid SQL. Sale, purchase and gain amounts are
        ' numeric(18,2); stamp valuation, expenses and indexed cost round to whole units.
        Sql = "CREATE TABLE [dbo].[CapitalGain] (" & _
            "[AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL,[AssetType] NVARCHAR (MAX) NULL,[AssetDesc] NVARCHAR (MAX) NULL," & _
            " [SalePrice]numeric(18,2) NULL, [ValuationForStamp] numeric(18,0) NULL, [SaleDate] nvarchar (10) NULL, [PurchasePrice] numeric(18,2) NULL, [PurchaseDate] nvarchar (10) NULL," & _
            " [AdvMoneyRet] numeric(18,2) NULL, [TransferExpences]numeric(18,0) NULL, [IndexCast]numeric(18,0) NULL, [TotalImprovement]numeric(18,0) NULL, [CapitalGain] numeric(18,2) NULL," & _
            " [ShareOfAsset] NVARCHAR (50) NULL, [CapitalGainShares] numeric(18,2) NULL, [TotalInvestment] numeric(18,2) NULL, [TotalLTCG]numeric(18,2) NULL, [TotalSTCG]numeric(18,2) NULL,"
        ' TaxRate and ListedSecuritiesTaxRate are INT, so each rate is a whole number;
        ' IndexCastRate is text.
        Sql += " [CGType] nvarchar (10) NULL, [ListedSecuritiesTaxRate] INT NULL, [TaxRate] INT NULL,[IndexCastRate] NVARCHAR (MAX) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AY is NVARCHAR(4) here, so a year label longer than four characters makes the insert
        ' fail, where most tables allow ten. The string continues with += below; this part ends
        ' with a comma so the appended columns join the same list.
        Sql = "CREATE TABLE [dbo].[CGAddational] (" & _
            " [AssesseeNo] BIGINT NULL," & _
            " [AY] NVARCHAR (4) NULL," & _
            " [LTCGExempt] numeric(18,0) NULL," & _
            " [LTCGExemptDesc] NVARCHAR (40) NULL," & _
            " [LTCG10] numeric(18,0) NULL," & _
            " [LTCG10Desc] NVARCHAR (40) NULL," & _
            " [LTCG] numeric(18,0) NULL," & _
            " [LTCGDesc] NVARCHAR (40) NULL," & _
            " [STCG10] numeric(18,0) NULL," & _
            " [STCG10Desc] NVARCHAR (40) NULL," & _
            " [STCG] numeric(18,0) NULL," & _
            " [STCGDesc] NVARCHAR (40) NULL,"
        ' CGDetailsAnnux is TINYINT here but nvarchar(10) in CGOther.
        Sql += " [CGDetailsAnnux] TINYINT NULL, [CGTDS]numeric(18,0) NULL, [AgriLandSec2_14] numeric(18,0) NULL, [us947111A] numeric(18,0) NULL, [us947Not111A] numeric(18,0) NULL, [BuyBackShare] numeric(18,0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AY allows 200 characters. The invested, utilized and deemed-gain amounts are int, each
        ' capped at 2,147,483,647.
        Sql = "CREATE TABLE [dbo].[CGDeemed] (" & _
            "[AssesseeNo] BIGINT NULL,[AY] NVARCHAR (200) NULL,[Asset] NVARCHAR (50) NULL," & _
            "[DeductionClaimed] NVARCHAR (50) NULL,[ClaimedFrom] NVARCHAR (50) NULL,[Year] NVARCHAR (20) NULL," & _
            "[AmountInvested] INT NULL,[AmountUtilized] INT NULL, [DeemedCapitalGain] INT NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Rows reach an asset through the int columns Srno and AssetNo; amounts are float.
        ' AssesseeNo and AY are both NOT NULL.
        Sql = "CREATE TABLE [dbo].[CGExemption](" & _
            "[AssesseeNo] [bigint] NOT NULL," & _
            "[AY] [nvarchar](10) NOT NULL," & _
            "[Srno] [int] NULL," & _
            "[AssetNo] [int] NULL," & _
            "[CapitalGain] [float] NULL," & _
            "[Investment] [float] NULL," & _
            "[Exemption] [float] NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Improvement cost and its indexed value are whole-unit numerics, tied to an asset by
        ' AssetNo and to a year by the ImprovementFY text; CostRate is free text.
        Sql = "CREATE TABLE [dbo].[CGImprovement] (" & _
"[AssesseeNo]BIGINT NULL, " & _
        "[AY] NVARCHAR (10) NULL, " & _
        "[AssetNo] INT NULL, " & _
        "[ImprovementFY] NVARCHAR (10) NULL, " & _
        "[ImprovementCost] numeric(18,0) NULL,[ImprovementCostIndex] numeric(18,0)NULL,[CostRate] NVARCHAR (MAX) NULL );"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' InstallmentNo is TINYINT and each gain bucket is numeric(18,0). TotalAmount is an
        ' ordinary stored column, not a computed one, so the database does not derive it from the
        ' buckets.
        Sql = "CREATE TABLE [dbo].[CGInstallmentBreakup] (" & _
            "[AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL, [InstallmentNo] TINYINT NULL, [LTCG10]numeric(18,0) NULL," & _
            " [LTCG20]numeric(18,0) NULL, [STCG10]numeric(18,0) NULL, [STCG30]numeric(18,0) NULL, [STCG] numeric(18,0) NULL, [TotalAmount] numeric(18,0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Section allows only six characters and InvestmentDate is ten characters of text. AssetNo
        ' ties a row to an asset with no foreign key.
        Sql = "CREATE TABLE [dbo].[CGInvestment](" & _
            "[AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL, [AssetNo] INT NULL, [GainInvestedIn] NVARCHAR (MAX) NULL," & _
            " [Section] NVARCHAR (6) NULL, [InvestmentDate] nvarchar (10) NULL, [InvestmentPeriod] NVARCHAR (MAX) NULL, [InvestmentAmount] numeric(18,0) NULL, [ExemptAmount]numeric(18,0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Most amounts are int, MultipalExemptionFlag is Bit, and CGDetailsAnnux is ten characters
        ' of text.
        Sql = "CREATE TABLE [dbo].[CGOther] (" & _
            "[AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL, [us947111A] INT NULL," & _
            " [us947Not111A] INT NULL, [LTCG10] INT NULL, [BuyBackShare] INT NULL," & _
            " [LandAcquired] INT NULL, [InvestmentFlag] INT NULL, [ExemptAgriculture] INT NULL, [MultipalExemptionFlag] Bit NULL,[CGDetailsAnnux] Nvarchar(10) NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Seven flag columns, each nvarchar(50) text rather than bit, so any string is accepted.
        Sql = "CREATE TABLE [dbo].[CompanyNatureAndBusiness](" & _
        "[AssesseeNo] [bigint] NULL," & _
        "[AY] [nvarchar](50) NULL," & _
        "[IsPublicSectorCpy] [nvarchar](50) NULL," & _
        "[IsCpyOwnedByRBI] [nvarchar](50) NULL," & _
        "[IsCpyNotLessThan40Per] [nvarchar](50) NULL," & _
        "[IsPublicSectorCpy3] [nvarchar](50) NULL," & _
        "[IsBankingCpy] [nvarchar](50) NULL," & _
        "[IsRandDRegisteredCpy] [nvarchar](50) NULL," & _
        "[isNonBankingFinInst] [nvarchar](50) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AssesseeNo and AY are NOT NULL and TypeOfCapital is nvarchar(max). The gain buckets and
        ' totals round to whole units.
        Sql = "CREATE TABLE [dbo].[CGSetoff](" & _
"[AssesseeNo] [bigint] NOT NULL," & _
"[AY] [nvarchar](50) NOT NULL," & _
"[TypeOfCapital] [nvarchar](max) NULL," & _
"[STCG15] [numeric](18, 0) NULL," & _
"[STCG30] [numeric](18, 0) NULL," & _
"[STCGApp] [numeric](18, 0) NULL," & _
"[LTCG10] [numeric](18, 0) NULL," & _
"[LTCG20] [numeric](18, 0) NULL," & _
"[CGafterSetOff] [numeric](18, 0) NULL," & _
"[Income] [numeric](18, 0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' ChallanID is NUMERIC(18) IDENTITY, a scale-0 decimal that SQL Server accepts as an
        ' identity, and it is the clustered primary key. AY is NVARCHAR(9), ChallanNo seven
        ' characters, ChallanSrNo five and Quarter two; the tax component columns are int. The
        ' closing ') );' ends the constraint and the table together.
        Sql = "CREATE TABLE [dbo].[Challan] (" & _
            "[ChallanID] NUMERIC (18) IDENTITY (1, 1) NOT NULL, " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (9) NULL, " & _
            "[ChallanNo] NVARCHAR (7) NULL, " & _
            "[ChallanDate] NVARCHAR (10) NULL, " & _
            "[InstallmentNo] NVARCHAR (10) NULL, " & _
            "[TaxApplicable] INT NULL, [TypeOfPayment] NVARCHAR (20) NULL, [IncomeTax] INT NULL, " & _
            "[Surcharge] INT NULL, " & _
            "[Interest] INT NULL, " & _
            "[Penalty] INT NULL, " & _
            "[Other] INT NULL, " & _
            "[Total] INT NULL, " & _
            "[ChqNo] NVARCHAR (10) NULL, " & _
            "[ChqDate] NVARCHAR (10) NULL, " & _
            "[DrawnOnBank] NVARCHAR (50) NULL, " & _
            "[DateOfPayment] NVARCHAR (10) NULL, " & _
            "[BankName] NVARCHAR (500) NULL, " & _
            "[BSRCode] NVARCHAR (7) NULL, " & _
            "[ChallanSrNo] NVARCHAR (5) NULL, " & _
            "[EducationCess] INT NULL, " & _
            "[TypeOfTDS] INT NULL, " & _
            "[Quarter] NVARCHAR (2) NULL, " & _
            "[SectionCode] NVARCHAR (6) NULL, [BankBranchName] NVARCHAR (500) NULL, [FillFromComputation] INT NULL, " & _
            "[TDSChallanTotal] INT NULL, " & _
            "[TransferVoucherNo] NVARCHAR (50) NULL, [DepositedByBookEntry] NVARCHAR (50) NULL, [Fees] numeric(18,0) NULL, [City]NVARCHAR (50) NULL,[AssesseeName] Nvarchar(250) Null," & _
            "CONSTRAINT [PK_Challan] PRIMARY KEY CLUSTERED ([ChallanID] ASC) );"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' AssesseeNo and AY are NOT NULL. Each row pairs an income source text with its current
        ' income, the three loss set-offs and the resulting amount, all rounded to whole units.
        Sql = "CREATE TABLE [dbo].[CurrSetOff] ( " & _
            "[AssesseeNo] BIGINT NOT NULL, " & _
            "[AY] NVARCHAR (10) NOT NULL, " & _
            "[SourceOfIncome] NVARCHAR (MAX) NULL, " & _
            "[IncomeOfCurIncome] numeric(18,0) NULL, " & _
            "[HPLossSetOff] numeric(18,0) NULL, " & _
            "[BussLoss] numeric(18,0) NULL, " & _
            "[OSLOss] numeric(18,0) NULL, " & _
            "[CurrYearIncome] numeric(18,0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Description holds only five characters, and col1 and col2 are nvarchar(MAX), giving a
        ' small generic table of one short tag and two values.
        Sql = "CREATE TABLE [dbo].[Customize] ( " & _
            "[Description] NVARCHAR (5) NULL, [col1] NVARCHAR (MAX) NULL, [col2] NVARCHAR (MAX) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Three NOT NULL text columns of ten characters each. This method creates the table but
        ' inserts no row, so it starts empty.
        Sql = "CREATE TABLE [dbo].[DatabaseVersion](" & _
        "[Version] [nvarchar](10) NOT NULL," & _
        "[Major] [nvarchar](10) NOT NULL," & _
        "[Minor] [nvarchar](10) NOT NULL)"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' [SecUnderDividendDlrd][nvarchar] parses without a space between the name and the type.
        ' Rates are text while amounts are float.
        Sql = "CREATE TABLE [dbo].[DDTDetails](" & _
        "[AssesseeNo] [BIGINT] NULL," & _
        "[AY] [nvarchar](50) NULL," & _
        "[SecUnderDividendDlrd][nvarchar](50) NULL," & _
        "[DeclarationDate] [nvarchar](50) NULL," & _
        "[RateType] [nvarchar](50) NULL," & _
        "[InterimRate] [nvarchar](50) NULL," & _
        "[FinalRate] [nvarchar](50) NULL," & _
        "[Dividend_Amt] [float] NULL," & _
        "[AdditionalTax] [float] NULL," & _
        "[SC] [float] NULL," & _
        "[EduCess] [float] NULL," & _
        "[TotalTaxpayable] [float] NULL," & _
        "[InterestPayable] [float] NULL," & _
        "[Additional_TaxPlusInt] [float] NULL)"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Payment rows with Amount as float, whereas BBSPDetails stores its Amount as text.
        Sql = "CREATE TABLE [dbo].[DDTPDetails](" & _
        "[AssesseeNo] [BIGINT] NULL," & _
        "[AY] [nvarchar](50) NULL," & _
        "[SrNo][nvarchar](50) NULL," & _
        "[PaymentType] [nvarchar](50) NULL," & _
        "[BankName] [nvarchar](500) NULL," & _
         "[BranchName] [nvarchar](50) NULL," & _
        "[BSRCode] [nvarchar](50) NULL," & _
        "[DepositDate] [nvarchar](50) NULL," & _
        "[ChallanSrNo] [nvarchar](50) NULL," & _
        "[Amount] [float] NULL)"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' DeductionFlag is REAL, a four-byte floating type. Deduction and strDeduction are both
        ' nvarchar(MAX), and the amounts round to whole units.
        Sql = "CREATE TABLE [dbo].[Deduction] ( " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (10) NULL, " & _
            "[Deduction] NVARCHAR (MAX) NULL, " & _
            "[strDeduction] NVARCHAR (MAX) NULL, " & _
            "[DedGrossAmt] numeric(18,0) NULL, " & _
            "[DeductibleAmt] numeric(18,0) NULL, " & _
            "[DedOtherInfo] NVARCHAR (Max) NULL," & _
            " [DeductionFlag] REAL NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Tabs inside the string are whitespace to SQL Server. PK_DeductionSec351 must not clash
        ' with any other dbo object. The ON [PRIMARY] after the WITH options places the clustered
        ' index, and with it the table data, in that filegroup.
        Sql = "CREATE TABLE [dbo].[DeductionSec35](" & _
                        "[ID] [bigint] IDENTITY(1,1) NOT NULL,[AssesseeNo] [bigint] NULL,[AY] [nvarchar](50) NULL,[SectionName] [nvarchar](50) NULL," & _
                        "	[AmtDebited] [float] NULL,	[AmtAllowable] [float] NULL,[ExcessAmount] [float] NULL,[BussSrNo] [bigint] NULL, CONSTRAINT [PK_DeductionSec351] PRIMARY KEY CLUSTERED " & _
                        "([ID] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]); "

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' AutoSetOffLoss and AutoSetOffBF are bit switches stored per assessee-year; the three
        ' loss and expenditure columns are whole-unit amounts.
        Sql = "CREATE TABLE [dbo].[DeductionOtherDetails] ( " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (10) NULL, " & _
            "[AutoSetOffLoss] BIT NULL," & _
            " [AutoSetOffBF] BIT NULL, [DepLoss] numeric(18,0) NULL, " & _
            "[CapitalExpenditure] numeric(18,0) NULL, " & _
            "[BusLoss] numeric(18,0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' AssesseeNo is NOT NULL. Every descriptive column is bounded, from 50 characters for
        ' NatureOfActivity and ApprovalNo up to 250 for ProjectName.
        Sql = "CREATE TABLE [dbo].[DetailsOfProject](" & _
        "[AssesseeNo] [BIGINT] NOT NULL," & _
        "[AY] [nvarchar](10) NULL," & _
        "[ProjectName] [nvarchar](250) NULL," & _
        "[NatureOfActivity] [nvarchar](50) NULL," & _
        "[Classification] [nvarchar](100) NULL," & _
        "[ApprovalNo] [nvarchar](50) NULL," & _
        "[ApprovingAuthority] [nvarchar](100) NULL," & _
        "[SecExemption] [nvarchar](100) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' ForPeriod and Remark are NOT NULL while AssesseeNo is nullable, so an insert that leaves
        ' Remark NULL fails even if every other column is set.
        Sql = "CREATE TABLE [dbo].[Documents_Awaited] (" & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[DocumentAwaited] NVARCHAR (50) NULL, " & _
            "[ForPeriod] NVARCHAR (10) NOT NULL, " & _
            "[Remark] NVARCHAR (MAX) NOT NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AssesseeNo is int here rather than bigint, so it holds at most 2,147,483,647. [Donation]
        ' is numeric(18,0), while strDonation holds text.
        Sql = "CREATE TABLE [dbo].[Donation](" & _
        "[AssesseeNo] [int] NOT NULL," & _
            "[AY] [nvarchar](10) NOT NULL," & _
            "[Donation] [numeric](18, 0) NULL," & _
            "[strDonation] [nvarchar](max) NULL," & _
            "[DonationAmt] [numeric](18, 0) NULL," & _
            "[DonationQulifyAmt] [numeric](18, 0) NULL," & _
            "[DonationDeductibleAmt] [numeric](18, 0) NULL," & _
            "[Address1] [nvarchar](max) NULL," & _
            "[City] [nvarchar](max) NULL," & _
            "[State] [nvarchar](max) NULL," & _
            "[PinCode] [nvarchar](10) NULL," & _
            "[PAN] [nvarchar](50) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Both key columns are NOT NULL, and the five category amounts are whole-unit numerics.
        Sql = "CREATE TABLE [dbo].[Deduction80IA](" & _
        "[AssesseeNo] [bigint] NOT NULL," & _
        "[AY] [nvarchar](50) NOT NULL," & _
        "[AmtInfraStructure] [numeric](18, 0) NULL," & _
        "[AmtTelecommunication] [numeric](18, 0) NULL," & _
        "[AmtSEZ] [numeric](18, 0) NULL," & _
        "[AmtPower] [numeric](18, 0) NULL," & _
        "[AmtRevivalOfPower] [numeric](18, 0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Fifteen columns, thirteen of them whole-unit amounts; the statement ends without a
        ' semicolon, which is valid for a single CREATE.
        Sql = "CREATE TABLE [dbo].[Deduction80IB](" & _
                "[AssesseeNo] [bigint] NOT NULL," & _
                "[AY] [nvarchar](50) NOT NULL," & _
                "[AmtSmallCaseIndst] [numeric](18, 0) NULL," & _
                "[AmtJammuKashmir] [numeric](18, 0) NULL," & _
                "[AmtBackwordState] [numeric](18, 0) NULL," & _
                "[AmtBackwordDistrict] [numeric](18, 0) NULL," & _
                "[AmtMultiplexTheater] [numeric](18, 0) NULL," & _
                "[AmtConvention] [numeric](18, 0) NULL," & _
                "[AmtScientificResearch] [numeric](18, 0) NULL," & _
                "[AmtMineralOil] [numeric](18, 0) NULL," & _
                "[AmtHouseProjects] [numeric](18, 0) NULL," & _
                "[AmtChainFacility] [numeric](18, 0) NULL," & _
                "[AmtPackaging] [numeric](18, 0) NULL," & _
                "[AmtTransportation] [numeric](18, 0) NULL," & _
                "[AmtRuralHospital] [numeric](18, 0) NULL)"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' NUll and Nvarchar show that keywords and type names are case-insensitive. SrNo is int
        ' and Particulars is nvarchar(Max).
        Sql = "CREATE TABLE [dbo].[DeductionSec80IC](" & _
        "[AssesseeNo] [bigint] NOT NULL," & _
        "[AY] [nvarchar](50) NOT NULL," & _
        "[DeductionAmt] [numeric](18, 0) NULL,[SrNo] int NUll,[Particulars] Nvarchar(Max) NULL); "


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Holds a description, a file name and an extension of up to 20 characters as text; no
        ' column holds file content.
        Sql = "CREATE TABLE [dbo].[FileManager](" & _
                "[AssesseeNo] [bigInt] NULL," & _
                "[AY] [nvarchar](10) NULL," & _
                "[Description] [nvarchar](max) NULL," & _
                "[FileName] [nvarchar](max) NULL," & _
                "[Extension] [nvarchar](20) NULL)"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' EnclosureDes allows 250 characters. EncloserRow is ten characters of text, so it sorts
        ' as a string.
        Sql = "CREATE TABLE [dbo].[Enclosure](" & _
"[AssesseeNo] [bigInt] NULL," & _
"[AY] [nvarchar](10) NULL," & _
"[EnclosureDes] [nvarchar](250) NULL," & _
"[EncloserRow] [nvarchar](10) NULL)"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Quantity columns are whole-unit numerics. ItemName and UnitOfMeasure are limited to 50
        ' characters.
        Sql = "CREATE TABLE [dbo].[Form3CDFinishedProducts] (" & _
            "[AssesseeNo]BIGINT NULL,[AY] NVARCHAR (50) NULL, [ItemName]NVARCHAR (50) NULL, [OpeningStock] numeric(18,0) NULL, " & _
            "[PurchasePreviousYr] numeric(18,0) NULL, [QuanMfgPreviousYr]numeric(18,0) NULL, [SalesPreviousYr] numeric(18,0) NULL, [ClosingStock] numeric(18,0) NULL, [ShortageOrExcess] numeric(18,0) NULL, [UnitOfMeasure] NVARCHAR (50) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' The same layout as Form3CDFinishedProducts without the manufactured-quantity column,
        ' written in one string.
        Sql = "CREATE TABLE [dbo].[Form3CDGoodsTraded] ([AssesseeNo] BIGINT NULL, [AY] NVARCHAR (50) NULL,[ItemName]NVARCHAR (50) NULL, [OpeningStock] numeric(18,0) NULL, [PurchasePreviousYr] numeric(18,0) NULL, [SalesPreviousYr] numeric(18,0) NULL, [ClosingStock] numeric(18,0) NULL, [ShortageOrExcess] numeric(18,0) NULL, [UnitOfMeasure] NVARCHAR (50) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' SrNo is NVARCHAR(1), so a one-character serial fits but '10' makes the insert fail.
        ' AssessmentYear allows nine characters and NatureOfLoss 26. AmountReturned is numeric,
        ' while AmountAssessed is text.
        Sql = "CREATE TABLE [dbo].[Form3CDPara25] (" & _
                "[AssesseeNo] BIGINT NULL," & _
                "[SrNo]NVARCHAR (1) NULL," & _
                "[AssessmentYear] NVARCHAR (9) NULL," & _
                "[NatureOfLoss] NVARCHAR (26) NULL," & _
               " [AmountReturned] numeric(18,0) NULL," & _
                " [AmountAssessed] NVARCHAR (20) NULL," & _
                " [Remarks] NVARCHAR (20) NULL," & _
                " [FormType] NVARCHAR (50) NULL," & _
                " [AY] NVARCHAR (50) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Each row holds one person, a nature of payment of up to 50 characters and a whole-unit
        ' amount.
        Sql = "CREATE TABLE [dbo].[Form3CDPayment]" & _
            " ( [AssesseeNo] BIGINT NULL, [AY] NVARCHAR (50) NULL, [PersonName] NVARCHAR (50) NULL, " & _
            "[NatureOfPayment] NVARCHAR (50) NULL," & _
            " [Amount] numeric(18,0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' PercentYield is numeric(18,0), so a yield of 97.6 is stored as 98.
        Sql = "CREATE TABLE [dbo].[Form3CDRawMaterials] (" & _
            " [AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (50) NULL,[ItemName] NVARCHAR (50) NULL, " & _
            "[OpeningStock] numeric(18,0) NULL, " & _
            "[PurchasePreviousYr] numeric(18,0) NULL, " & _
            "[ConsumptionPreviousYr] numeric(18,0) NULL," & _
            " [SalesPreviousYr] numeric(18,0) NULL, " & _
            "[ClosingStock] numeric(18,0) NULL, " & _
            "[FinishedProdYield] numeric(18,0) NULL, " & _
            "[PercentYield] numeric(18,0) NULL, [ShortageOrExcess] numeric(18,0) NULL," & _
            " [UnitOfMeasure] NVARCHAR (50) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Uses FY rather than AY. Text columns range from 100 characters up to nvarchar(MAX), and
        ' SignedDate and ProvisionDate are text.
        Sql = "CREATE TABLE [dbo].[FormAuditReportMaster] (" & _
        "[AssesseeNo] BIGINT NULL," & _
                " [FY] NVARCHAR (10) NULL," & _
                " [GroupOrNot] NVARCHAR (100) NULL," & _
                " [ExaminedYear] NVARCHAR (100) NULL," & _
                " [AccountType] NVARCHAR (100) NULL," & _
                " [AssesseeName] NVARCHAR (100) NULL," & _
                " [PAN] NVARCHAR (100) NULL," & _
                " [Address] NVARCHAR (MAX) NULL," & _
                " [HeadOfficeLocation] NVARCHAR (MAX) NULL," & _
                " [NoOfBranches] NVARCHAR (100) NULL," & _
                " [Remark] NVARCHAR (MAX) NULL," & _
                " [Point3aCii2] NVARCHAR (MAX) NULL," & _
                " [Place] NVARCHAR (MAX) NULL," & _
                " [SignedDate] NVARCHAR (100) NULL," & _
                " [SignName] NVARCHAR (100) NULL," & _
                " [SignAddress] NVARCHAR (250) NULL," & _
                " [MembershipNo] NVARCHAR (100) NULL," & _
                " [GroupOrNot2] NVARCHAR (100) NULL," & _
                " [ConductedByName] NVARCHAR (MAX) NULL," & _
                " [Provision1] NVARCHAR (MAX) NULL," & _
                " [ProvisionDate] NVARCHAR (100) NULL," & _
                " [AuditAccountType] NVARCHAR (100) NULL," & _
                " [Status] NVARCHAR (100) NULL," & _
                " [NegativeList] NVARCHAR (MAX) NULL," & _
                " [FirmRegNo] NVARCHAR (MAX) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' CertificateNo allows ten characters here and in Form16Annexure2Details but 50 in the
        ' other Form16 tables. [ReceiptNo0f24G] must be queried with exactly that spelling.
        Sql = "CREATE TABLE [dbo].[Form16Annexure1Details]" & _
                "([AssesseeNo] [bigint] NULL," & _
                "[AY] [nvarchar](10) NULL," & _
                "[TaxDeposited] [float] NULL," & _
                "[ReceiptNo0f24G] [nvarchar](10) NULL," & _
                "[DDOSeqNo] [nvarchar](10) NULL," & _
                "[TaxDepositedDate] [nvarchar](10) NULL," & _
                "[CertificateNo] [nvarchar](10) NULL)"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' BookingStatus and FormType are ten characters and DeducteePAN is 50; TaxDeposited is
        ' float.
        Sql = "CREATE TABLE [dbo].[Form16Annexure2Details]" & _
            "([AssesseeNo] [bigint] NULL," & _
            "[AY] [nvarchar](10) NULL," & _
                "[TaxDeposited] [float] NULL," & _
                "[BankBranchBSRCode] [nvarchar](10) NULL," & _
                "[ChallanSrNo] [nvarchar](10) NULL," & _
                "[TaxDepositedDate] [nvarchar](10) NULL," & _
                "[BookingStatus] [nvarchar](10) NULL," & _
                "[CertificateNo] [nvarchar](10) NULL," & _
                "[FormType] [nvarchar](10) NULL," & _
                "[DeducteePAN] [nvarchar](50) NULL)"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Gross, qualifying and deductible amounts are float; SectionID is text, and AY allows 50
        ' characters.
        Sql = "CREATE TABLE [dbo].[Form16ChapVIADetails]" & _
            "([AssesseeNo] [bigint] NULL," & _
                "[AY] [nvarchar](50) NULL," & _
                "[FormType] [nvarchar](50) NULL," & _
                "[DeducteePAN] [nvarchar](50) NULL," & _
                "[CertificateNo] [nvarchar](50) NULL," & _
                "[Description] [nvarchar](max) NULL," & _
                "[SectionID] [nvarchar](50) NULL," & _
                "[GrossAmount] [float] NULL," & _
                "[QualifyingAmt] [float] NULL," & _
                "[DeductibleAmt] [float] NULL)"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Description-and-amount lines, identified by FormType, CertificateNo and DeducteePAN text
        ' alongside assessee and year.
        Sql = "CREATE TABLE [dbo].[Form16Deduction10Details]" & _
          "([AssesseeNo] [bigint] NULL," & _
          "[AY] [nvarchar](10) NULL," & _
              "[FormType] [nvarchar](50) NULL," & _
              "[CertificateNo] [nvarchar](50) NULL," & _
              "[DeducteePAN] [nvarchar](50) NULL," & _
              "[Description] [nvarchar](max) NULL," & _
              "[Amount] [float] NULL)"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Same identifying columns as Form16Deduction10Details, plus SectionID text and a float
        ' GrossAmount.
        Sql = "CREATE TABLE [dbo].[Form16InvestmentDetails]" & _
          "([AssesseeNo] [bigint] NULL," & _
          "[AY] [nvarchar](10) NULL," & _
              "[FormType] [nvarchar](50) NULL," & _
              "[DeducteePAN] [nvarchar](50) NULL," & _
              "[CertificateNo] [nvarchar](50) NULL," & _
              "[Description] [nvarchar](max) NULL," & _
              "[SectionID] [nvarchar](50) NULL," & _
              "[GrossAmount] [float] NULL)"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Same layout as Form16Deduction10Details, except that AY allows 50 characters.
        Sql = "CREATE TABLE [dbo].[Form16OtherIncomeDetails]" & _
          "([AssesseeNo] [bigint] NULL," & _
          "[AY] [nvarchar](50) NULL," & _
              "[FormType] [nvarchar](50) NULL," & _
              "[DeducteePAN] [nvarchar](50) NULL," & _
              "[CertificateNo] [nvarchar](50) NULL," & _
              "[Description] [nvarchar](max) NULL," & _
              "[Amount] [float] NULL)"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Holds four numbered sets of AmtPaid, TaxAmtDeducted, TaxAmtDeposited and ReceiptNo
        ' columns (1 to 4) within one row, so a fifth set has no place without a schema change.
        ' [LastUudatedOn] is text and keeps that spelling.
        Sql = "CREATE TABLE [dbo].[Form16GeneralInfo ]" & _
          "([AssesseeNo] [bigint] NULL," & _
          "[AY] [nvarchar](10) NULL," & _
              "[DeductorName] [nvarchar](max) NULL," & _
              "[DeductorAddress] [nvarchar](max) NULL," & _
              "[DeductorPAN] [nvarchar](50) NULL," & _
              "[DeductorTAN] [nvarchar](50) NULL," & _
              "[CITName] [nvarchar](max) NULL," & _
              "[CITCity] [nvarchar](50) NULL," & _
              "[CITPin] [nvarchar](50) NULL," & _
              "[PeriodFrom] [nvarchar](50) NULL," & _
              "[PeriodTo] [nvarchar](50) NULL," & _
              "[DeducteeName] [nvarchar](max) NULL," & _
              "[DeducteePAN] [nvarchar](50) NULL," & _
              "[DeducteeAddress] [nvarchar](max) NULL," & _
              "[Designation] [nvarchar](100) NULL," & _
              "[AmtPaid1] [float] NULL," & _
              "[AmtPaid2] [float] NULL," & _
              "[AmtPaid3] [float] NULL," & _
              "[AmtPaid4] [float] NULL," & _
              "[TaxAmtDeducted1] [float] NULL," & _
              "[TaxAmtDeducted2] [float] NULL," & _
              "[TaxAmtDeducted3] [float] NULL," & _
              "[TaxAmtDeducted4] [float] NULL," & _
              "[TaxAmtDeposited1] [float] NULL," & _
              "[TaxAmtDeposited2] [float] NULL," & _
              "[TaxAmtDeposited3] [float] NULL," & _
              "[TaxAmtDeposited4] [float] NULL," & _
              "[ReceiptNo1] [nvarchar](50) NULL," & _
              "[ReceiptNo2] [nvarchar](50) NULL," & _
              "[ReceiptNo3] [nvarchar](50) NULL," & _
              "[ReceiptNo4] [nvarchar](50) NULL," & _
              "[TotalTDSDeposited] [float] NULL," & _
              "[AmtToWord] [nvarchar](max) NULL," & _
              "[TotalTDSDeducted] [float] NULL," & _
              "[AuthorizePerson] [nvarchar](200) NULL," & _
              "[AuthorizePersonFatherName] [nvarchar](200) NULL," & _
              "[AuthorizePersonDesignation] [nvarchar](150) NULL," & _
              "[UserNote] [nvarchar](300) NULL," & _
              "[LastUudatedOn] [nvarchar](50) NULL," & _
              "[FormType] [nvarchar](50) NULL," & _
              "[CertificateNo] [nvarchar](50) NULL)"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' One row of float totals per certificate, identified by FormType, CertificateNo and
        ' EmployeePAN text; nothing makes that combination unique.
        Sql = "CREATE TABLE [dbo].[Form16PartB]" & _
        "([AssesseeNo] [bigint] NULL," & _
        "[AY] [nvarchar](10) NULL," & _
            "[FormType] [nvarchar](50) NULL," & _
            "[CertificateNo] [nvarchar](50) NULL," & _
            "[EmployeePAN] [nvarchar](50) NULL," & _
            "[SalaryA] [float] NULL," & _
            "[SalaryB] [float] NULL," & _
            "[SalaryC] [float] NULL," & _
            "[TotalGrossSalary] [float] NULL," & _
            "[Deduction10] [float] NULL," & _
            "[SalaryAfterDeduction10] [float] NULL," & _
            "[EntertainmentAllowance] [float] NULL," & _
            "[ProfTax] [float] NULL," & _
            "[Total16Deduction] [float] NULL," & _
            "[IncomeChargeableToSalary] [float] NULL," & _
            "[TotalOtherIncome] [float] NULL," & _
            "[GrossTotalIncome] [float] NULL," & _
            "[Gross80CCE] [float] NULL," & _
            "[Deductible80CCE] [float] NULL," & _
            "[OtherChapVIA] [float] NULL," & _
            "[AggregateChapVIADeduction] [float] NULL," & _
            "[TotalIncome] [float] NULL," & _
            "[TaxOnTotalIncome] [float] NULL," & _
            "[EduCess] [float] NULL," & _
            "[TaxPayable] [float] NULL," & _
            "[Relief89] [float] NULL," & _
            "[BalanceTaxPayable] [float] NULL," & _
            "[FormPlace] [nvarchar](50) NULL," & _
            "[FormDate] [nvarchar](50) NULL," & _
            "[PreviousEmployerTaxableSal] [float] NULL," & _
            "[TotalSal] [float] NULL," & _
            "[Rebate87A] [float] NULL," & _
            "[TaxAfterRebate] [float] NULL," & _
            "[Surcharge] [float] NULL," & _
            "[TDSCurrEmployer] [float] NULL," & _
            "[TDSPrevEmployer] [float] NULL," & _
            "[TotalTDS] [float] NULL," & _
            "[BalanceRefund] [float] NULL)"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Holding name, address, PAN and location columns, each up to 250 characters except PAN,
        ' plus ShareHeld and DIN as text.
        Sql = "CREATE TABLE [dbo].[HoldingStatus] ( " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (10) NULL, " & _
            "[HoldingName] NVARCHAR (250) NULL, [HoldingAdd] NVARCHAR (250) NULL, [PAN] NVARCHAR (50) NULL, [City] NVARCHAR (250) NULL, [State] NVARCHAR (250) NULL, [Pin] NVARCHAR (250) NULL, [ShareHeld] NVARCHAR (250) NULL, [DIN] NVARCHAR (250) NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing
        ' Each row holds a left entry and a right entry side by side (particular id, particular
        ' text, detail and amount), keyed by FY. AccountStatusHorz is TINYINT.
        Sql = "CREATE TABLE [dbo].[HorizontalAccount] ( " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[FY] NVARCHAR (20) NULL, " & _
            "[AccountID] INT NULL, " & _
            "[LParticularID] INT NULL, " & _
            "[LParticular] NVARCHAR (100) NULL, " & _
            "[LDetail]NVARCHAR (50) NULL, " & _
            "[LAmt] numeric(18,0) NULL, " & _
            "[RParticularID] INT NULL, [RParticular] NVARCHAR (100) NULL, [RDetail]NVARCHAR (50) NULL, [RAmt] numeric(18,0) NULL, [AccountStatusHorz] TINYINT NULL, [BusinessName] NVARCHAR (50) NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' SharePercent is text of up to ten characters, so a value such as '33.33' is stored
        ' exactly as written. HPNo ties the co-owner to a property number.
        Sql = "CREATE TABLE [dbo].[HPCownerDetails] ( " & _
            "[AssesseeNo] BIGINT NULL," & _
            "[AY]NVARCHAR (50) NULL, " & _
            "[HPNo] INT NULL, " & _
            "[NameOfCowner] NVARCHAR (100) NULL, " & _
            "[PANOfCowner] NVARCHAR (50) NULL, " & _
            "[SharePercent] nvarchar (10) NULL, " & _
            "[AadharOfCowner] nvarchar (50) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' NoProperty and NoUnits are TINYINT (0 to 255); the rent and share amounts round to whole
        ' units.
        Sql = "CREATE TABLE [dbo].[HPOtherDetail] ( " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (10) NULL," & _
            "[NoProperty] TINYINT NULL, " & _
            "[NoUnits] TINYINT NULL, " & _
            "[UnrealisedRent] numeric(18,0) NULL, " & _
            "[ArrearsRent] numeric(18,0) NULL, " & _
            "[HPShareFromAOP] numeric(18,0) NULL, " & _
            "[HPShareFromAOPDesc] NVARCHAR (100) NULL, " & _
            "[HPTDS] numeric(18,0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AssesseeNo and AY are NOT NULL, and AY allows 20 characters here.
        Sql = "CREATE TABLE [dbo].[HPTenantDetails](" & _
        "[AssesseeNo] [bigint] NOT NULL," & _
        "[AY] [nvarchar](20) NOT NULL," & _
        "[HPNo] [int] NULL," & _
        "[NameOfTenant] [nvarchar](max) NULL," & _
        "[PANOfTenant] [nvarchar](50) NULL)"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Every amount, percentage and date is NVARCHAR text, and AY is NVARCHAR(MAX). SQL
        ' arithmetic on these columns needs an explicit CAST, and text ordering puts '900' after
        ' '1000'.
        Sql = "CREATE TABLE [dbo].[HPStandard] ( " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (MAX) NULL, " & _
            "[PropertyType] NVARCHAR (50) NULL, " & _
            "[Address] NVARCHAR (60) NULL, " & _
            "[City] NVARCHAR (60) NULL, " & _
            "[State] NVARCHAR (60) NULL, " & _
            "[Pin] NVARCHAR (60) NULL, " & _
            "[PercentLetOut] NVARCHAR (MAX) NULL, " & _
            "[PercentSO] NVARCHAR (MAX) NULL, " & _
            "[PercentBuss] NVARCHAR (MAX) NULL, " & _
            "[AnnualLatableValue] NVARCHAR (50) NULL, " & _
            "[RentReceived] NVARCHAR (50) NULL, " & _
            "[MunicipalTax] NVARCHAR (50) NULL, " & _
            "[NetAnnualValue] NVARCHAR (50) NULL, " & _
            "[OtherDeduction] NVARCHAR (40) NULL, " & _
            "[OtherDeductionAmount] NVARCHAR (50) NULL, " & _
            "[Interest] NVARCHAR (50) NULL, " & _
            "[CapBorrowedDuring] NVARCHAR (50) NULL, " & _
            "[PreConstInt] NVARCHAR (50) NULL, " & _
            "[CapitalBorrowed] NVARCHAR (50) NULL, " & _
            "[IntRate] NVARCHAR (MAX) NULL, " & _
            "[BorrowingDate] NVARCHAR (50) NULL, " & _
            "[RepayDate] NVARCHAR (50) NULL, " & _
            "[TenantName] NVARCHAR (50) NULL, " & _
            "[TenantPAN] NVARCHAR (50) NULL, " & _
            "[IsPropertyCoOwned] NVARCHAR (50) NULL, " & _
            "[YourPercentage] NVARCHAR (50) NULL, " & _
            "[Deduction80EEApplicable] NVARCHAR (50) NULL, " & _
            "[Deduction80EEAmount] NVARCHAR (50) NULL, " & _
            "[AnnualValue24] NVARCHAR (50) NULL, " & _
            "[HPInc] NVARCHAR (50) NULL,[InhandHPInc] NVARCHAR (50) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Five int columns named for income heads, plus assessee and year; no constraint restricts
        ' their values.
        Sql = "CREATE TABLE [dbo].[IncomeHeads] ( " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (10) NULL, " & _
            "[Sal] INT NULL, " & _
            "[CG] INT NULL, " & _
            "[HP] INT NULL, " & _
            "[OS] INT NULL, " & _
            "[BP] INT NULL" & _
            ");"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' All four numeric columns are NOT NULL, so each insert must supply Rate, IMonth, IAmount
        ' and Iinterest. Rate is numeric(18,0), so 1.5 would be stored as 2.
        Sql = "CREATE TABLE [dbo].[Interest234ADetails] (" & _
            "[AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL, [Rate] numeric(18,0) NOT NULL, [IMonth] numeric(18,0) NOT NULL, [IAmount] numeric(18,0) NOT NULL, [Iinterest]numeric(18,0) NOT NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' DateFrom and DateTo are NOT NULL text. NoOfMonth is int and the amounts round to whole
        ' units.
        Sql = "CREATE TABLE [dbo].[Interest234A](" & _
        "[AssesseeNo] [bigint] NOT NULL," & _
        "[AY] [nvarchar](10) NOT NULL," & _
        "[Rate] [numeric](18, 0) NOT NULL," & _
        "[DateFrom] [nvarchar](50) NOT NULL," & _
        "[DateTo] [nvarchar](50) NOT NULL," & _
        "[NoOfMonth] [int] NULL," & _
        "[TaxAmount] [numeric](18, 0) NULL," & _
        "[IntrestAmount] [numeric](18, 0) NULL)"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Year is char(10), fixed length: a four-character value comes back padded with six
        ' trailing spaces. SQL comparisons ignore those blanks, but the string read into .NET
        ' keeps them. Month is non-Unicode varchar(20). The column Interest234B shares the table's
        ' name, which SQL Server allows.
        Sql = "CREATE TABLE [dbo].[Interest234B]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NULL,[Month] [varchar](20) NULL,[Year] [char](10) NULL,[BalTaxPayable] [numeric](18, 0) NULL,[Interest234B] [numeric](18, 0) NULL,[Interest] [numeric](18, 0) NULL,[BalInterest] [numeric](18, 0) NULL) ON [PRIMARY]"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Stores three variants of each of the 234A, 234B and 234C amounts side by side, suffixed
        ' System, User and Tic. DueDate, ReturnFileOn and DateDetIncome are text.
        Sql = "CREATE TABLE [dbo].[InterestDetails] ([AssesseeNo] BIGINT NOT NULL," & _
            "[AY] NVARCHAR (10) NOT NULL, [Int234ASystem] numeric(18,0) NULL, [Int234BSystem] numeric(18,0) NULL, [Int234CSystem] numeric(18,0) NULL, [Int234AUser] numeric(18,0) NULL, [Int234BUser] numeric(18,0) NULL, [Int234CUser] numeric(18,0) NULL, " & _
            "[Int234ATic] numeric(18,0) NULL, [Int234BTic] numeric(18,0) NULL, [Int234CTic] numeric(18,0) NULL,[DueDate] nVarchar(50) NULL,[ReturnFileOn] Nvarchar(50) NULL,[DateDetIncome] Nvarchar(50) Null);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Investment is SMALLINT, range -32,768 to 32,767. InvestmentDesc allows 80 characters.
        Sql = "CREATE TABLE [dbo].[Investment80CCE] ( " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (10) NULL, " & _
            "[Investment] SMALLINT NULL, " & _
            "[InvestmentDesc] NVARCHAR (80) NULL, " & _
            "[InvestmentAmt] numeric(18,0) NULL, " & _
            "[InvestmentOthInfo] NVARCHAR (50) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' A key/value store with identity primary key RowId. KeyName is nvarchar(max) with no
        ' unique constraint, so the same key can be inserted twice and a reader sees both rows.
        Sql = "CREATE TABLE [dbo].[ITOptions]([RowId]BIGINT IDENTITY (1, 1) NOT NULL,[KeyName] [nvarchar](max) NULL,[KeyValue] [nvarchar](max) NULL, CONSTRAINT [PK_ITOptions] PRIMARY KEY CLUSTERED ([RowId] ASC))"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Pairs an assessee and year with a computer name. AssesseeNo is NOT NULL and there is no
        ' key, so one assessee can have several rows.
        Sql = "CREATE TABLE [dbo].[ITAssesseeLocking]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NULL,[ComputerName] [nvarchar](250) NULL)"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' A description plus ten nvarchar(max) columns named Col1 to Col10, with assessee and
        ' year.
        Sql = "CREATE TABLE [dbo].[IT_TablePrint]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[Description] [nvarchar](max) NULL," & _
        "[Col1] [nvarchar](max) NULL,[Col2] [nvarchar](max) NULL,[Col3] [nvarchar](max) NULL,[Col4] [nvarchar](max) NULL,[Col5] [nvarchar](max) NULL,[Col6] [nvarchar](max) NULL," & _
        "[Col7] [nvarchar](max) NULL,[Col8] [nvarchar](max) NULL,[Col9] [nvarchar](max) NULL,[Col10] [nvarchar](max) NULL)"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AadharNo is nvarchar(Max) while PAN and DIN allow 50 characters; CountryName allows 200
        ' and ZipCode ten.
        Sql = "CREATE TABLE [dbo].[KeyPersonsDetails] ([AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL, [KeyPersonName] NVARCHAR (50) NULL, [Designation] NVARCHAR (50) NULL, [Address] NVARCHAR (50) NULL, [City] NVARCHAR (50) NULL, [State] NVARCHAR (50) NULL, [Pincode] NVARCHAR (50) NULL,[PAN]NVARCHAR (50) NULL,[DIN] NVARCHAR (50) NULL ,[CountryName] nvarchar(200) NULL,[ZipCode] nvarchar(10)NULL,[AadharNo] nvarchar(Max) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Description (20 characters) plus twenty nvarchar(MAX) columns, col1 to col20, split over
        ' two assignments. The first piece ends with a comma and space after col9, so the +=
        ' continues the list. The due-date seed batch later in the method needs this table to
        ' exist.
        Sql = "CREATE TABLE [dbo].[Master] (" & _
            "[Description] nvarchar (20) NULL, [col1] NVARCHAR (MAX) NULL, [col2] NVARCHAR (MAX) NULL,[col3] NVARCHAR (MAX) NULL, [col4] NVARCHAR (MAX) NULL, [col5] NVARCHAR (MAX) NULL, [col6] NVARCHAR (MAX) NULL, [col7] NVARCHAR (MAX) NULL, [col8] NVARCHAR (MAX) NULL, [col9] NVARCHAR (MAX) NULL, "
        Sql += "[col10] NVARCHAR (MAX) NULL,[col11] NVARCHAR (MAX) NULL,[col12] NVARCHAR (MAX) NULL, [col13] NVARCHAR (MAX) NULL,[col14] NVARCHAR (MAX) NULL,[col15] NVARCHAR (MAX) NULL,[col16] NVARCHAR (MAX) NULL,[col17] NVARCHAR (MAX) NULL,[col18] NVARCHAR (MAX) NULL,[col19] NVARCHAR (MAX) NULL,[col20] NVARCHAR (MAX) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' AssesseeNo and AY are NOT NULL; NonTaxableDesc allows 500 characters and the amount
        ' rounds to whole units.
        Sql = "CREATE TABLE [dbo].[NonTaxableSalary]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[NonTaxableDesc] [nvarchar](500) NULL,[NonTaxableAmt] [numeric](18, 0) NULL)"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' NSCPurchaseDate is datetime here, so it holds a calendar value and rejects strings SQL
        ' Server cannot convert to a date, unlike the text date columns elsewhere. OthIncomeSource
        ' is numeric, while strOthIncomeSource holds text. OthIncOthInfo is preceded by a tab
        ' inside the string.
        Sql = "CREATE TABLE [dbo].[OthIncome](" & _
"[AssesseeNo] [BIGINT] NOT NULL,[AY] [nvarchar](10) NOT NULL,[MinorNo] [int] NULL,[OthIncomeSource] [numeric](18, 0) NULL,[strOthIncomeSource] [nvarchar](max) NULL,[OthIncome] [numeric](18, 0) NULL," & _
"[OthIncExpenses] [numeric](18, 0) NULL,[OthIncExpensesDesc] [nvarchar](max) NULL,[OthIncTaxable] [numeric](18, 0) NULL,[OthIncTDS] [numeric](18, 0) NULL,	[OthIncOthInfo] [nvarchar](max) NULL,[NSCPurchaseDate] [datetime] NULL,[NSCPurchaseAmt] [numeric](18, 0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' ExpenseDescription allows 40 characters; [Amount]numeric parses without a space.
        Sql = "CREATE TABLE [dbo].[OthIncomeCommonExpenses] (" & _
            "[AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL, [ExpenseDescription] NVARCHAR (40) NULL, [Amount]numeric(18,0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Description is NOT NULL while AssesseeNo and AY are nullable. Difference is an ordinary
        ' column, not computed from the two amounts.
        Sql = "CREATE TABLE [dbo].[OthIncomeImmovable]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[Description][nvarchar](500) NOT NULL,[StampDutyPaid] [numeric](18, 0) NULL,[PurchaseConsideration] [numeric](18, 0) NULL,[Difference] [numeric](18, 0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Income is NVARCHAR(15) text, while Dividend115BBDA and BankSavingInt80TTA are
        ' numeric(18,2). MinorPAN allows ten characters.
        Sql = "CREATE TABLE [dbo].[OthPersonIncome] ([AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL, [MinorName] NVARCHAR (60) NULL, [Relation] NVARCHAR (50) NULL, [NatureOfIncome] NVARCHAR (50) NULL, [Income] NVARCHAR (15) NULL,[Dividend115BBDA] numeric(18,2) NULL,[MinorPAN] nvarchar(10) NULL,[BankSavingInt80TTA] numeric(18,2) NULL,[MinorAadhar] NVARCHAR (50) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' StampDuty and PurchaseAmt have neither brackets nor a NULL or NOT NULL clause, so their
        ' nullability follows the session's ANSI default. Names without spaces or reserved words
        ' need no brackets.
        Sql = "CREATE TABLE [dbo].[OthIncOfRelative] ([AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL, [SpouceIncome] numeric(18,0) NULL, [AssetToSpouce] numeric(18,0) NULL, [AssetToSunsWife] numeric(18,0) NULL, [AnonymousDonation] numeric(18,0) NULL,StampDuty numeric(18,0),PurchaseAmt numeric(18,0));"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AuditSection allows 50 characters; AuditDate and AuditFlag are ten characters of text.
        Sql = "CREATE TABLE [dbo].[OtherAuditDetail](" & _
            "[AssesseeNo] [bigint] NULL," & _
            "[AY] [nvarchar](10) NULL," & _
            "[AuditSection] [nvarchar](50) NULL," & _
            "[AuditDate] [nvarchar](10) NULL," & _
            "[AuditFlag] [nvarchar](10) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Section allows 50 characters here, against nvarchar(MAX) for the same column in
        ' ReliefDetails.
        Sql = "CREATE TABLE [dbo].[RebateDetails] (" & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (10) NULL, " & _
            "[Section] NVARCHAR (50) NULL, " & _
            "[Amount] numeric(18,0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Section is NVARCHAR(MAX), so it can hold long text but cannot be an index key column.
        Sql = "CREATE TABLE [dbo].[ReliefDetails] ([AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL, [Section] NVARCHAR (MAX) NULL,[Amount] numeric(18,0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' ID is the identity primary key and Sec is SMALLINT. Col1 to Col3 are numeric, each
        ' paired with a 50-character Und column. AssesseeNo and AY come last in the list.
        Sql = "CREATE TABLE [dbo].[ReportTable] (" & _
            "[ID] BIGINT IDENTITY (1, 1) NOT NULL, " & _
            "[Sec] SMALLINT NULL, " & _
            "[Description] NVARCHAR (MAX) NULL, " & _
            "[Encloser] NVARCHAR (MAX) NULL, " & _
            "[Col1] [numeric](18, 0) NULL, " & _
            "[Und1] NVARCHAR (50) NULL, " & _
            "[Col2] [numeric](18, 0) NULL, " & _
            "[Und2] NVARCHAR (50) NULL, " & _
            "[Col3] [numeric](18, 0) NULL, " & _
            "[Und3] NVARCHAR (50) NULL, " & _
            "[DescUnd] NVARCHAR (50) NULL, " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (10) NULL, " & _
            "CONSTRAINT [PK_ReportTable] PRIMARY KEY CLUSTERED ([ID] ASC));"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' workStatus allows 30 characters; there is no key, so one assessee-year can hold several
        ' rows.
        Sql = "CREATE TABLE [dbo].[ReturnFile] ( [AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL, [workStatus] NVARCHAR (30) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' AssesseeNo is NOT NULL. FilledOn allows ten characters, status 500, and ITR is
        ' nvarchar(Max).
        Sql = "CREATE TABLE [dbo].[ReturnInfo] ([AssesseeNo] BIGINT NOT NULL,[AY] NVARCHAR (10) NULL,[FilledOn] NVARCHAR (10) NULL," & _
        "[ITR] NVARCHAR (Max) NULL,[Type] NVARCHAR (250) NULL,[AckNo] NVARCHAR (250) NULL,[status] NVARCHAR (500) NULL, [ReceiptNo] NVARCHAR (500) NULL, [ReceiptDate] NVARCHAR (250) NULL,[AssesseeLock] [nvarchar](10) NULL,[WithinDueDate] [nvarchar](250) NULL,[Audited] [nvarchar](250) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' ReminderID is an identity primary key. A reminder is tied to an assessee only by the
        ' AssesseeName text. ReminderDate and DaysBeforToRemind are both text, so arithmetic on
        ' them needs conversion.
        Sql = "CREATE TABLE [dbo].[ReminderDetails]([ReminderID] [bigint] IDENTITY(1,1) NOT NULL,[AssesseeName] [nvarchar](max) NULL,[ReminderMessage] [nvarchar](max) NULL,[ReminderDate] [nvarchar](20) NULL,[DaysBeforToRemind] [nvarchar](20) NULL,CONSTRAINT [PK_ReminderDetails] PRIMARY KEY CLUSTERED([ReminderID]Asc))"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing
        ' Holds two free-text nvarchar(MAX) columns per assessee and year, with no key.
        Sql = "CREATE TABLE [dbo].[Remarks] (" & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] nvarchar (10) NULL, " & _
            "[Remarks] NVARCHAR (MAX) NULL, " & _
            "[Notes] NVARCHAR (MAX) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' EmployerId is INT. AssesseeNo is NOT NULL, but AY may be NULL.
        Sql = "CREATE TABLE [dbo].[SalAllow10] (" & _
            "[AssesseeNo] BIGINT NOT NULL, [AY] nvarchar (10) NULL,[EmployerId] INT NULL," & _
            "[AllowDesc] NVARCHAR (MAX) NULL, [AllowAmount] numeric(18,0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Same shape as SalAllow10 plus SalType, so one table can hold several kinds of lines,
        ' told apart by that text.
        Sql = "CREATE TABLE [dbo].[Sal_17desc] (" & _
            "[AssesseeNo] BIGINT NOT NULL, " & _
            "[AY] nvarchar (10) NULL," & _
            "[EmployerId] INT NULL," & _
            "[AllowDesc] NVARCHAR (MAX) NULL, " & _
            "[AllowAmount] numeric(18,0) NULL," & _
            "[SalType] NVARCHAR (50) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' PreviousYear and AssmentYear allow nine characters each; every amount is numeric(18,0).
        Sql = "CREATE TABLE [dbo].[SalArrears] (" & _
                "[AssesseeNo] BIGINT NULL, " & _
                "[AY] NVARCHAR (10) NULL, " & _
                "[EmployerId] INT NULL, " & _
                "[PreviousYear] NVARCHAR (9) NULL, " & _
                "[AssmentYear] NVARCHAR (9) NULL, " & _
                "[TaxableIncome] numeric(18,0) NULL, " & _
                "[Arrears] numeric(18,0) NULL, " & _
                "[ContributionAmount] numeric(18,0) NULL, " & _
                "[TotalIncome] numeric(18,0) NULL, " & _
                "[Rebate]numeric(18,0) NULL, " & _
                "[Relief]numeric(18,0) NULL, " & _
                "[TaxColEAftRebate] numeric(18,0) NULL, " & _
                "[TaxColCAftRebate] numeric(18,0) NULL, " & _
                "[TotalArrears] numeric(18,0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Nearly every amount is NVARCHAR(50) text, while EmployerId is numeric(18,0) and
        ' EmployerName is NVARCHAR(MAX).
        Sql = "CREATE TABLE [dbo].[SalaryForm16] ( " & _
            "[AssesseeNo] BIGINT NULL, [AY]nvarchar (10) NULL, [EmployerName] NVARCHAR (MAX) NULL, [SalaryProvision] NVARCHAR (50) NULL, [ValuePerk] NVARCHAR (50) NULL, [ProfitLieo] NVARCHAR (50) NULL, [TotalSalary] NVARCHAR (50) NULL, [AllowanceExempt] NVARCHAR (50) NULL, [EntertainmentAllow] NVARCHAR (50) NULL, [ProfTax] NVARCHAR (50) NULL, [SalaryIncome] NVARCHAR (50) NULL,[SalFromForm16] NVARCHAR (50) NULL, [Relief89]NVARCHAR (50) NULL,[EmplomentType] NVARCHAR (50) NULL, [EmployerId] numeric(18,0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Employer identification is text; income, deduction and tax figures round to whole units.
        Sql = "CREATE TABLE [dbo].[SalaryTDSDetails] ( " & _
            "[AssesseeNo] BIGINT NULL, [AY] NVARCHAR (50) NULL, [EmployerTAN] NVARCHAR (50) NULL, [UTN] NVARCHAR (50) NULL, " & _
            "[EmployerName] NVARCHAR (MAX) NULL, [Address] NVARCHAR (50) NULL, [City] NVARCHAR (50) NULL, [State] NVARCHAR (50) NULL, " & _
            "[PIN] NVARCHAR (50) NULL, [Income]numeric(18,0) NULL, [ChapterVIADed] numeric(18,0) NULL, [TaxPayable] numeric(18,0) NULL, " & _
            "[TotalTaxDeposited]numeric(18,0) NULL, [TaxPayableOrRefund] numeric(18,0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' CostToEmployer and UsedForYear are NVARCHAR(MAX) text, while the other amounts are
        ' numeric. PT allows ten characters.
        Sql = "CREATE TABLE [dbo].[SalAssetTranPerk] ( " & _
            "[AssesseeNo] BIGINT NULL,[AY] NVARCHAR (50) NULL, [EmployerId] INT NULL, [AssetType] NVARCHAR (MAX) NULL," & _
            " [CostToEmployer] NVARCHAR (MAX) NULL, [UsedForYear] NVARCHAR (MAX) NULL, [NormalWear] numeric(18,0) NULL," & _
            " [WrittenDownValue] numeric(18,0) NULL, [RecoveredAmount]numeric(18,0) NULL, [TaxablePerk] numeric(18,0) NULL, " & _
            "[HireCharges] numeric(18,0) NULL, [PaidByEmp] numeric(18,0) NULL, [PT] nvarchar (10) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' UsedForMonth is an int count; cost, hire and paid amounts round to whole units.
        Sql = "CREATE TABLE [dbo].[SalAssetUsePerk] ( " & _
            "[AssesseeNo] BIGINT NULL, " & _
            "[AY] NVARCHAR (10) NULL,[EmployerId] INT NULL," & _
            "[AssetName] NVARCHAR (MAX) NULL, " & _
            "[CostToEmployer] numeric(18,0) NULL, " & _
            "[UsedForMonth] INT NULL, " & _
            "[HireCharges] numeric(18,0) NULL, " & _
            "[PaidByEmp] numeric(18,0) NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Months is numeric(18,0) rather than int; Remark and SalDetails are NVARCHAR(MAX).
        Sql = "CREATE TABLE [dbo].[SalBasicAllowances] ([AssesseeNo] BIGINT NULL,[AY] NVARCHAR (10) NULL, [EmployerId] INT NULL, [SalDetails] NVARCHAR (MAX) NULL, [Months] numeric(18,0) NULL," & _
            " [SalAmount]numeric(18,0) NULL, [SalTotal] numeric(18,0) NULL, [Exempt] numeric(18,0) NULL, [NetSalary]numeric(18,0) NULL, [Remark] NVARCHAR (MAX) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AssesseeNo and AY are NOT NULL. AverageTaxRate is numeric(18,0), so a rate of 12.4 is
        ' stored as 12.
        Sql = "CREATE TABLE [dbo].[SalCompensation] (" & _
            "[AssesseeNo] BIGINT NOT NULL, [AY] NVARCHAR (10) NOT NULL, [TaxableAY]NVARCHAR (10) NULL, [TaxableIncome] numeric(18,0) NULL," & _
            " [TaxableCompensation] numeric(18,0) NULL, [NetIncome]numeric(18,0) NULL, [IncomeTaxPayable] numeric(18,0) NULL, [Rebate] numeric(18,0) NULL, [TaxAfterRebate] numeric(18,0) NULL, [Surcharge]numeric(18,0) NULL, [EduCess]numeric(18,0) NULL, [TaxPayable] numeric(18,0) NULL, [AverageTaxRate] numeric(18,0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AY is NVARCHAR(4), so labels longer than four characters are rejected. HRAM1, HRAM2,
        ' RentPaidM1 and RentPaidM2 are TINYINT (0 to 255). SalFromForm16, RentedHouse,
        ' StdDedPriority and SalDetailHRAConnected are TINYINT as well.
        Sql = "CREATE TABLE [dbo].[SalDetail] ([AssesseeNo] BIGINT NULL, [AY] NVARCHAR (4) NULL, [SalFromForm16] TINYINT NULL, [EmployerName] NVARCHAR (MAX) NULL," & _
            " [SalGridTotal] numeric(18,0) NULL, [AllowancesExemptUs10]numeric(18,0) NULL, [HRA1] numeric(18,0) NULL, [HRAM1] TINYINT NULL, [SalForHRA1] numeric(18,0) NULL, [HRA2] numeric(18,0) NULL, [HRAM2] TINYINT NULL," & _
            " [SalForHRA2] numeric(18,0) NULL, [RentedHouse]TINYINT NULL, [RentPaid1]numeric(18,0) NULL, [RentPaidM1] TINYINT NULL, [RentPaid2]numeric(18,0) NULL, [RentPaidM2] TINYINT NULL, [ProfTax] numeric(18,0) NULL," & _
            " [StdDedPriority] TINYINT NULL, [SalTDS] numeric(18,0) NULL, [SalDetailHRAConnected] TINYINT NULL, [EmployerCategory] NVARCHAR (50) NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' NoMonth is text while the HRA amounts are numeric(18,0).
        Sql = "CREATE TABLE [dbo].[SalHRA] " & _
        "([AssesseeNo] BIGINT NULL, " & _
                "[AY] NVARCHAR (10) NULL, " & _
                "[EmployerId] INT NULL, " & _
                "[NoMonth] NVARCHAR (50) NULL, " & _
                "[HRAReceived] numeric(18,0) NULL, " & _
                "[SalaryRecived] numeric(18,0) NULL, " & _
                "[RentPaid] numeric(18,0) NULL, " & _
                "[HARPerMonth] numeric(18,0) NULL, " & _
                "[Salary] numeric(18,0) NULL, " & _
                "[ExcessOfRent]numeric(18,0) NULL, " & _
                "[HRAExemption]numeric(18,0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Carries both EmoloyerNo (int) and EmployerId (numeric(18,0)). AssesseeNo and AY are NOT
        ' NULL.
        Sql = "CREATE TABLE [dbo].[SalMain]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[EmoloyerNo] [int] NULL,[EmployerName] nvarchar(MAX) NULL," & _
                "[BasicAndAllo] [numeric](18, 0) NULL,[Perquisite] [numeric](18, 0) NULL,[AllowanceExempt] [numeric](18, 0) NULL,[ProfTax] [numeric](18, 0) NULL," & _
                "[EntAllowances] [numeric](18, 0) NULL,[TotalTaxableSal] [numeric](18, 0) NULL,[RebateRelief] [numeric](18, 0) NULL,[EmployerId] [numeric](18, 0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AccountNumber and BalanceAmount are text, and BankName and JointHoderName are
        ' nvarchar(max).
        Sql = "CREATE TABLE [dbo].[SchBBank]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](50) NULL,[IFSC] [nvarchar](50) NULL,[BankName] [nvarchar](max) NULL," & _
                "[JointHoderName] [nvarchar](max) NULL,[AccountNumber] [nvarchar](50) NULL,[BalanceAmount] [nvarchar](50) NULL)"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AssesseeNo is NOT NULL and Flag is int. Pin allows six characters and PAN ten.
        Sql = "CREATE TABLE [dbo].[ScheduleK]([AssesseeNo] [BIGINT] NOT NULL,[AY] [nvarchar](10) NULL,[Flag] [int] NULL,[FName] [nvarchar](100) NULL,[MName] [nvarchar](100) NULL,[LName] [nvarchar](100) NULL," & _
                "[Address1] [nvarchar](100) NULL,[Address2] [nvarchar](100) NULL,[Address3] [nvarchar](100) NULL,[Address4] [nvarchar](100) NULL,[StateName] [nvarchar](100) NULL," & _
                "[Pin] [nvarchar](6) NULL,[PAN] [nvarchar](10) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' IncomeOutsideIndia, TaxPaid, TaxPayable and TaxRelief are float; TIN allows 20
        ' characters.
        Sql = "CREATE TABLE [dbo].[ScheduleFSI]" & _
        "([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[CountryName] [nvarchar](50) NULL," & _
          "[CountryCode] [nvarchar](50) NULL,[TIN] [nvarchar](20) NULL,[IncomeHead] [nvarchar](50) NULL," & _
          "[IncomeOutsideIndia] [float] NULL,[TaxPaid] [float] NULL,[TaxPayable] [float] NULL,[TaxRelief] [float] NULL,[RelevantArticle] [nvarchar](50) NULL) ON [PRIMARY];"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' OwnerStatus is float, while PeakBalance, InterestAccrued and InterestAmount are text.
        ' Schedule and ItemNumber are text columns that recur across the ScheduleFA tables.
        Sql = "CREATE TABLE [dbo].[ScheduleFAA]" & _
                "([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](50) NULL," & _
                "[NameOfBank] [nvarchar](max) NULL,[AddressOfBank] [nvarchar](max) NULL,[NameInAccount] [nvarchar](max) NULL,[OwnerStatus] [float] NULL," & _
                "[AccountNo] [nvarchar](50) NULL,[AccountDate] [nvarchar](50) NULL,[PeakBalance] [nvarchar](50) NULL,[InterestAccrued] [nvarchar](50) NULL," & _
                "[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' NatureInterest is float; DateSince and the amount columns are text.
        Sql = "CREATE TABLE [dbo].[ScheduleFAB]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](50) NULL," & _
              "[NatureOfEntity] [nvarchar](max) NULL,[NameOfEntity] [nvarchar](max) NULL,[AddressOfEntity] [nvarchar](max) NULL,[NatureInterest] [float] NULL," & _
              "[DateSince] [nvarchar](50) NULL,[TotalInvestment] [nvarchar](50) NULL,[IncomeAccrued] [nvarchar](50) NULL,[NatureOfIncome] [nvarchar](50) NULL," & _
              "[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Ownership and NatureOfIncome are nvarchar(max); acquisition date and amounts are text.
        Sql = "CREATE TABLE [dbo].[ScheduleFAC]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](50) NULL," & _
              "[Ownership] [nvarchar](max) NULL,[DateAquisition] [nvarchar](50) NULL,[TotalInvestment] [nvarchar](50) NULL,[IncomeDerivedFrom] [nvarchar](50) NULL," & _
              "[NatureOfIncome] [nvarchar](max) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' The NatureOfAsset fragment starts with a tab inside the string, which is whitespace; the
        ' remaining columns follow the ScheduleFAC layout.
        Sql = "CREATE TABLE [dbo].[ScheduleFAD]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](50) NULL," & _
            "	[NatureOfAsset] [nvarchar](max) NULL,[Ownership] [nvarchar](50) NULL,[DateAquisition] [nvarchar](50) NULL,[TotalInvestment] [nvarchar](50) NULL," & _
            "[IncomeDerivedFrom] [nvarchar](50) NULL,[NatureOfIncome] [nvarchar](max) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL," & _
            "[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' The institution name and address are nvarchar(max). [PeakBanlance] and [IntitutionName]
        ' are the real column names.
        Sql = "CREATE TABLE [dbo].[ScheduleFAE]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[IntitutionName] [nvarchar](max) NULL,[IntitutionAdd] [nvarchar](max) NULL," & _
            "[AccountHolderName] [nvarchar](max) NULL,[AccountNo] [nvarchar](50) NULL,[PeakBanlance] [nvarchar](50) NULL,[IncomeAccrued] [nvarchar](50) NULL," & _
            "[IncomeAccruedAmt] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' MAx, Max and MAX are the same keyword. Trust, settlor and beneficiary names and
        ' addresses are nvarchar(max).
        Sql = "CREATE TABLE [dbo].[ScheduleFAF]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[CountryName] [nvarchar](max) NULL,[CountryCode] [nvarchar](max) NULL," & _
            "[TrustName] [nvarchar](max) NULL,[TrustAddress] [nvarchar](Max) NULL,[SettlorName] [nvarchar](MAx) NULL,[SettlorAddress] [nvarchar](MAx) NULL," & _
            "[BeneficiaryName] [nvarchar](Max) NULL,[BeneficiaryAdd] [nvarchar](Max) NULL,[DateSince] [nvarchar](50) NULL,[IncomeDerived] [nvarchar](50) NULL," & _
            "[IncomeDerivedAmt] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL,[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' WhetherTaxable is text of up to 50 characters, not a bit.
        Sql = "CREATE TABLE [dbo].[ScheduleFAG]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[PersonName] [nvarchar](max) NULL,[PersonAddress] [nvarchar](max) NULL," & _
            "[IncomeDerived] [nvarchar](max) NULL,[NatureOfIncome] [nvarchar](max) NULL,[WhetherTaxable] [nvarchar](50) NULL,[InterestAmount] [nvarchar](50) NULL," & _
            "[Schedule] [nvarchar](50) NULL,[ItemNumber] [nvarchar](50) NULL) ON [PRIMARY];"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' NoTimes and Expenses are text, so neither sums without conversion.
        Sql = "CREATE TABLE [dbo].[ScheduleFT]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[CountryName] [nvarchar](max) NULL,[NoTimes] [nvarchar](50) NULL,[Expenses] [nvarchar](max) NULL) ON [PRIMARY];"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' IncomeReceived, Amtapportioned, AmtTDS and TDSapportioned are all nvarchar(50) text.
        Sql = "CREATE TABLE [dbo].[Schedule5A]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[IncomeHead] [nvarchar](200) NULL," & _
        "[IncomeReceived] [nvarchar](50) NULL,[Amtapportioned] [nvarchar](50) NULL,[AmtTDS] [nvarchar](50) NULL,[TDSapportioned] [nvarchar](50) NULL) ON [PRIMARY];"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' The largest single CREATE here, built in two parts: this assignment ends with
        ' '[InLieuOfSalary] BIT NULL, ', and the += below adds the remaining columns and the
        ' closing parenthesis, so that trailing comma and space must stay. Most choices are BIT
        ' flags paired with numeric amounts. [DriverProvided] and its type sit in two string
        ' fragments, joined by the leading space of the second.
        Sql = "CREATE TABLE [dbo].[SalPerk] (" & _
        "[AssesseeNo] BIGINT NULL, " & _
        "[AY]NVARCHAR (10) NULL, " & _
        "[EmployerId] INT NULL, " & _
        "[Pension] numeric(18,0) NULL, " & _
        "[MonthlyPension] numeric(18,0) NULL, " & _
        "[PensionGovt]numeric(18,0) NULL," & _
        "[PensionGratuity] numeric(18,0) NULL, " & _
        "[PensionAmt] numeric(18,0) NULL," & _
        "[AccomodationPerk] BIT NULL, " & _
        "[CityPopulation] NVARCHAR (MAX) NULL, [AccoGovtEmp] BIT NULL," & _
        " [AccoOther] BIT NULL, [AccoEmpRemoteArea] BIT NULL, [AccoOwned] BIT NULL," & _
        " [AccoHired] BIT NULL, [AccoInHotel] BIT NULL, [Unfurnished] BIT NULL, " & _
        "[Furnished] BIT NULL, [FurnitureHire]numeric(18,0) NULL, [FurnitureCost]numeric(18,0) NULL, [RentGovt] numeric(18,0) NULL," & _
        " [RentFreeAccoM]numeric(18,0) NULL, [RentChargedbyEyer] numeric(18,0) NULL, [MotorCarPerk] BIT NULL, [MotorCar] BIT NULL, " & _
        "[MotorCycle] BIT NULL, [OwnEmployer] BIT NULL, " & _
        "[OwnEmployee] BIT NULL, [MaintEmployer]BIT NULL, [MaintEmployee]BIT NULL, [BothPourpose] BIT NULL," & _
        " [PrivatePourpose] BIT NULL, [Below16Lit] BIT NULL, [Above16Lit] BIT NULL, [DriverProvided]" & _
        " numeric(18,0) NULL, [ActualMotorExp] numeric(18,0) NULL," & _
        " [DepreciationOnCar] numeric(18,0) NULL, [CarForMonths] numeric(18,0) NULL, " & _
        "[GasPerk] BIT NULL, [GasAmountPaid]numeric(18,0) NULL, [GasMfgCost] numeric(18,0) NULL, " & _
        "[GasAmtByEmployee] numeric(18,0) NULL, [FreeEduPerk] BIT NULL, [EduCost1] numeric(18,0) NULL," & _
        " [EduCost2] numeric(18,0) NULL, [EduCostByEmployee] numeric(18,0) NULL, [ServantsPerk] BIT NULL, [ServantSalEmployer] numeric(18,0) NULL," & _
        " [ServantSalEmployee] numeric(18,0) NULL, [MedicalFacilities] BIT NULL, [ApprovedHospital] numeric(18,0) NULL, [EmployerHospital] numeric(18,0) NULL," & _
        " [OtherHospital]numeric(18,0) NULL, [MedInsu] numeric(18,0) NULL, [AssetUsePerk] BIT NULL, [AssetUseName] NVARCHAR (30) NULL," & _
        " [AssetUseCost] numeric(18,0) NULL, [AssetUseMonths] numeric(18,0) NULL, [AssetUseRent] numeric(18,0) NULL," & _
        " [AssetUseAmtFromEmployee] numeric(18,0) NULL, [GiftPerk] BIT NULL, [GiftPerkAmt]numeric(18,0) NULL, [OtherPerk] BIT NULL," & _
        " [OtherPerkName]NVARCHAR (150) NULL, [OtherPerkAmt] numeric(18,0) NULL, [LeaveSalEncash] BIT NULL, [LeaveSalNonGovt] BIT NULL," & _
        " [LeaveSalGovt] BIT NULL, [RetireLeaveSal] numeric(18,0) NULL, [SalFor10MBefRet1] numeric(18,0) NULL, [ServiceRend]numeric(18,0) NULL," & _
        " [Gratuity] BIT NULL, [GratuityGA1972] BIT NULL, [GratuityGovt] BIT NULL, [GratuityOtherEmp] BIT NULL, [GratuityRec]numeric(18,0) NULL," & _
        " [SalDrawnBefore] numeric(18,0) NULL, [PeriodServiceY] numeric(18,0) NULL, " & _
        "[PeriodServiceM] numeric(18,0) NULL, [VRS] BIT NULL, [VRSAmt] numeric(18,0) NULL," & _
        " [VRSCompletedYrsOfSrv] numeric(18,0) NULL, [VRSAge] numeric(18,0) NULL, [VRSBalMonOfSrv] numeric(18,0) NULL," & _
        " [VRSLastSalary]numeric(18,0) NULL, [InLieuOfSalary] BIT NULL, "
        ' GratuityDate is INT, so it holds a number, not a date string. PT allows ten characters
        ' and MovableAssets is a bit.
        Sql += "[ProfitInLieuOfSalary] NVARCHAR (30) NULL, [ProfitInLieuOfSalaryAmt] numeric(18,0) NULL, [Arrears] BIT NULL, " & _
            "[TotArrears] numeric(18,0) NULL, [ArrearsToGPF] numeric(18,0) NULL, [Compensation] numeric(18,0) NULL, " & _
            "[LeaveDaysPerYear] numeric(18,0) NULL, [LeaveAvailed] numeric(18,0) NULL, " & _
            "[CityPopulationIndex] numeric(18,0) NULL, [ContributionPerkAmt] numeric(18,0) NULL, " & _
            "[OtherPerk2] numeric(18,0) NULL, [GratuityDate] INT NULL, [PT]nvarchar (10) NULL, " & _
            "[PenExempt] numeric(18,0) NULL, [PensionNGovt] numeric(18,0) NULL, [PenCommutedNGovt] numeric(18,0) NULL, [MovableAssets]BIT NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' BankName and BranchName are NVARCHAR(Max), BSRCode and ChallanSrNo ten characters, and
        ' UpdatedSec 20.
        Sql = "CREATE TABLE [dbo].[SATax] (" & _
                "[AssesseeNo] BIGINT NULL, " & _
                "[AY] NVARCHAR (10) NULL, " & _
                "[BankName] NVARCHAR (Max) NULL, " & _
                "[BSRCode] NVARCHAR (10) NULL, " & _
                "[DateOfPayment] NVARCHAR (10) NULL, " & _
                "[ChallanSrNo] NVARCHAR (10) NULL, " & _
                "[Amount] numeric(18,0) NULL, " & _
                "[BranchName] NVARCHAR (Max) NULL,[UpdatedSec] NVARCHAR (20) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' PercentageOfShare is REAL, about seven significant digits. AadharNo and PAN are
        ' 50-character text, and CountryName allows 200.
        Sql = "CREATE TABLE [dbo].[ShareHolderDetails] ([AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL, [ShareHolderName] NVARCHAR (50) NULL, [Address]NVARCHAR (50) NULL, [City] NVARCHAR (50) NULL, [State] NVARCHAR (50) NULL," & _
            "[Pincode]NVARCHAR (50) NULL, [PercentageOfShare] REAL NULL, [PAN] NVARCHAR (50) NULL,[AadharNo] NVARCHAR (50) NULL,[CountryName] nvarchar(200)NULL,[ZipCode] nvarchar(10) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Same holding columns as HoldingStatus without DIN, written as one string.
        Sql = "CREATE TABLE [dbo].[SubsidiaryCompany] ([AssesseeNo] BIGINT NULL, [AY] NVARCHAR (10) NULL, [HoldingName] NVARCHAR (250) NULL, [HoldingAdd] NVARCHAR (250) NULL, [PAN] NVARCHAR (50) NULL, [City] NVARCHAR (250) NULL, [State] NVARCHAR (250) NULL, [Pin] NVARCHAR (250) NULL, [ShareHeld] NVARCHAR (250) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' NoOfShares is INT; the value columns and EmployerId are numeric(18,0).
        Sql = "CREATE TABLE [dbo].[SweatEquityShares] ( " & _
                "[AssesseeNo] BIGINT NULL, [AY] NVARCHAR (50) NULL,[ShareDesc] NVARCHAR (50) NULL, [NoOfShares] INT NULL, [FairMarketValue] numeric(18,0) NULL," & _
                " [AmtRecovered] numeric(18,0) NULL, [PerkValue] numeric(18,0) NULL, [TotalPerkValue]numeric(18,0) NULL,[EmployerId] numeric(18,0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' BusinessName allows 500 characters and SecCode 100. TDSAmt is preceded by a tab inside
        ' the string.
        Sql = "CREATE TABLE [dbo].[SchedulePTI]" & _
          "([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](50) NOT NULL,[BusinessName] [nvarchar](500) NULL," & _
          "[BusinessPAN] [nvarchar](50) NULL,[IncomeHead] [nvarchar](200) NULL,[SecCode] [nvarchar](100) NULL," & _
          "[IncomeAmt] [numeric](18, 0) NULL,	[TDSAmt] [numeric](18, 0) NULL) ON [PRIMARY]"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' The relief amounts are float, and TaxRelevantArticle is nvarchar(max).
        Sql = "CREATE TABLE [dbo].[ScheduleTR]" & _
        "([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[CountryName] [nvarchar](50) NULL,[CountryCode] [nvarchar](50) NULL," & _
        "[TIN] [nvarchar](50) NULL,[TotalTaxPaid] [float] NULL,[TaxReliefClaimed90] [float] NULL,[TaxReliefClaimed91] [float] NULL,[TaxRelevantArticle] [nvarchar](max) NULL) ON [PRIMARY];"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' [Discription] is the real column name; AmountCost is float.
        Sql = "CREATE TABLE [dbo].[ScheduleAL]" & _
"([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[Discription] [nvarchar](max) NULL,[AmountCost] [float] NULL) ON [PRIMARY];"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' CreditAY is unbracketed. BookProfit is nvarchar(max) text, while the other money columns
        ' are whole-unit numerics. AutoCalculated is int.
        Sql = "CREATE TABLE [dbo].[TaxCredit115JAACreditLapsed]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,CreditAY [nvarchar](10) NULL,[AutoCalculated] [int] NULL,[BookProfit] [nvarchar](max) NULL" & _
        ",[TaxableIncome] [numeric](18, 0) NULL,[TaxBookProfit] [numeric](18, 0) NULL,[TaxTaxableIncome] [numeric](18, 0) NULL,[AmountCredit] [numeric](18, 0) NULL,[CumulativeCredit] [numeric](18, 0) NULL" & _
        ",[Setoff] [numeric](18, 0) NULL,[TaxCreditLapsed] [numeric](18, 0) NULL,[CreditCarried] [numeric](18, 0) NULL,[TaxPayable] [numeric](18, 0) NULL) ON [PRIMARY]"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Built in three pieces joined by +=: the first two end with a comma so the next continues
        ' the column list, and the last adds the constraint and the closing parenthesis. TaxRowId
        ' is the identity primary key. STCG111A and STCG30 are nvarchar(10) text, while the
        ' neighbouring gain columns are numeric.
        Sql = "CREATE TABLE [dbo].[TaxDetails] ([TaxRowId] BIGINT IDENTITY (1, 1) NOT NULL, [AY] NVARCHAR (10) NULL, [AssesseeNo] BIGINT NULL, [SalIncome]numeric(18,0) NULL, [HPIncome] numeric(18,0) NULL, [BussIncome] numeric(18,0) NULL," & _
            " [STCG111A] nvarchar (10) NULL,[STCG30] nvarchar (10) NULL,[STCGOther]numeric(18,0) NULL, [LTCG10] numeric(18,0) NULL,[LTCG20] numeric(18,0) NULL,[OthIncome]numeric(18,0) NULL," & _
            " [SpeculationProfit] numeric(18,0) NULL,[SpecifiedProfit] numeric(18,0) NULL, [RaceHorsesProfit] numeric(18,0) NULL, [CasualIncome] numeric(18,0) NULL, [ClubbingIncome] numeric(18,0) NULL, [Deduction]numeric(18,0) NULL," & _
            " [AgriIncome] numeric(18,0) NULL, [AgriReceipts] numeric(18,0) NULL, [AgriExpenses] numeric(18,0) NULL, [DeductibleAmtTotal] numeric(18,0) NULL, [TotLossSetOff] numeric(18,0) NULL," & _
            " [ReturnedIncome] numeric(18,0) NULL, [Rebate88E]numeric(18,0) NULL, [Rebate86] numeric(18,0) NULL, [ReliefSec] NVARCHAR (10) NULL,[Relief] numeric(18,0) NULL, [TaxCredit]numeric(18,0) NULL," & _
            " [TaxPlusCess]numeric(18,0) NULL, [TaxBeforeDet] numeric(18,0) NULL, [DateTaxPaidBefDet] NVARCHAR (10) NULL, [SAPayable]numeric(18,0) NULL, [SAPaid]numeric(18,0)NULL, [TaxOrRefund]numeric(18,0) NULL,"
        ' AutoTDSFlag, AutoInterestFlag and AOPMAxMarginalRate are TINYINT. This piece ends with a
        ' comma after AgricultureTax so the constraint line can follow.
        Sql += "[IncomeAfterSetOff] numeric(18,0) NULL, [LTCGAfterSetOff] numeric(18,0) NULL, [TaxOnTotalIncome] numeric(18,0) NULL," & _
            "[LTCGTax] numeric(18,0) NULL, [TaxAfterRebate] numeric(18,0) NULL, [Surcharge]numeric(18,0) NULL, [TaxPlusSurcharge] numeric(18,0) NULL," & _
            " [EduCess] numeric(18,0) NULL, [TDSTCS] numeric(18,0) NULL, [TaxAfterTDS]numeric(18,0) NULL, [AdvTaxPaid] numeric(18,0) NULL," & _
            " [NetTaxPayable] numeric(18,0) NULL, [AutoTDSFlag]TINYINT NULL, [AutoInterestFlag] TINYINT NULL,[AOPMAxMarginalRate] TINYINT NULL, " & _
            "[AOPMaxMarginalIncome]numeric(18,0) NULL, [TaxAftRelief] numeric(18,0) NULL, [TaxAftReliefAndCredit] numeric(18,0) NULL, " & _
            "[InterestPayable] numeric(18,0) NULL,TaxPaidBeforeSA numeric(18,0) NULL , [RegularTax] numeric(18,0) NULL ,[AgricultureTax] numeric(18,0) NULL ,"
        ' Closes the column list with the clustered primary key on TaxRowId.
        Sql += "CONSTRAINT [PK_TaxDetails] PRIMARY KEY CLUSTERED ([TaxRowId] ASC));"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Uses ANo rather than AssesseeNo. strDateTime is datetime despite its prefix, so it
        ' stores a date-time value, not text.
        Sql = "CREATE TABLE [dbo].[TaxProLog]([ANo] [bigint] NULL" & _
        ",[UserName] [nvarchar](250) NULL,[PCName] [nvarchar](250) NULL,[DeletedAssesseeName] [nvarchar](250) NULL,[strDateTime] [datetime] NULL,[WorkStatus] [nvarchar](50) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Description, Income, Tax and Rate are NOT NULL, so each insert must supply all four.
        ' Rate is nvarchar(MAX) text.
        Sql = "CREATE TABLE [dbo].[TaxDetailsOther] " & _
        "([AssesseeNo] BIGINT NULL, " & _
                "[AY] NVARCHAR (10) NULL, " & _
                "[Description] NVARCHAR (MAX) NOT NULL, " & _
                "[Income] numeric(18,0) NOT NULL, " & _
                "[Tax] numeric(18,0) NOT NULL, " & _
                "[Rate] NVARCHAR (MAX) NOT NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' [AssesseeNO] differs from other tables only in letter case; whether queries must match
        ' that case depends on the database collation. The amounts are int.
        Sql = "CREATE TABLE [dbo].[TaxFilingStatus] ([AssesseeNO] BIGINT NULL, [AY] NVARCHAR (50) NULL, [TaxOnNetWealth] INT NULL," & _
                " [InterestOnLateFiling] INT NULL, [TotalTaxAndInterestPayable] INT NULL, [LessPrepaidTax] INT NULL, [BalanceTaxAndInterestPayable] INT NULL," & _
                " [RefundAmount] INT NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' LTCG and Tax are NOT NULL whole-unit amounts; AssesseeNo and AY may be NULL.
        Sql = "CREATE TABLE [dbo].[TaxLTCGDetails] " & _
        "([AssesseeNo] BIGINT NULL, " & _
                "[AY] NVARCHAR (10) NULL, " & _
                "[LTCG] numeric(18,0) NOT NULL, " & _
                "[Tax] numeric(18,0) NOT NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Same payment columns as SATax except BranchName and UpdatedSec; Amount rounds to whole
        ' units.
        Sql = "CREATE TABLE [dbo].[TaxPaidbeforeSelfAssessment] ( [AssesseeNo] BIGINT NULL, " & _
                "[AY] nvarchar (10) NULL,[BankName] NVARCHAR (MAX) NULL, [BSRCode] nvarchar (10) NULL," & _
                " [DateOfPayment] nvarchar (10) NULL, [ChallanSrNo] nvarchar (10) NULL," & _
                " [Amount] numeric(18,0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' One row per assessment year: slab thresholds, slab rates, an LTCG rate, a firm rate,
        ' co-operative slabs and two surcharge slabs, all NVARCHAR(10) text. The 22-row INSERT
        ' batch further down depends on this CREATE having run. Ten characters bounds each value:
        ' '10000000' and '0.30' both fit.
        Sql = "CREATE TABLE [dbo].[TaxRate] " & _
        "([AY] NVARCHAR (10) NULL," & _
            "[Slab3Income] NVARCHAR (10) NULL," & _
            "[Slab3Rate] NVARCHAR (10) NULL," & _
            "[Slab2Income] NVARCHAR (10) NULL," & _
            "[Slab2Rate] NVARCHAR (10) NULL," & _
            "[Slab1Income] NVARCHAR (10) NULL," & _
            "[Slab1Rate] NVARCHAR (10) NULL," & _
            "[LTCGRate] NVARCHAR (10) NULL," & _
            "[FirmRate] NVARCHAR (10) NULL," & _
            "[CoOpSlab3Income] NVARCHAR (10) NULL," & _
            "[CoOpSlab3Rate] NVARCHAR (10) NULL," & _
            "[CoOpSlab2Income] NVARCHAR (10) NULL," & _
            "[CoOpSlab2Rate] NVARCHAR (10) NULL," & _
            "[CoOpSlab1Income] NVARCHAR (10) NULL," & _
            "[CoOpSlab1Rate] NVARCHAR (10) NULL," & _
            "[SurchargeSlab2Income] NVARCHAR (10) NULL," & _
            "[SurchargeSlab2Rate] NVARCHAR (10) NULL," & _
            "[SurchargeSlab1Income] NVARCHAR (10) NULL," & _
            "[SurchargeSlab1Rate] NVARCHAR (10) NULL);"


        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' AssesseeName and the two date columns allow 250 characters; amounts round to whole
        ' units.
        Sql = "CREATE TABLE [dbo].[TaxRefundDetails] " & _
        "([AssesseeNo] BIGINT NULL, " & _
                "[AY] NVARCHAR (50) NULL, " & _
                "[AssesseeName] NVARCHAR (250) NULL, " & _
                "[RefundClaimedAmt] numeric(18,0) NULL, " & _
                "[RefundClaimedDate] NVARCHAR (250) NULL, " & _
                "[RefundReceivedAmt]numeric(18,0) NULL, " & _
                "[Interest]numeric(18,0) NULL, " & _
                "[RefundReceivedDate] NVARCHAR (250) NULL, " & _
                "[PAN] NVARCHAR (50) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' AssesseeNo and AY are NOT NULL. CertificateNo allows twenty characters and DeductorTAN
        ' ten; AmountBroughtfd and AmountCarryfd round to whole units.
        Sql = "CREATE TABLE [dbo].[TDSDetails]" & _
                "([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[Description] [nvarchar](max) NULL,[TDSTCS] [nvarchar](max) NULL," & _
                "[DeductorName] [nvarchar](max) NULL,[DeductorTAN] [nvarchar](10) NULL,[AmountPaid] [numeric](18, 0) NULL,[TaxDeducted] [numeric](18, 0) NULL," & _
                "[TaxDeposited] [numeric](18, 0) NULL,[AmountClaimed] [numeric](18, 0) NULL,[CertificateNo] [nvarchar](20) NULL," & _
                "[DeductedYear] [nvarchar](50) NULL,[TransactionDate] [nvarchar](50) NULL,[Section] [nvarchar](max) NULL,[AmountBroughtfd] [numeric](18, 0) NULL,[AmountCarryfd] [numeric](18, 0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Every contribution column is numeric(18,0); AssesseeNo is NOT NULL while AY may be NULL.
        Sql = "CREATE TABLE [dbo].[ScheduleVC]([AssesseeNo] [BIGINT] NOT NULL,[AY] [nvarchar](10) NULL,[Local_corpus] [numeric](18, 0) NULL,[Local_other] [numeric](18, 0) NULL," & _
        "[Local_Voluntary] [numeric](18, 0) NULL,[Foreign_corpus] [numeric](18, 0) NULL,[Foreign_other] [numeric](18, 0) NULL,[Foreign_Foreign] [numeric](18, 0) NULL," & _
        "[TotalContribution] [numeric](18, 0) NULL,[Aggregate] [numeric](18, 0) NULL,[donation5per] [numeric](18, 0) NULL,[Donation115BBC] [numeric](18, 0) NULL) ;"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' AccountAudited, DateOfAudit and rule17CA are ten-character text. A tab inside the string
        ' before TotalAmt is whitespace.
        Sql = "CREATE TABLE [dbo].[ScheduleET]([AssesseeNo] [BIGINT] NOT NULL,[AY] [nvarchar](10) NULL,[BooksMaintained] [nvarchar](10) NULL,[RecordOfViluntary] [nvarchar](10) NULL,[RecordOfPerson] [nvarchar](10) NULL," & _
        "[AccountAudited] [nvarchar](10) NULL,[DateOfAudit] [nvarchar](10) NULL,[rule17CA] [nvarchar](10) NULL,[OpeningBal] [numeric](18, 0) NULL,[VoluntaryContribution] [numeric](18, 0) NULL,[TotalVoluntary] [numeric](18, 0) NULL," & _
        "[AmtDistributed] [numeric](18, 0) NULL,[AmtSpent] [numeric](18, 0) NULL,	[TotalAmt] [numeric](18, 0) NULL,[ClosingBal] [numeric](18, 0) NULL);"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' [29CSubmitted] starts with a digit, which is legal only because it is bracketed; queries
        ' must bracket it too.
        Sql = "CREATE TABLE [dbo].[ScheduleLA]([AssesseeNo] [BIGINT] NOT NULL,[AY] [nvarchar](10) NULL,[BooksMaintained] [nvarchar](10) NULL,[VoluntaryContribution] [nvarchar](10) NULL,[AccountAudited] [nvarchar](10) NULL,[DateOfAudit] [nvarchar](10) NULL,[29CSubmitted] [nvarchar](10) NULL,[DateOfSubmission] [nvarchar](10) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Brought-forward, set-off and carried-forward amounts for depreciation and allowance sit
        ' in paired columns keyed by DepYear text.
        Sql = "CREATE TABLE [dbo].[UnabsorbedDepreciation]([AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[DepYear] [nvarchar](50) NULL,[DepAmtofBroForward] [numeric](18, 0) NULL,[DepAmtofSetoff] [numeric](18, 0) NULL,[DepAmtCarriedForward] [numeric](18, 0) NULL,[AllowAmtofBroForward] [numeric](18, 0) NULL,[AllowAmtofSetoff] [numeric](18, 0) NULL,[AllowAmtCarriedForward] [numeric](18, 0) NULL)"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Four nvarchar columns and no key, so the same UserName can appear in more than one row.
        ' This method inserts no rows here.
        Sql = "CREATE TABLE [dbo].[UserManagement]([UserName] [nvarchar](200) NULL,[Password] [nvarchar](50) NULL,[UserLevel] [nvarchar](200) NULL,[UserStatus] [nvarchar](50) NULL)"

        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' RowID is the identity primary key. Permission allows ten characters and ModuleName 100.
        ' Nothing makes a UserLevel and ModuleName pair unique, so duplicate pairs are accepted.
        Sql = "CREATE TABLE [dbo].[UserPermission]([RowID] [bigint] IDENTITY(1,1) NOT NULL,[UserLevel] [nvarchar](50) NULL,[ModuleName] [nvarchar](100) NULL,[Permission] [nvarchar](10) NULL,CONSTRAINT [PK_UserPermission] PRIMARY KEY CLUSTERED " & _
              "([RowID]Asc))"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing
        ' Seeds Master with twelve DueDate rows, each with a year label in Col1 and two
        ' day/month/year strings in Col2 and Col3. The INSERTs are concatenated with no separator;
        ' each ends with ')', so the next INSERT keyword starts a new statement and the whole
        ' string runs as one batch. The column list says Col1 to Col3 while the table declares
        ' col1 to col3, which matches only under a case-insensitive database collation.
        Sql = "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2015-16','31/07/2015','30/09/2015')"
        ' Each following line appends one more statement with +, which concatenates two Strings
        ' the same way & does; nothing goes between statements.
        Sql = Sql + "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2014-15','31/07/2014','30/09/2014')"
        Sql = Sql + "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2013-14','05/08/2013','30/09/2013')"
        Sql = Sql + "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2012-13','31/08/2012','30/09/2012')"
        Sql = Sql + "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2011-12','31/07/2011','30/09/2011')"
        Sql = Sql + "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2010-11','04/08/2010','15/10/2010')"
        Sql = Sql + "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2009-10','31/07/2009','30/09/2009')"
        Sql = Sql + "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2008-09','30/09/2008','30/09/2008')"
        Sql = Sql + "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2007-08','02/11/2007','15/11/2007')"
        Sql = Sql + "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2006-07','31/10/2006','31/12/2006')"
        Sql = Sql + "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2005-06','31/07/2005','31/10/2005')"
        Sql = Sql + "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2004-05','31/10/2004','31/10/2004')"


        ' Runs the twelve inserts as one batch. With no transaction, each INSERT commits on its
        ' own, so rows inserted before a failing statement remain. If Master was never created,
        ' the batch fails and the handler swallows the error.
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' This empty assignment is overwritten on the next line, so the BusinessCode batch starts
        ' fresh instead of appending to the Master inserts.
        Sql = ""
        ' Builds a 74-row batch for BusinessCode, grouped by sector; each row is a Sector, a
        ' SubSector and a four-character code. BusinessId is left out, so on a fresh table the
        ' identity fills it in insert order: this first row gets 1 and the 'Chain Stores' row gets
        ' 25.
        Sql = "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Agro-based Industries','0101')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Automobile and Auto parts','0102')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Cement','0103')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Diamond Cutting','0104')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Drugs and Pharmaceuticals','0105')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Electronics including Computer Hardware','0106')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Engineering Goods','0107')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Fertilizers, Chemicals, Paints','0108')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Flour & Rice Mills','0109')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Food Processing Units','0110')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Marble & Granite','0111')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Paper','0112')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Petroleum and Petrochemicals','0113')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Power and Energy','0114')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Printing & Publishing','0115')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Rubber','0116')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Steel','0117')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Sugar','0118')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Tea, Coffee','0119')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Textiles, Handloom, Power Looms','0120')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Tobacco','0121')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Tyre','0122')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Vanaspati & Edible Oils','0123')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Manufacturing Industry','Others','0124')"

        ' Trading: four rows, codes 0201 to 0204, after the 24 manufacturing rows with codes 0101
        ' to 0124.
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Trading','Chain Stores','0201')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Trading','Retailers','0202')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Trading','Wholesalers','0203')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Trading','Others','0204')"

        ' A single commission-agent row, code 0301; on a fresh table it receives BusinessId 29.
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Commission Agents','General Commission Agents','0301')"

        ' Builders: codes 0401 to 0404. 'Estate Agents ' keeps its trailing space, so an exact
        ' comparison in .NET must include it, while SQL equality ignores trailing blanks.
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Builders','Builders','0401')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Builders','Estate Agents ','0402')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Builders','Property Developers','0403')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Builders','Others','0404')"

        ' Contractors: five rows, codes 0501 to 0505.
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Contractors','Civil Contractors','0501')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Contractors','Excise Contractors','0502')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Contractors','Forest Contractors','0503')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Contractors','Mining Contractors','0504')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Contractors','Others','0505')"

        ' Professionals: seven rows, codes 0601 to 0607. The comma inside the quoted SubSector
        ' belongs to the string, not to the value list.
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Professionals','Chartered Accountants, Companies Secretaries, etc.','0601')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Professionals','Fashion Designers','0602')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Professionals','Legal Professionals','0603')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Professionals','Medical Professionals','0604')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Professionals','Nursing Homes','0605')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Professionals','Specialty Hospitals','0606')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Professionals','Others','0607')"

        ' Service Sector: fourteen rows, codes 0701 to 0714. 'Transporters ' also carries a
        ' trailing space.
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Advertisement Agencies','0701')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Beauty Parlours','0702')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Consultancy Services','0703')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Courier Agencies','0704')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Computer Training/Educational and Coaching institutes','0705')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Forex Dealers','0706')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Hospitality Services','0707')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Hotels','0708')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','I.T. Enabled Services, BPO Service providers','0709')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Security Agencies','0710')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Software Development Agencies','0711')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Transporters ','0712')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Travel Agents, Tour operator','0713')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Service Sector','Others','0714')"

        ' Financial Service Sector: nine rows, codes 0801 to 0809.
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Financial Service Sector','Banking Companies','0801')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Financial Service Sector','Chit FundS','0802')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Financial Service Sector','Financial Institutions','0803')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Financial Service Sector','Financial Service Providers','0804')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Financial Service Sector','Leasing Companies','0805')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Financial Service Sector','Money Lenders','0806')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Financial Service Sector','Non-Banking Finance Companies','0807')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Financial Service Sector','Share Brokers, Sub-brokers, etc','0808')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Financial Service Sector','Others','0809')"

        ' Entertainment Industry: six rows, codes 0901 to 0906. On a fresh table the batch ends at
        ' BusinessId 74.
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Entertainment Industry','Cable T.V. Productions','0901')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Entertainment Industry','Film Distribution','0902')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Entertainment Industry','Film Laboratories','0903')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Entertainment Industry','Motion Picture Producers','0904')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Entertainment Industry','Television Channels','0905')"
        Sql = Sql + "INSERT [dbo].[BusinessCode](Sector,SubSector,BusinessCode)values('Entertainment Industry','Others','0906')"

        ' Executes all 74 inserts in one round trip. A second run of the method appends another 74
        ' rows, numbered 75 to 148, because nothing in BusinessCode is unique.
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' First of 22 TaxRate rows. Each INSERT names its nineteen columns, so values pair with
        ' columns by position in that list, not by the table's declared order, which puts
        ' SurchargeSlab2 before SurchargeSlab1. Slab and firm rates are fractions such as '0.30',
        ' while surcharge rates are whole numbers such as '10', so the two kinds sit on different
        ' scales in one table.
        Sql = "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2016-17', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'10000000', N'12', N'10000000', N'10')"

        ' Rows are appended with + and no separator, as in the Master batch; each ')' closes one
        ' INSERT so the next keyword begins another.
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2015-16', N'1000000', N'0.30', N'500000', N'0.20', N'250000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'10000000', N'10', N'10000000', N'10')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate],[SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2014-15', N'1000000', N'0.30', N'500000', N'0.20', N'200000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'10000000', N'10', N'10000000', N'10')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2013-14', N'1000000', N'0.30', N'500000', N'0.20', N'200000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'500000', N'0', N'10000000', N'5')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2012-13', N'800000', N'0.30', N'500000', N'0.20', N'180000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'500000', N'0', N'10000000', N'5')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2011-12', N'800000', N'0.30', N'500000', N'0.20', N'160000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'500000', N'0', N'10000000', N'7.5')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2010-11', N'500000', N'0.30', N'300000', N'0.20', N'160000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'500000', N'0', N'10000000', N'10')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2009-10', N'500000', N'0.30', N'300000', N'0.20', N'150000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'10', N'10000000', N'10')"
        ' This row lists SurchargeSlab2Income and SurchargeSlab2Rate before the Slab1 pair.
        ' Because values follow the column list, its sixteenth value goes to SurchargeSlab2Income,
        ' where in the other rows it goes to SurchargeSlab1Income.
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate]) VALUES (N'2008-09', N'250000', N'0.30', N'150000', N'0.20', N'110000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'10', N'10000000', N'10')"
        ' From this row on, some columns receive N'' rather than NULL, so a reader gets an empty
        ' string instead of DBNull for them.
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2007-08', N'250000', N'0.30', N'150000', N'0.20', N'100000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'10', N'', N'10')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2006-07', N'250000', N'0.30', N'150000', N'0.20', N'100000', N'0.10', N'0.20', N'0.30', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'1000000', N'10', N'', N'10')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2005-06', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'850000', N'10', N'', N'2.5')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2004-05', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'850000', N'10', N'', N'2.5')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2003-04', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'60000', N'5', N'', N'')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2002-03', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'20000', N'0.30', N'10000', N'0.20', N'0', N'0.10', N'60000', N'2', N'', N'')"
        ' From this row down, the co-operative slab columns are also left as N''.
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2001-02', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'', N'', N'', N'', N'', N'', N'60000', N'12', N'150000', N'17')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'2000-01', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'', N'', N'', N'', N'', N'', N'60000', N'10', N'', N'')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'1999-00', N'150000', N'0.30', N'60000', N'0.20', N'50000', N'0.10', N'0.20', N'0.35', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'1998-99', N'150000', N'0.30', N'60000', N'0.20', N'40000', N'0.10', N'0.20', N'0.35', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'1997-68', N'120000', N'0.40', N'60000', N'0.30', N'40000', N'0.15', N'0.20', N'0.40', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'1996-97', N'120000', N'0.40', N'60000', N'0.30', N'40000', N'0.20', N'0.20', N'0.40', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'')"
        Sql = Sql + "INSERT [dbo].[TaxRate] ([AY], [Slab3Income], [Slab3Rate], [Slab2Income], [Slab2Rate], [Slab1Income], [Slab1Rate], [LTCGRate], [FirmRate], [CoOpSlab3Income], [CoOpSlab3Rate], [CoOpSlab2Income], [CoOpSlab2Rate], [CoOpSlab1Income], [CoOpSlab1Rate], [SurchargeSlab1Income], [SurchargeSlab1Rate], [SurchargeSlab2Income], [SurchargeSlab2Rate]) VALUES (N'1995-96', N'120000', N'0.40', N'60000', N'0.30', N'35000', N'0.20', N'0.20', N'0.40', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'')"


        ' Runs the 22 TaxRate inserts as one batch. Each INSERT commits on its own, and a rerun
        ' appends duplicates because TaxRate has no key.
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Keyed by an int AssesseeNo and FY text rather than AY. DepRate is REAL. [Index] is
        ' bracketed because INDEX is a reserved word, so queries must bracket it as well.
        ' Split-period columns for additions, sales, WDV and depreciation sit beside the totals,
        ' and BlockExistsFlag is varchar(10).
        Sql = "CREATE TABLE [dbo].[FinDepreciationSheet]([AssesseeNo] [int] NULL,[FY] [nvarchar](10) NULL,[Asset] [nvarchar](Max) NULL,[DepRate] [real] NULL,[OpeningBal] [numeric](18, 0) NULL,[AddBef30Sep] [numeric](18, 0) NULL,[AddAft30Sep] [numeric](18, 0) NULL,[Sale] [numeric](18, 0) NULL,[WDV] [numeric](18, 0) NULL,[Depreciation] [numeric](18, 0) NULL,[ClosingBal] [numeric](18, 0) NULL,[Index] [tinyint] NULL,[BlockOfAsset] [nvarchar](Max) NULL,[SaleBef30Sep] [numeric](18, 0) NULL,[SaleAft30Sep] [numeric](18, 0) NULL,[WDVOn30Sep] [numeric](18, 0) NULL,[WDVOn31Mar] [numeric](18, 0) NULL,[DeprOn30Sep] [numeric](18, 0) NULL,[DeprOn31Mar] [numeric](18, 0) NULL,[DeprOnBefore30Sep] [numeric](18, 0) NULL,[DeprOnAfter30Sep] [numeric](18, 0) NULL,[BlockExistsFlag] [varchar](10) NULL,[CapitalGainOrLoss] [numeric](18, 0) NULL,[Sheet] [nvarchar](MAX) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' A single-row profit-and-loss layout with a long list of whole-unit columns.
        ' CompenstionYesNo is the only text flag among them, paired with AmountIfYes. AssesseeNo
        ' is NOT NULL and FY allows 20 characters.
        Sql = "CREATE TABLE [dbo].[FinPLIndOrHUF]([AssesseeNo] [bigint] NOT NULL,[FY] nvarchar(20) NULL,[BusinessName] nvarchar(Max) NULL,[Salesofgoods] [numeric](18, 0) NULL,[Salesofservices] [numeric](18, 0) NULL,[Otheroperating] [numeric](18, 0) NULL,[UnionExciseDuties] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VAT] [numeric](18, 0) NULL,[AnyOtherDuty] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[CommissionOthIncome] [numeric](18, 0) NULL,[Dividend] [numeric](18, 0) NULL,[Interest] [numeric](18, 0) NULL,[ProfitOnSaleOfFixedAsset] [numeric](18, 0) NULL,[ProfitOnSaleOnInvest] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestment] [numeric](18, 0) NULL,[ProfitOnCurrencyFluctuation] [numeric](18, 0) NULL,[AgricultureIncome] [numeric](18, 0) NULL,[AnyOtherIncome] [numeric](18, 0) NULL,[ClosingStockRawMaterial] [numeric](18, 0) NULL,[ClosingStockWork] [numeric](18, 0) NULL,[ClosingStockFinished] [numeric](18, 0) NULL,[OpeningStockRawMaterial] [numeric](18, 0) NULL,[OpeningStockWork] [numeric](18, 0) NULL,[OpeningStockFinished] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SpecialAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyOnPurchase] [numeric](18, 0) NULL,[ServiceTaxOnPurchase] [numeric](18, 0) NULL,[VATOnPurchase] [numeric](18, 0) NULL,[AnyOtherTaxPaid] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL,[Consumption] [numeric](18, 0) NULL,[PowerAndFuel] [numeric](18, 0) NULL,[Rents] [numeric](18, 0) NULL,[RepairsToBuilding] [numeric](18, 0) NULL,[RepairsToMachinery] [numeric](18, 0) NULL,[SalaryAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[Reimbursement] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContributionToSuperAnnuation] [numeric](18, 0) NULL,[ContributionToRecgPF] [numeric](18, 0) NULL,[ContributionToGradutyFund] [numeric](18, 0) NULL,[ContributionToOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefit] [numeric](18, 0) NULL,[FBTPaid] [numeric](18, 0) NULL,[CompenstionYesNo] nvarchar(50) NULL,[AmountIfYes] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LIP] [numeric](18, 0) NULL,[KeyMansInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkExpences] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesAndPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[CommissionPaid] [numeric](18, 0) NULL,[CommissionOthers] [numeric](18, 0) NULL,[RoyaltyPaid] [numeric](18, 0) NULL,[RoyaltyWork] [numeric](18, 0) NULL,[ProfesionalPaid] [numeric](18, 0) NULL,[ProfesionalWork] [numeric](18, 0) NULL,[HotelBoarding] [numeric](18, 0) NULL,[TravelingExpences] [numeric](18, 0) NULL,[Foreignexpenses] [numeric](18, 0) NULL,[ConveyanceExpences] [numeric](18, 0) NULL,[TelephoneExpences] [numeric](18, 0) NULL,[GuestHouseExpences] [numeric](18, 0) NULL,[ClubExpences] [numeric](18, 0) NULL,[FestivalCelebrationExpences] [numeric](18, 0) NULL,[ScholarShip] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyTaxPaid] [numeric](18, 0) NULL,[ServiceTaxPaid] [numeric](18, 0) NULL,[VATPaid] [numeric](18, 0) NULL,[CessPaid] [numeric](18, 0) NULL,[AnyOtherRatePaid] [numeric](18, 0) NULL,[AuditFee] [numeric](18, 0) NULL,[OtherExpences] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BaddebtsOthersmorethanRsonelakh] [numeric](18, 0) NULL,[BaddebtsOtherslessthanRsonelakh] [numeric](18, 0) NULL,[ProvisionForBadDebts] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestAmount] [numeric](18, 0) NULL,[InterestOthers] [numeric](18, 0) NULL,[DepreciationAmount] [numeric](18, 0) NULL,[ProvisionForCurrentTax] [numeric](18, 0) NULL,[ProvisionForFBT] [numeric](18, 0) NULL,[ProfitForDeferredTax] [numeric](18, 0) NULL,[BalanceBFFromPreviousYear] [numeric](18, 0) NULL,[TransferToReserveSurplus] [numeric](18, 0) NULL,[GrossReceipts] [numeric](18, 0) NULL,[GrossProfit] [numeric](18, 0) NULL,[ExpencesPY] [numeric](18, 0) NULL,[NetProfitPY] [numeric](18, 0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Balance-sheet counterpart to FinPLIndOrHUF; here AssesseeNo is nullable, and FY allows
        ' 50 characters.
        Sql = "CREATE TABLE [dbo].[FinBSIndOrHUF]([AssesseeNo] [bigint] NULL,[FY] [nvarchar](50) NULL,[BusinessName] [nvarchar](max) NULL,[PropritorCapital] [numeric](18, 0) NULL,[RevaluationReserve] [numeric](18, 0) NULL,[CapitalReserve] [numeric](18, 0) NULL,[StatutaryReserve] [numeric](18, 0) NULL,[AnyOtherReserve] [numeric](18, 0) NULL,[ForeginCurrencyLoan] [numeric](18, 0) NULL,[SecLoanFromBank] [numeric](18, 0) NULL,[SecLoanFromOther] [numeric](18, 0) NULL,[UnSecLoanFromBank] [numeric](18, 0) NULL,[UnSecLoanFromOther] [numeric](18, 0) NULL,[DeferredtaxLiability] [numeric](18, 0) NULL,[GrossBlock] [numeric](18, 0) NULL,[Depriciation] [numeric](18, 0) NULL,[CapitalWorkInProgress] [numeric](18, 0) NULL,[QuotedGovtOthSecurities] [numeric](18, 0) NULL,[UnquotedGovtOthSecurities] [numeric](18, 0) NULL,[EquityShare] [numeric](18, 0) NULL,[PreferenceShare] [numeric](18, 0) NULL,[Debenture] [numeric](18, 0) NULL,[PackagingMaterial] [numeric](18, 0) NULL,[RawMaterial] [numeric](18, 0) NULL,[StockInProcess] [numeric](18, 0) NULL,[FinishedGood] [numeric](18, 0) NULL,[SundryDebtors] [numeric](18, 0) NULL,[CashInHand] [numeric](18, 0) NULL,[BalanceWithBank] [numeric](18, 0) NULL,[OtherCurrentAsset] [numeric](18, 0) NULL,[AdvanceRecoverable] [numeric](18, 0) NULL,[Deposits] [numeric](18, 0) NULL,[BalanceWithTaxAuthorities] [numeric](18, 0) NULL,[SundryCreditors] [numeric](18, 0) NULL,[LiabilityForLeasedAsset] [numeric](18, 0) NULL,[InterestAccured] [numeric](18, 0) NULL,[InterestAccuredDueOnLoan] [numeric](18, 0) NULL,[ProvisionForIT] [numeric](18, 0) NULL,[ProvisionForFBT] [numeric](18, 0) NULL,[ProvisionForWT] [numeric](18, 0) NULL,[ProvisionForLeaveEncashment] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[MiscExpend] [numeric](18, 0) NULL,[DeferredTaxAsset] [numeric](18, 0) NULL,[PLAccount] [numeric](18, 0) NULL,[AmtTotalSundryDebtors] [numeric](18, 0) NULL,[AmtTotalSundryCreaditors] [numeric](18, 0) NULL,[AmtTotalStockInTrade] [numeric](18, 0) NULL,[AmtCashBalance] [numeric](18, 0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Profit and loss again, but with its own column names, such as SaleOfGoods where
        ' FinPLIndOrHUF has Salesofgoods, so one column list cannot serve both tables. FY is NOT
        ' NULL, and WhetherCompesionatAmtPaid is numeric here.
        Sql = "CREATE TABLE [dbo].[FinPLFirm]([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](50) NOT NULL,[BusinessName] [nvarchar](max) NULL,[SaleOfGoods] [numeric](18, 0) NULL,[SaleOfService] [numeric](18, 0) NULL,[OtherOperatingRevenue] [numeric](18, 0) NULL,[UnionExciseDuty] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VATSalesTax] [numeric](18, 0) NULL,[AnyOtherTax] [numeric](18, 0) NULL,[RentOI] [numeric](18, 0) NULL,[CommissionOI] [numeric](18, 0) NULL,[DividendOI] [numeric](18, 0) NULL,[InterestOI] [numeric](18, 0) NULL,[ProfitOnFixdAssetOI] [numeric](18, 0) NULL,[ProfitOnSaleOfInvestmentOI] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestmentOI] [numeric](18, 0) NULL,[ProfitOnCurrFluctationOI] [numeric](18, 0) NULL,[ProfitOnAgriIncome] [numeric](18, 0) NULL,[ProfitOnAnyOtherIncome] [numeric](18, 0) NULL,[RawMaterialCS] [numeric](18, 0) NULL,[WorkInProgressCS] [numeric](18, 0) NULL,[FinishedGoodsCS] [numeric](18, 0) NULL,[RawMaterialOS] [numeric](18, 0) NULL,[WorkInProgressOS] [numeric](18, 0) NULL,[FinishedGoodsOS] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SplAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyDT] [numeric](18, 0) NULL,[ServiceTaxDT] [numeric](18, 0) NULL,[VatSalesTaxDT] [numeric](18, 0) NULL,[AnyOtherTaxDT] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL,	[ConsumptionToStores] [numeric](18, 0) NULL,[PowerAndFuels] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[RepairToBuilding] [numeric](18, 0) NULL,[RepairToMachinery] [numeric](18, 0) NULL,[SalariesAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[ReimbursementOfMedicalExpense] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContSupernnuationFund] [numeric](18, 0) NULL,[ContProvidentFund] [numeric](18, 0) NULL,[ContGratuityFund] [numeric](18, 0) NULL,[ContOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefitToEmp] [numeric](18, 0) NULL,[WhetherCompesionatAmtPaid] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LifeInsurance] [numeric](18, 0) NULL,[KeymanInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkMenStaffExpense] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[CommissionForeignComp] [numeric](18, 0) NULL,[CommissionOther] [numeric](18, 0) NULL,[RoyaltyForeignComp] [numeric](18, 0) NULL,[RoyaltyOther] [numeric](18, 0) NULL,[ConsultForeignComp] [numeric](18, 0) NULL,[ConsultOther] [numeric](18, 0) NULL,[HotelLodging] [numeric](18, 0) NULL,[TravellingExpense] [numeric](18, 0) NULL,[ForeignTravellingExpense] [numeric](18, 0) NULL,[ConveyanceExpense] [numeric](18, 0) NULL,[TelephoneExpense] [numeric](18, 0) NULL,[GuestHouseExpense] [numeric](18, 0) NULL,[ClubExpense] [numeric](18, 0) NULL,[FestivalExpense] [numeric](18, 0) NULL,[Scholarship] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyGT] [numeric](18, 0) NULL,[ServiceTaxGT] [numeric](18, 0) NULL,[VatSalesGT] [numeric](18, 0) NULL,[CessGT] [numeric](18, 0) NULL,[AnyOtherCessGT] [numeric](18, 0) NULL,	[AuditFee] [numeric](18, 0) NULL,[OtherExpenses] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BadDebtOneLakhMore] [numeric](18, 0) NULL,[BadDebtOneLakhLess] [numeric](18, 0) NULL,[ProvisoForDoubtfulDebt] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestForeignComp] [numeric](18, 0) NULL,[InterstOthers] [numeric](18, 0) NULL,[Depreciation] [numeric](18, 0) NULL,[CurrentTaxProvision] [numeric](18, 0) NULL,	[DeferredTaxProvision] [numeric](18, 0) NULL,[BFLossesFrmPreviousYr] [numeric](18, 0) NULL,[ReservedAndSurplus] [numeric](18, 0) NULL,[GrossReceipt] [numeric](18, 0) NULL,[GrossProfit] [numeric](18, 0) NULL,[GrossExpenses] [numeric](18, 0) NULL,[NetProfit] [numeric](18, 0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' Some fragments begin with tab characters inside the string, which are whitespace. Every
        ' amount is numeric(18,0); AssesseeNo is NOT NULL and FY nullable.
        Sql = "CREATE TABLE [dbo].[FinBSFirm]([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](50) NULL,[BusinessName] [nvarchar](max) NULL,[PartenerCapital] [numeric](18, 0) NULL,[RevaluationReserve] [numeric](18, 0) NULL,	[CapitalReserve] [numeric](18, 0) NULL,	[StatutoryReserve] [numeric](18, 0) NULL,[AnyOtherReserve] [numeric](18, 0) NULL,[CreditBalPLAccount] [numeric](18, 0) NULL,[SecForeignCurrencyLoan] [numeric](18, 0) NULL,[SecBankLoan] [numeric](18, 0) NULL,[SecOthLoan] [numeric](18, 0) NULL,[UnSecForeignCurrencyLoan] [numeric](18, 0) NULL,[UnSecBankLoan] [numeric](18, 0) NULL,[UnSecFrmPersonSpecUS40A2b] [numeric](18, 0) NULL,[UnSecOthLoan] [numeric](18, 0) NULL,[DeferredTaxLiability] [numeric](18, 0) NULL,[AdvFrmPersonSpecUS40A2b] [numeric](18, 0) NULL,[AdvFrmOther] [numeric](18, 0) NULL,[FAGrossBlock] [numeric](18, 0) NULL,[FADepreciation] [numeric](18, 0) NULL,	[FACapWorkInProgress] [numeric](18, 0) NULL,[LTInvestInProperty] [numeric](18, 0) NULL,[LTListedEquity] [numeric](18, 0) NULL,[LTUnlistedEquity] [numeric](18, 0) NULL,[LTPreferenceShares] [numeric](18, 0) NULL,[LTGovtSecurities] [numeric](18, 0) NULL,[LTDebuntureBonds] [numeric](18, 0) NULL,[LTMutualFund] [numeric](18, 0) NULL,[LTOther] [numeric](18, 0) NULL,[STListedEquity] [numeric](18, 0) NULL,[STUnlistedEquity] [numeric](18, 0) NULL,[STPreferenceShares] [numeric](18, 0) NULL,[STGovtSecurities] [numeric](18, 0) NULL,[STDebuntureBonds] [numeric](18, 0) NULL,[STMutualFunds] [numeric](18, 0) NULL,[STOthers] [numeric](18, 0) NULL,[CARawMaterial] [numeric](18, 0) NULL,[CAWorkInProgress] [numeric](18, 0) NULL,[CAFinishedGoods] [numeric](18, 0) NULL,[CAStockInTrade] [numeric](18, 0) NULL,[CAStoreConsumable] [numeric](18, 0) NULL,[CALooseTools] [numeric](18, 0) NULL,[CAOthers] [numeric](18, 0) NULL,[CASDOutstandingMoreThanYr] [numeric](18, 0) NULL,[CASDOthers] [numeric](18, 0) NULL,[CABalanceWithBank] [numeric](18, 0) NULL,[CACashInHand] [numeric](18, 0) NULL,[CACBBOthers] [numeric](18, 0) NULL,[CAOthCurAssets] [numeric](18, 0) NULL,[CAAdvanceRecoverable] [numeric](18, 0) NULL,[CADeposits] [numeric](18, 0) NULL,[CABalWithRevenueAuth] [numeric](18, 0) NULL,[CAForBussPurpose] [numeric](18, 0) NULL,[CANotForBussPurpose] [numeric](18, 0) NULL,[CAOutstandingMoreThanYr] [numeric](18, 0) NULL,[CACurrentLiabilityOthers] [numeric](18, 0) NULL,[CALeasedLiabilityAssets] [numeric](18, 0) NULL,[CAInterestAccured] [numeric](18, 0) NULL,[CAIntrAccuredNotDueLoan] [numeric](18, 0) NULL,[CAIncomeRcvdInAdvance] [numeric](18, 0) NULL,[CAOTHERPayable] [numeric](18, 0) NULL,[CAIncomeTaxProvision] [numeric](18, 0) NULL,[CAWealthTaxProvision] [numeric](18, 0) NULL,[CALeaveEncashmentProvision] [numeric](18, 0) NULL,[CAOtherProvision] [numeric](18, 0) NULL,[MiscExpendNotWrittenOFF] [numeric](18, 0) NULL,[DeferredTaxAssets] [numeric](18, 0) NULL,[ProfitLossAccount] [numeric](18, 0) NULL,[TotalSundryDebtor] [numeric](18, 0) NULL,[TotalSundryCreditor] [numeric](18, 0) NULL,[TotalStockInTrade] [numeric](18, 0) NULL,[TotalCashBalance] [numeric](18, 0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' ProfitBeforeTax and ProfitAfterTax are ordinary stored columns, not computed from the
        ' income and expense columns.
        Sql = "CREATE TABLE [dbo].[FinPLCompany]([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](50) NOT NULL,[BusinessName] [nvarchar](max) NULL,[GrossReceiptSales] [numeric](18, 0) NULL,[GrossReceiptService] [numeric](18, 0) NULL,[GrossReceiptRevenue] [numeric](18, 0) NULL,[GrossReceiptInterest] [numeric](18, 0) NULL,[GrossReceiptFinancial] [numeric](18, 0) NULL,[UnionExciseDuties] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VAT] [numeric](18, 0) NULL,[AnyOtherDuty] [numeric](18, 0) NULL,[Interest] [numeric](18, 0) NULL,[Dividend] [numeric](18, 0) NULL,[ProfitOnSaleOfFixedAsset] [numeric](18, 0) NULL,[ProfitOnSaleOnInvest] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestment] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[CommissionOthIncome] [numeric](18, 0) NULL,[ProfitOnCurrencyFluctuation] [numeric](18, 0) NULL,[AgricultureIncome] [numeric](18, 0) NULL,[AnyOtherIncome] [numeric](18, 0) NULL,[ClosingStock] [numeric](18, 0) NULL,[ClosingStockWorkInProgress] [numeric](18, 0) NULL,[ClosingStockFinishedGood] [numeric](18, 0) NULL,[OpeningStock] [numeric](18, 0) NULL,[OpeningStockWorkInProgress] [numeric](18, 0) NULL,[OpeningStockFinishedGood] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SpecialAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyOnPurchase] [numeric](18, 0) NULL,[ServiceTaxOnPurchase] [numeric](18, 0) NULL,[VATOnPurchase] [numeric](18, 0) NULL,[AnyOtherTaxPaid] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL,[Consumption] [numeric](18, 0) NULL,[PowerAndFuel] [numeric](18, 0) NULL,[Rents] [numeric](18, 0) NULL,[RepairsToBuilding] [numeric](18, 0) NULL,[RepairsToMachinery] [numeric](18, 0) NULL,[SalaryAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[Reimbursement] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContributionToSuperAnnuation] [numeric](18, 0) NULL,[ContributionToRecgPF] [numeric](18, 0) NULL,[ContributionToGradutyFund] [numeric](18, 0) NULL,[ContributionToOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefit] [numeric](18, 0) NULL,[FBTPaid] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LIP] [numeric](18, 0) NULL,[KeyMansInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkExpences] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesAndPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[Commission] [numeric](18, 0) NULL,[CommissionOthers] [numeric](18, 0) NULL,[RoyaltyNonResident] [numeric](18, 0) NULL,[RoyaltyOthers] [numeric](18, 0) NULL,[ProfessionalNonResident] [numeric](18, 0) NULL,[ProfessionalOthers] [numeric](18, 0) NULL,[HotelBoarding] [numeric](18, 0) NULL,[TravelingExpences] [numeric](18, 0) NULL,	[TravelingExpencesInclude] [numeric](18, 0) NULL,[ConveyanceExpences] [numeric](18, 0) NULL,[TelephoneExpences] [numeric](18, 0) NULL,[GuestHouseExpences] [numeric](18, 0) NULL,[ClubExpences] [numeric](18, 0) NULL,[FestivalCelebrationExpences] [numeric](18, 0) NULL,[ScholarShip] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyTaxPaid] [numeric](18, 0) NULL,[ServiceTaxPaid] [numeric](18, 0) NULL,	[VATPaid] [numeric](18, 0) NULL,	[CessPaid] [numeric](18, 0) NULL,[AnyOtherRatePaid] [numeric](18, 0) NULL,[AuditFee] [numeric](18, 0) NULL,[OtherExpences] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BadDebtsMoreThanLakh] [numeric](18, 0) NULL,[BadDebtsLessThanLakh] [numeric](18, 0) NULL,[ProvisionForBadDebts] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestAmount] [numeric](18, 0) NULL,[InterestOthers] [numeric](18, 0) NULL,[DepreciationAmount] [numeric](18, 0) NULL,[ProvisionForCurrentTax] [numeric](18, 0) NULL,[ProfitForDeferredTax] [numeric](18, 0) NULL,[BalanceBFFromPreviousYear] [numeric](18, 0) NULL,[TransferToReserveSurplus] [numeric](18, 0) NULL,[Proposeddividend] [numeric](18, 0) NULL,[taxondividend] [numeric](18, 0) NULL,[taxondividendearlyyrs] [numeric](18, 0) NULL,[RegularBookGrossReceipt] [numeric](18, 0) NULL,[RegularBookGrossProfit] [numeric](18, 0) NULL,[RegularBookExpenses] [numeric](18, 0) NULL,[RegularBookNetProfit] [numeric](18, 0) NULL,[ProfitAfterTax] [numeric](18, 0) NULL,[ProfitBeforeTax] [numeric](18, 0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        ' The widest balance-sheet table; every amount is numeric(18,0), AssesseeNo is NOT NULL,
        ' and FY may be NULL.
        Sql = "CREATE TABLE [dbo].[FinBSCompany]([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](50) NULL,[BusinessName] [nvarchar](max) NULL,[Authorised] [numeric](18, 0) NULL,[issuedsubscribepaidup] [numeric](18, 0) NULL,[Subscribed] [numeric](18, 0) NULL,[CapitalReserve] [numeric](18, 0) NULL,[CapitalRedemptionReserve] [numeric](18, 0) NULL,[securitypremiumaccount] [numeric](18, 0) NULL,[DebenturesRedemptionReserve] [numeric](18, 0) NULL,[RevaluationReserve] [numeric](18, 0) NULL,[ShareOptAmount] [numeric](18, 0) NULL,[OtherReserve] [numeric](18, 0) NULL,[Profitlossaccount] [numeric](18, 0) NULL,[MoneyShareWarrent] [numeric](18, 0) NULL,[SharePendingLessOne] [numeric](18, 0) NULL,[SharePendingMoreOne] [numeric](18, 0) NULL,[BondsForeignCurrency] [numeric](18, 0) NULL,[BondsRupee] [numeric](18, 0) NULL,[ForeginCurrencyLoan] [numeric](18, 0) NULL,[SecLoanFromBank] [numeric](18, 0) NULL,[SecLoanFromOther] [numeric](18, 0) NULL,[DeferredPaymentLiability] [numeric](18, 0) NULL,[DepositFromParties] [numeric](18, 0) NULL,[OtherDeposits] [numeric](18, 0) NULL,[LoansAndAdvanceFromParty] [numeric](18, 0) NULL,[OtherLoansAndAdvance] [numeric](18, 0) NULL,[LTMaturitiesFromParty] [numeric](18, 0) NULL,[DeferredtaxLiability] [numeric](18, 0) NULL,[OLTTradePayables] [numeric](18, 0) NULL,[OLTLiabilityOthers] [numeric](18, 0) NULL,[LTPForEmployee] [numeric](18, 0) NULL,[LTPFroOthers] [numeric](18, 0) NULL,[STLoanFromBank] [numeric](18, 0) NULL,[STLoanFromNonBank] [numeric](18, 0) NULL,[STLoanFromInstitute] [numeric](18, 0) NULL,[STLoanFromOthers] [numeric](18, 0) NULL,[STLoanPartyDeposits] [numeric](18, 0) NULL,[STLoanPartyLaonsAdv] [numeric](18, 0) NULL,[STLoanOtherLoansAdv] [numeric](18, 0) NULL,[STLoanOtherDeposits] [numeric](18, 0) NULL,[TPOutstandingMoreOne] [numeric](18, 0) NULL,[TPOthers] [numeric](18, 0) NULL,[Unpaidmatured] [numeric](18, 0) NULL,[LiabilityForLeasedAsset] [numeric](18, 0) NULL,[InterestAccured] [numeric](18, 0) NULL,[InterestAccuredDueOnLoan] [numeric](18, 0) NULL,[OCLIncomeRecInAdv] [numeric](18, 0) NULL,[Unpaiddividend] [numeric](18, 0) NULL,[Unpaidcallmoney] [numeric](18, 0) NULL,[OCLUnpaidDeposits] [numeric](18, 0) NULL,[OCLUnpaidDebenture] [numeric](18, 0) NULL,[OCLOtherPayable] [numeric](18, 0) NULL,[STPForEmployee] [numeric](18, 0) NULL,[ProvisionForIT] [numeric](18, 0) NULL,[ProvisionForWT] [numeric](18, 0) NULL,[Proposeddividend] [numeric](18, 0) NULL,[taxondividend] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[GrossBlock] [numeric](18, 0) NULL,[Depriciation] [numeric](18, 0) NULL,[TangibleImpairmentLoss] [numeric](18, 0) NULL,[IntangibleGrossBlock] [numeric](18, 0) NULL,[IntagibleAmortization] [numeric](18, 0) NULL,[IntangibleImpairmentLoss] [numeric](18, 0) NULL,[CapitalWorkInProgress] [numeric](18, 0) NULL,[FixedIntagibleAssets] [numeric](18, 0) NULL,[InvestmentInProperty] [numeric](18, 0) NULL,[EquityShare] [numeric](18, 0) NULL,[UnListedEquity] [numeric](18, 0) NULL,[PreferenceShare] [numeric](18, 0) NULL,[QuotedGovtOthSecurities] [numeric](18, 0) NULL,[Debenture] [numeric](18, 0) NULL,[MutualFunds] [numeric](18, 0) NULL,[Partnership] [numeric](18, 0) NULL,[OtherInvestments] [numeric](18, 0) NULL,[DeferredTaxAsset] [numeric](18, 0) NULL,[LTCapitalAdvance] [numeric](18, 0) NULL,[LTSecurityDeposits] [numeric](18, 0) NULL,[LTLoansAdvances] [numeric](18, 0) NULL,[LTOtherLoansAdvances] [numeric](18, 0) NULL,[LTBusinessProfession] [numeric](18, 0) NULL,[LTNotBusinessProfession] [numeric](18, 0) NULL,[LTGivenToShareholder] [numeric](18, 0) NULL,[ONCASecuredGoods] [numeric](18, 0) NULL,[ONCAUnsecuredGoods] [numeric](18, 0) NULL,[ONCADoubtful] [numeric](18, 0) NULL,[ONCAOthers] [numeric](18, 0) NULL,[ONCANonAssets] [numeric](18, 0) NULL,[CIListedEquity] [numeric](18, 0) NULL,[CIUnListedEquity] [numeric](18, 0) NULL,[CIPreferenceShare] [numeric](18, 0) NULL,[CIGovnOrTrustSecurity] [numeric](18, 0) NULL,[CIDebentureOrBonds] [numeric](18, 0) NULL,[CIMutualFunds] [numeric](18, 0) NULL,[CIPartnerShipFirm] [numeric](18, 0) NULL,[CIOtherInvestments] [numeric](18, 0) NULL,[RawMaterial] [numeric](18, 0) NULL,[WorkInProcess] [numeric](18, 0) NULL,[FinishedGood] [numeric](18, 0) NULL,[StockInProcess] [numeric](18, 0) NULL,[StoresAndSpares] [numeric](18, 0) NULL,[LooseTools] [numeric](18, 0) NULL,[InventriesOthers] [numeric](18, 0) NULL,[Oversixmonth] [numeric](18, 0) NULL,[TradeRecOthers] [numeric](18, 0) NULL,[BalanceWithBank] [numeric](18, 0) NULL,[ChaqueDraftInHands] [numeric](18, 0) NULL,[CashInHand] [numeric](18, 0) NULL,[CashAndCashEquOthers] [numeric](18, 0) NULL,[STLALoansAndAdvance] [numeric](18, 0) NULL,[STLAOthers] [numeric](18, 0) NULL,[STLAForBusOrProf] [numeric](18, 0) NULL,[STLANotForBusOrProf] [numeric](18, 0) NULL,[STLAGivenShareHolder] [numeric](18, 0) NULL,[OtherCurrentAsset] [numeric](18, 0) NULL);"
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing


        ' Built from an assignment followed by twenty-one += pieces. Every piece before the
        ' constraint line ends with a comma, so the column list stays continuous; the constraint
        ' piece ends with CLUSTERED, and the next piece opens the key list. ID is an int identity
        ' primary key. Names carrying prefixes such as cbo, txt, chk and msk are the real column
        ' names.
        Sql = "CREATE TABLE [dbo].[Form3CDMain]([ID] [int] IDENTITY(1,1) NOT NULL,[AssesseeNo] [bigint] NOT NULL,[AY] [nvarchar](10) NOT NULL,[FirstName] [nvarchar](100) NULL,[MiddleName] [nvarchar](100) NULL,"
        Sql += "[LastName] [nvarchar](100) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](100) NULL,"
        Sql += "[Pincode] [nvarchar](15) NULL,[CompanyState] [nvarchar](100) NULL,[PAN] [nvarchar](10) NULL,[cbo4YesNo] [nvarchar](10) NULL,[cboStatus] [nvarchar](50) NULL,"
        Sql += "[mskFromDate] [nvarchar](10) NULL,[mskToDate] [nvarchar](10) NULL,[txtFormPlace] [nvarchar](100) NULL,[cboCAName2] [nvarchar](100) NULL,[txtDesignation] [nvarchar](100) NULL,"
        Sql += "[txtCAFirstName] [nvarchar](100) NULL,[txtCAMiddleName] [nvarchar](100) NULL,[txtCALastName] [nvarchar](100) NULL,[txtCAFirmName] [nvarchar](100) NULL,[txtCAAddress1] [nvarchar](max) NULL,"
        Sql += "[txtCAAddress2] [nvarchar](max) NULL,[txtCACity] [nvarchar](100) NULL,[txtCAPin] [nvarchar](15) NULL,[cboCAState] [nvarchar](100) NULL,[txtCAMembershipNo] [nvarchar](100) NULL,"
        Sql += "[txtFRN] [nvarchar](100) NULL,[cbo9aYesNo] [nvarchar](10) NULL,[cbo9bYesNo] [nvarchar](10) NULL,[cbo10bYesNo] [nvarchar](10) NULL,[cbo11aYesNo] [nvarchar](10) NULL,"
        ' chk11b and chk11c are int, unlike the nvarchar(10) columns around them.
        Sql += "[chk11b] [int] NULL,[chk11c] [int] NULL,[cbo12YesNo] [nvarchar](10) NULL,[cboMethodOfAccounting] [nvarchar](100) NULL,[cbo13cYesNo] [nvarchar](10) NULL,[cbo13dYesNo] [nvarchar](10) NULL,"
        Sql += "[cbo14bYesNo] [nvarchar](10) NULL,[txtMethodOfValuation] [nvarchar](100) NULL,[txt21biii] [nvarchar](max) NULL,[txt21biv] [nvarchar](max) NULL,[txt21bv] [nvarchar](max) NULL,"
        Sql += "[txt21bvii] [nvarchar](max) NULL,[txt21bviii] [nvarchar](max) NULL,[cbo21dAYesNo] [nvarchar](10) NULL,[cbo21dBYesNo] [nvarchar](10) NULL,[txt21e] [nvarchar](max) NULL,"
        Sql += "[txt21f] [nvarchar](max) NULL,[txt21i] [nvarchar](max) NULL,[txt22] [nvarchar](max) NULL,[txt26] [nvarchar](max) NULL,[cbo27aYesNo] [nvarchar](10) NULL,"
        Sql += "[cbo28YesNo] [nvarchar](10) NULL,[cbo26YesNo] [nvarchar](10) NULL,[cbo29YesNo] [nvarchar](10) NULL,[cbo30YesNo] [nvarchar](10) NULL,[cbo31CYesNo] [nvarchar](10) NULL,"
        Sql += "[cbo32bYesNo] [nvarchar](10) NULL,[cbo32cYesNo] [nvarchar](10) NULL,[cbo32dYesNo] [nvarchar](10) NULL,[cbo32eYesNo] [nvarchar](10) NULL,[txt32c] [nvarchar](max) NULL,"
        Sql += "[txt32d] [nvarchar](max) NULL,[txt32e] [nvarchar](max) NULL,[cbo33YesNo] [nvarchar](10) NULL,[cbo34aYesNo] [nvarchar](10) NULL,[cbo34bYesNo] [nvarchar](10) NULL,"
        Sql += "[cbo34cYesNo] [nvarchar](10) NULL,[cbo37YesNo] [nvarchar](10) NULL,[cbo38YesNo] [nvarchar](10) NULL,[cbo39YesNo] [nvarchar](10) NULL,[txt37] [nvarchar](max) NULL,"
        ' The turnover, profit and percentage columns from here on are float and hold whatever is
        ' inserted; the database does not derive the percentages from the amounts.
        Sql += "[txt38] [nvarchar](max) NULL,[txt39] [nvarchar](max) NULL,[txtCYTurnover] [float] NULL,[txtPYTurnover] [float] NULL,[txtCYGrossProfit] [float] NULL,[txtPYGrossProfit] [float] NULL,"
        Sql += "[txtCYGPTurnoved] [float] NULL,[txtPYGPTurnoved] [float] NULL,[txtCYGPPercent] [float] NULL,[txtPYGPPercent] [float] NULL,[txtCYNetProfit] [float] NULL,[txtPYNetProfit] [float] NULL,"
        Sql += "[txtCYNetTurnover] [float] NULL,[txtPYNetTurnover] [float] NULL,[txtCYNetProfitPercent] [float] NULL,[txtPYNetProfitPercent] [float] NULL,[txtCYStockInTrade] [float] NULL,"
        Sql += "[txtPYStockInTrade] [float] NULL,[txtCYStockTurnover] [float] NULL,[txtPYStockTurnover] [float] NULL,[txtCYStockPercent] [float] NULL,[txtPYStockPercent] [float] NULL,"
        Sql += "[txtCYFinishGood] [float] NULL,[txtPYFinishGood] [float] NULL,[txtCYMaterialConsumed] [float] NULL,[txtPYMaterialConsumed] [float] NULL,[txtCYFinishPercent] [float] NULL,"
        Sql += "[txtPYFinishPercent] [float] NULL,CONSTRAINT [PK_Form3CDMain] PRIMARY KEY CLUSTERED"
        Sql += "([ID] Asc)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]);"
        ' The method's last command. As in every earlier block, an error here is skipped and the
        ' method simply returns.
        MyCommand = New SqlClient.SqlCommand(Sql, myConnection)
        MyCommand.ExecuteNonQuery()
        MyCommand = Nothing

        MyCommand = Nothing

    End Sub
End Class
