' Alters the tables of the database reached through cnTPIT by running a long, fixed sequence of
' ALTER TABLE, UPDATE, CREATE INDEX and DROP statements. The single shared method opens the
' connection when needed. For each change it puts the SQL text in StrSql, wraps it in a new
' SqlCommand bound to cnTPIT, and calls ExecuteNonQuery. On Error Resume Next turns every failing
' statement into a skip, so a change that is already in place (for example a column that already
' exists) just errors and is passed over. The method can therefore be run repeatedly against the
' same database, and each run retries every statement. Statements run strictly top to bottom, so
' where one table or column is touched more than once, the last statement that succeeds decides
' its final state.
Imports System.Data.SqlClient

Partial Public Class ClsCreateTable

    ''' <summary>
    ''' Takes no arguments and returns nothing. Its only results are the changes it makes to the
    ''' database behind cnTPIT and the last SQL text left in StrSql. Callers get no signal of which
    ''' statements succeeded, because every error is absorbed. The method never closes cnTPIT, so if
    ''' the opening step succeeded the connection is still open when the method returns.
    ''' </summary>
    Public Shared Sub AddColumnTable()

        ' Makes every run-time error in the rest of the method skip to the next statement. SQL
        ' Server rejects an ADD for a column that exists, an ALTER COLUMN or DROP COLUMN for one
        ' that does not, and a duplicate constraint or index name. ExecuteNonQuery then throws a
        ' SqlException, and execution resumes at the next StrSql assignment. Without this line the
        ' method would stop at the first change already applied, and nothing after it would run.
        On Error Resume Next
        ' VB evaluates this as (cnTPIT.State = ConnectionState.Open) = False, so Open is called
        ' whenever the state is anything but Open. Traced for a Closed connection: Closed = Open
        ' gives False, then False = False gives True, and Open runs. For an open connection: True
        ' = False gives False, so Open is skipped, which avoids the exception Open raises on an
        ' already open connection. If Open itself fails, that error is absorbed too, and every
        ' command below then fails the same way.
        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()


        ' The eight columns go in one ALTER TABLE ADD statement, and SQL Server applies such a
        ' statement as a whole. If any one of the listed names already exists in Form10IEDetls,
        ' the statement fails and none of the eight is added. A column that might already exist on
        ' its own therefore belongs in a separate statement. All eight are declared NULL, so
        ' existing rows simply take NULL and no default value is needed.
        StrSql = "alter TABLE [Form10IEDetls] Add [OptoutnewtaxPy] NVARCHAR (100) NULL," & _
        "[OptoutnewtaxAy] NVARCHAR (100) NULL," & _
        "[OptoutnewtaxDate] NVARCHAR (100) NULL," & _
        "[OptoutnewtaxAck] NVARCHAR (100) NULL," & _
        "[OptnewtaxPy] NVARCHAR (100) NULL," & _
        "[OptnewtaxAy] NVARCHAR (100) NULL," & _
        "[OptnewtaxDate] NVARCHAR (100) NULL," & _
        "[OptnewtaxAck] NVARCHAR (100) NULL"

        ' The command captures the current StrSql text when it is constructed. Reassigning StrSql
        ' afterwards does not change a command already built, which is why every step below builds
        ' a fresh command after setting the string.
        Dim oCom5 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ' Sends the statement and waits for it under the command's default timeout, since none is
        ' set here. The returned row count is not used. Any failure, including a timeout on a
        ' large table, surfaces as a SqlException that the error handler skips.
        oCom5.ExecuteNonQuery()
        ' Assigning Nothing only clears this local variable; the statement has already run by this
        ' point. Several blocks below leave this line out, and that makes no difference to what
        ' reaches the database.
        oCom5 = Nothing


        ' A single-column change like this one stands or falls alone. If Donation already has
        ' ArnNbr, only this statement is skipped and every other change still runs.
        StrSql = "alter TABLE [Donation] Add [ArnNbr] NVARCHAR (100) NULL"
        Dim oCom53 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        oCom53.ExecuteNonQuery()
        oCom53 = Nothing


        ' AOPTrustScheduleAI receives columns through many separate statements in this method,
        ' both singly and in groups. Because each group is its own statement, one group failing on
        ' an existing name does not block the others.
        StrSql = "alter TABLE [AOPTrustScheduleAI] Add [SchRSpecify] NVARCHAR (100) NULL"
        Dim oCom543 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        oCom543.ExecuteNonQuery()
        oCom543 = Nothing

        ' nvarchar(max) has no fixed length limit. An nvarchar(n) column, by contrast, rejects any
        ' value longer than n characters.
        StrSql = "Alter Table [ScheduleVC] add [PurposeOfContribution] NVARCHAR (max) NULL"
        Dim ocom544 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom544.ExecuteNonQuery()
        ocom544 = Nothing

        ' With a 100-character limit, an INSERT or UPDATE that writes a longer string into
        ' FYAccumulation is rejected by the server with a truncation error under the connection's
        ' default settings. The value is not silently shortened.
        StrSql = "Alter Table [AOPTrustSchDesc] add [FYAccumulation] NVARCHAR (100) NULL"
        Dim ocom545 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom545.ExecuteNonQuery()
        ocom545 = Nothing

        ' numeric(18,0) stores whole numbers of up to 18 digits. A value such as 1234.6 written
        ' here is rounded to 1235, and a value of 10^18 or more fails with an overflow. The flag
        ' column added beside it holds at most 10 characters of text.
        StrSql = "alter TABLE [AOPTrustOtherInvestment] Add [IncomeFromInvestment] numeric(18,0)NULL," & _
        "[IsAmountExceed] NVARCHAR (10) NULL"
        Dim ocom546 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom546.ExecuteNonQuery()
        ocom546 = Nothing

        StrSql = "alter TABLE [ScheduleJ_A1] Add [TotalAmtDepositedBack] numeric(18,0)NULL," & _
        "[AmtTaxed] numeric(18,0)NULL"
        Dim ocom547 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom547.ExecuteNonQuery()
        ocom547 = Nothing

        StrSql = "alter TABLE [AOPTrustScheduleAI] Add [SpecifiedDate115TD] NVARCHAR (50) NULL"
        Dim ocom55 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom55.ExecuteNonQuery()
        ocom55 = Nothing

        ' In the shown statements, the _C and _R columns of a pair are added together in one
        ' statement. After this method, a table therefore has both members of a pair from these
        ' statements or neither.
        StrSql = "Alter TABLE [AOPTrustScheduleAI] Add [CompensationER_C] numeric(18,0)NULL," & _
        "[CompensationER_R] numeric(18,0)NULL"
        Dim ocom60 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom60.ExecuteNonQuery()
        ocom60 = Nothing

        StrSql = "Alter TABLE [AOPTrustScheduleAI] Add [RepairER_C] numeric(18,0)NULL," & _
        "[RepairER_R] numeric(18,0)NULL"
        Dim ocom62 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom62.ExecuteNonQuery()
        ocom62 = Nothing

        StrSql = "Alter TABLE [AOPTrustScheduleAI] Add [RentER_C] numeric(18,0)NULL," & _
        "[RentER_R] numeric(18,0)NULL"
        Dim ocom63 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom63.ExecuteNonQuery()
        ocom63 = Nothing

        ' This is the largest group of pair columns added at once, so it depends most on the
        ' all-or-nothing rule. Any single one of these names already present in AOPTrustScheduleAI
        ' prevents all of them from being created. A new column placed in its own statement
        ' further down stays independent of this group.
        StrSql = "Alter Table [AOPTrustScheduleAI] add [OthThanCorpusER_C]numeric(18,0)NULL," & _
        "[OthThanCorpusER_R] numeric(18,0)NULL," & _
                                     "[RatesTaxPaidPayGovtER_C] numeric(18,0)NULL," & _
                                     "[RatesTaxPaidPayGovtER_R] numeric(18,0)NULL," & _
                                     "[AuditFeeER_C]numeric(18,0)NULL," & _
                                     "[AuditFeeER_R]numeric(18,0)NULL," & _
                                     "[TotothRevExpER_C]numeric(18,0)NULL," & _
                                     "[TotothRevExpER_R]numeric(18,0)NULL," & _
                                     "[ExpTotalER_C]numeric(18,0)NULL," & _
                                     "[ExpTotalER_R]numeric(18,0)NULL," & _
                                     "[BadDebtsER_C]numeric(18,0)NULL," & _
                                     "[BadDebtsER_R]numeric(18,0)NULL," & _
                                     "[ProvisionER_C]numeric(18,0)NULL," & _
                                     "[ProvisionER_R]numeric(18,0)NULL," & _
                                     "[InterestER_C]numeric(18,0)NULL," & _
                                     "[InterestER_R]numeric(18,0)NULL," & _
                                     "[ProvisionER2_C]numeric(18,0)NULL," & _
                                     "[ProvisionER2_R]numeric(18,0)NULL," & _
                                     "[InterestER2_C]numeric(18,0)NULL," & _
                                     "[InterestER2_R]numeric(18,0)NULL," & _
                                     "[RentER2_C]numeric(18,0)NULL," & _
                                     "[RentER2_R]numeric(18,0)NULL," & _
                                     "[RepairER2_C]numeric(18,0)NULL," & _
                                     "[RepairER2_R]numeric(18,0)NULL," & _
                                     "[CorpusER_C]numeric(18,0)NULL," & _
                                     "[CorpusER_R]numeric(18,0)NULL," & _
                                     "[CompensationER2_C]numeric(18,0)NULL," & _
                                     "[CompensationER2_R]numeric(18,0)NULL," & _
                                     "[ER111c_C]numeric(18,0)NULL," & _
                                     "[ER111c_R]numeric(18,0)NULL," & _
                                     "[ERTrust_C]numeric(18,0)NULL," & _
                                     "[ERTrust_R]numeric(18,0)NULL," & _
                                     "[EROthDis_C]numeric(18,0)NULL," & _
                                     "[EROthDis_R]numeric(18,0)NULL," & _
                                     "[InsuranceER2_C]numeric(18,0)NULL," & _
                                     "[InsuranceER2_R]numeric(18,0)NULL," & _
                                     "[WorkStafWelfareExpER2_C]numeric(18,0)NULL," & _
                                     "[WorkStafWelfareExpER2_R]numeric(18,0)NULL," & _
                                     "[EntertainHospitER2_C]numeric(18,0)NULL," & _
                                     "[EntertainHospitER2_R]numeric(18,0)NULL," & _
                                     "[AdvertisementER2_C]numeric(18,0)NULL," & _
                                     "[AdvertisementER2_R]numeric(18,0)NULL," & _
                                     "[AuditFeeER2_C]numeric(18,0)NULL," & _
                                     "[AuditFeeER2_R]numeric(18,0)NULL," & _
                                     "[BarrowedFund_C]numeric(18,0)NULL," & _
                                     "[BarrowedFund_R]numeric(18,0)NULL," & _
                                     "[F1_C]numeric(18,0)NULL," & _
                                     "[F1_R]numeric(18,0)NULL," & _
                                     "[F2_C]numeric(18,0)NULL," & _
                                     "[F2_R]numeric(18,0)NULL," & _
                                     "[F3_C]numeric(18,0)NULL," & _
                                     "[F3_R]numeric(18,0)NULL"
        Dim ocom64 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom64.ExecuteNonQuery()
        ocom64 = Nothing

        StrSql = "Alter Table [AOPTrustDetails] Add [Twentysecondprovision] NVARCHAR (10) NULL"
        Dim ocom65 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom65.ExecuteNonQuery()

        ' The two ScheduleD columns are added in separate statements, so either can exist without
        ' the other, and a failure on one leaves the other change in effect.
        StrSql = "Alter TABLE [ScheduleD] Add [EarlieranyAYTaxAmt] numeric(18,0)NULL"
        Dim ocom66 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom66.ExecuteNonQuery()
        ocom66 = Nothing

        StrSql = "Alter TABLE [ScheduleD] Add [Amtreqrdtoapp] numeric(18,0)NULL"
        Dim ocom67 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom67.ExecuteNonQuery()
        ocom67 = Nothing

        StrSql = "Alter TABLE [AOPTrustDetailsofAmountAccumulated] Add [EarlierAYTaxAmt] numeric(18,0)NULL"
        Dim ocom68 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom68.ExecuteNonQuery()
        ocom68 = Nothing

        StrSql = "Alter TABLE [AOPTrustDetailsofAmountAccumulated] Add [BalanceAvailApp] numeric(18,0)NULL"
        Dim ocom69 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom69.ExecuteNonQuery()
        ocom69 = Nothing

        ' SalaryForm16 is widened at several points in this method. Each of those additions is a
        ' separate statement, so their order among themselves does not change the final set of
        ' columns.
        StrSql = "Alter TABLE [SalaryForm16] Add [Relief89AClaimed] numeric(18,0)NULL"
        Dim ocom70 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom70.ExecuteNonQuery()
        ocom70 = Nothing

        ' Table names appear both bracketed and bare in this method. Brackets are only required
        ' for names that clash with keywords or contain special characters, so [Form10IEDetls] and
        ' Form10IEDetls address the same table.
        StrSql = "ALTER TABLE Form10IEDetls Add [OptedNewRegimeEarlierYear] NVARCHAR (100) NULL," & _
        "[OptedOutNewRegimeEarlierYear] NVARCHAR (100) NULL," & _
        "[exercised_OptedoutAY] NVARCHAR (100) NULL," & _
        "[exercised_OptedoutDate] NVARCHAR (100) NULL," & _
        "[exercised_OptedoutAck] NVARCHAR (100) NULL"
        Dim ocom71 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom71.ExecuteNonQuery()
        ocom71 = Nothing

        ' ALTER COLUMN converts every stored value to the new type. If any existing row holds a
        ' value that numeric(18,0) cannot take, the server rejects the whole statement and col11
        ' keeps its old type. The next run of the method tries again.
        StrSql = "ALTER TABLE AISReport ALTER COLUMN [col11] numeric(18,0)NULL"
        Dim ocom72 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom72.ExecuteNonQuery()
        ocom72 = Nothing


        ' The trailing semicolon only ends the statement and has no other effect on the result.
        StrSql = "ALTER TABLE AISReport ALTER COLUMN [col7] numeric(18,0)NULL;"
        Dim ocom73 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom73.ExecuteNonQuery()
        ocom73 = Nothing

        ' ReturnInfo.[status] is changed several times in this method, ending with a change to
        ' nvarchar(200). Statements run in order, so the last one that succeeds sets the type.
        ' Narrowing to 200 fails when any stored status is longer than 200 characters, and in that
        ' case the column stays nvarchar(max).
        StrSql = "ALTER TABLE ReturnInfo ALTER COLUMN [status] [nvarchar](max);"
        Dim ocom74 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom74.ExecuteNonQuery()
        ocom74 = Nothing

        ' Adding a primary key fails, and is skipped, in any of these cases: RowId contains NULLs
        ' or duplicate values, the table already has a primary key, or a constraint named PK_RowId
        ' already exists in the schema. Once it succeeds, later inserts with a repeated RowId are
        ' rejected.
        StrSql = "ALTER TABLE tblProceedings ADD CONSTRAINT PK_RowId PRIMARY KEY(RowId)"
        Dim ocom75 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom75.ExecuteNonQuery()
        ocom75 = Nothing

        StrSql = "Alter TABLE [CGInstallmentBreakup] Add [VDA] numeric(18,0)NULL"
        Dim ocom76 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom76.ExecuteNonQuery()
        ocom76 = Nothing

        StrSql = "ALTER TABLE ReturnInfo ALTER COLUMN [status] [nvarchar](max);"
        Dim ocom77 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom77.ExecuteNonQuery()
        ocom77 = Nothing

        ' Changing a column's type may make the server check or rewrite every row. On a large
        ' ReturnInfo that can run past the command timeout, and a timeout is absorbed like any
        ' other error, so the column keeps its old type.
        StrSql = "ALTER TABLE ReturnInfo ALTER COLUMN WithinDueDate [nvarchar](max);"
        Dim ocom78 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom78.ExecuteNonQuery()
        ocom78 = Nothing

        StrSql = "Alter Table [AOPTrustScheduleAI] add [ECCorpusFund]numeric(18,0)NULL,[ECIncAccumulatedEarlierYr] numeric(18,0)NULL,[AmountNotPaidPY] numeric(18,0)NULL,[AmountPaidPY] numeric(18,0)NULL"
        Dim ocom79 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom79.ExecuteNonQuery()
        ocom79 = Nothing

        StrSql = "Alter TABLE [TDSDetails] Add [SpouseInc] numeric(18,0)NULL"
        Dim ocom9 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom9.ExecuteNonQuery()
        ocom9 = Nothing

        ' A text column changed to a new length keeps its data only if every stored value fits.
        ' Any EmpCat value longer than 200 characters makes the server reject this change.
        StrSql = "alter table [AssesseeInfo] alter column EmpCat [nvarchar](200) NULL; "
        Dim ocom10 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom10.ExecuteNonQuery()

        StrSql = "alter TABLE [SATax] Add [UpdatedSec] NVARCHAR (50) NULL"
        Dim ocom11 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom11.ExecuteNonQuery()

        ' Four BussYesNoDtls columns are added together, so an existing AckDate, Ackno, PreAYYN or
        ' PreAY blocks all four.
        StrSql = "alter TABLE [BussYesNoDtls] Add [AckDate] NVARCHAR (50) NULL, [Ackno] NVARCHAR (50) NULL,[PreAYYN] NVARCHAR (100) NULL,[PreAY] NVARCHAR (50) NULL;"
        Dim ocom12 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom12.ExecuteNonQuery()

        ' On a database where ScheduleK has no AadharNo yet, this ALTER COLUMN fails. The column
        ' is then created later in this method by an ADD, also as nvarchar(max) NULL, so either
        ' path ends with the same type.
        StrSql = "alter table [ScheduleK] alter column AadharNo [nvarchar](max) NULL; "
        Dim ocom14 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom14.ExecuteNonQuery()


        StrSql = "Alter Table [AOPTrustDetailsofAmountAccumulated] add [BalanceAmount]numeric(18,0)NULL,[AmountInvested]numeric(18,0)NULL,[AmountInvestedInOtherMode]numeric(18,0)NULL,[AmountNotUtilized]numeric(18,0)NULL,[AmountDeemedUs11]numeric(18,0)NULL"
        Dim ocom15 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom15.ExecuteNonQuery()
        ocom15 = Nothing

        StrSql = "Alter Table [AOPTrustScheduleAI] add [ER111c]numeric(18,0)NULL,[ERTrust]numeric(18,0)NULL,[EROthDis]numeric(18,0)NULL,[BarrowedFund]numeric(18,0)NULL,[F1]numeric(18,0)NULL,[F2]numeric(18,0)NULL,[F3]numeric(18,0)NULL"
        Dim cold4 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        cold4.ExecuteNonQuery()
        cold4 = Nothing

        ' The two ALTER COLUMN statements are joined with a semicolon and sent as one batch in a
        ' single call. An error raised by the batch arrives as one exception and is skipped as one
        ' failure, so the code cannot tell which of the two statements took effect.
        StrSql = "alter table [ScheduleLA] alter column BooksMaintained [nvarchar](max) NULL; "
        StrSql = StrSql & "alter table ScheduleLA alter column VoluntaryContribution [nvarchar](max) NULL"
        Dim ocom16 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom16.ExecuteNonQuery()



        StrSql = "Alter Table [ScheduleVC] add [Foreign_corpusOth]numeric(18,0)NULL,[TotForeign_corpus]numeric(18,0)NULL,[Local_corpus80G2b]numeric(18,0)NULL,[Local_corpusOth]numeric(18,0)NULL"
        Dim ocom18 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom18.ExecuteNonQuery()
        ocom18 = Nothing


        ' Altering to nvarchar(max) accepts any existing value that SQL Server can convert to
        ' text, so this change rarely fails on the data itself.
        StrSql = "alter table [AOPTrustInvestmentSection11of5] alter column InvestmentDate [nvarchar](max) NULL; "
        Dim ocom19 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom19.ExecuteNonQuery()


        ' AOPRegNo and AOPRegDate go in separate statements, so an existing AOPRegNo does not stop
        ' AOPRegDate from being added.
        StrSql = "Alter Table [AOPTrustUnderOthITADtls] Add [AOPRegNo] NVARCHAR (max) NULL"
        Dim ocom23 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom23.ExecuteNonQuery()

        StrSql = "Alter Table [AOPTrustUnderOthITADtls] Add [AOPRegDate] NVARCHAR (100) NULL"
        Dim ocom24 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom24.ExecuteNonQuery()

        StrSql = "Alter Table [Form10BD] Add [RevisedType] NVARCHAR (100) NULL"
        Dim ocom25 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom25.ExecuteNonQuery()

        StrSql = "Alter Table [Form10BD] Add [ReturnType] NVARCHAR (100) NULL"
        Dim ocom26 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom26.ExecuteNonQuery()

        ' The three ALTER COLUMN statements are separated only by line breaks. T-SQL needs no
        ' semicolons between them, and all three go to the server as one batch in one call, so an
        ' error again shows up as one exception for the whole call.
        StrSql = "alter table BussYesNoDtls alter column DeemedSecApp [nvarchar](100) NULL " & vbCrLf
        StrSql = StrSql & "alter table BussYesNoDtls alter column Exceed1Crore [nvarchar](100) NULL " & vbCrLf
        StrSql = StrSql & "alter table BussYesNoDtls alter column AgregateExp [nvarchar](100) NULL"
        Dim ocom27 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom27.ExecuteNonQuery()
        ocom27 = Nothing

        ' The brackets around the type name, as in [nvarchar](100), are optional and do not change
        ' the declared type.
        StrSql = "Alter TABLE [DemadStatus] Add [AccruedInt][nvarchar](100) NULL,[PendingPayment][nvarchar](50) NULL,[ResponceType] [nvarchar](50) NULL"
        Dim ocom28 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom28.ExecuteNonQuery()
        ocom28 = Nothing

        ' If DemadStatus has no DateofService when this runs, the ALTER fails. The column can then
        ' come only from the later ADD that creates it as nvarchar(max) together with
        ' ModeofService.
        StrSql = "Alter TABLE [DemadStatus] alter column [DateofService][nvarchar](200) NULL"
        Dim ocom29 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom29.ExecuteNonQuery()
        ocom29 = Nothing

        StrSql = "Alter TABLE [DemadStatus] alter column [uploadBy][nvarchar](200) NULL"
        Dim ocom30 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom30.ExecuteNonQuery()
        ocom30 = Nothing

        StrSql = "Alter TABLE [Form10IEDetls] Add [CurrentAYStatus][nvarchar](100) NULL,[NewTaxRegimeAY2122][nvarchar](50) NULL"
        Dim ocom31 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom31.ExecuteNonQuery()
        ocom31 = Nothing

        StrSql = "Alter TABLE [SalMain] Add [EmpType][nvarchar](max) NULL"
        Dim ocom32 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom32.ExecuteNonQuery()
        ocom32 = Nothing

        StrSql = "Alter TABLE [Ass_ResidentStatus] Add [clauseiv7provisio139i][nvarchar](10) NULL"
        Dim ocom33 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom33.ExecuteNonQuery()
        ocom33 = Nothing

        ' Writing the type as [numeric](18, 0) is equivalent to numeric(18,0). The brackets and
        ' spacing vary across these statements without changing the result.
        StrSql = "Alter TABLE [SalaryForm16] Add [IncomeNotified89A][numeric](18, 0) NULL,[IncomeNotifiedOther89A][numeric](18, 0) NULL"
        Dim ocom34 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom34.ExecuteNonQuery()
        ocom34 = Nothing

        ' decimal(18,2) keeps two decimal places, so a ratio of 33.333 is stored as 33.33 and
        ' 66.666 as 66.67. Existing values are rounded the same way during the change.
        StrSql = "alter table AOPIncomeAllocation alter column profitRatio Decimal(18, 2) null"
        Dim ocom35 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom35.ExecuteNonQuery()
        ocom35 = Nothing

        StrSql = "Alter TABLE [FinDepComAct] Add [DepProfit][numeric](18, 0) NULL"
        Dim ocom36 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom36.ExecuteNonQuery()
        ocom36 = Nothing

        StrSql = "alter table RegistrationDetails add [TPCRN] [nvarchar](max) NULL"
        Dim ocom37 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom37.ExecuteNonQuery()
        ocom37 = Nothing

        ' Master gains columns col18 to col22 through separate statements spread over this method,
        ' each nvarchar(max) NULL. Their creation order only affects the position of the columns
        ' in the table, not queries that read them by name.
        StrSql = "Alter TABLE [Master] Add [col21] [nvarchar](max) NULL,[col22] [nvarchar](max) NULL"
        Dim ocom38 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom38.ExecuteNonQuery()
        ocom38 = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [PAPostOffice] NVARCHAR (Max) NULL"
        Dim ocom39 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom39.ExecuteNonQuery()

        ' Because this change widens CGType to nvarchar(max), no existing value can be too long
        ' for it.
        StrSql = "Alter Table [capitalGain] ALTER COLUMN [CGType] NVARCHAR (Max) NULL"
        Dim ocom41 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom41.ExecuteNonQuery()

        ' Left(AY,7) keeps the first seven characters of every AY value in ReturnInfo. For
        ' example, 'ABCDEFGHIJ' becomes 'ABCDEFG', a value of seven or fewer characters is
        ' unchanged, and NULL stays NULL. A second run finds nothing longer than seven characters,
        ' so repeating the statement has no further effect.
        StrSql = "update returnInfo Set AY=Left(AY,7)"
        Dim ocom42 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom42.ExecuteNonQuery()
        ocom42 = Nothing

        ' AuditReportInfo.AY is trimmed with the same seven-character rule, so the two tables hold
        ' AY values of the same length after both updates.
        StrSql = "update AuditReportInfo Set AY=Left(AY,7)"
        Dim ocom42a As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom42a.ExecuteNonQuery()
        ocom42a = Nothing

        ' LIKE 'Original%' matches any type that begins with Original. For example, 'Original - x'
        ' becomes 'Original', and a row already equal to 'Original' is rewritten with the same
        ' value. Whether 'original' in lower case matches depends on the database collation.
        StrSql = "update ReturnInfo set [type]='Original' where [type] like 'Original%'"
        Dim ocom43 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom43.ExecuteNonQuery()
        ocom43 = Nothing

        ' This collapses types that begin with Revised in the same way. A value beginning with
        ' Original cannot match here, so the two updates do not affect each other's rows.
        StrSql = "update ReturnInfo set [type]='Revised' where [type] like 'Revised%'"
        Dim ocom44 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom44.ExecuteNonQuery()
        ocom44 = Nothing

        StrSql = "Alter TABLE [CGInvestment] Add [CapitalGain][numeric](18, 0) NULL"
        Dim ocom45 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom45.ExecuteNonQuery()
        ocom45 = Nothing

        StrSql = "Alter TABLE [HPStandard] Add [ArrearsRent] [numeric](18, 0) NULL"
        Dim ocom46 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom46.ExecuteNonQuery()
        ocom46 = Nothing

        StrSql = "Alter TABLE [Donation80GGA] Add [CashAmtDate] [nvarchar](20) NULL"
        Dim ocom47 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom47.ExecuteNonQuery()
        ocom47 = Nothing

        StrSql = "Alter TABLE [CGBuyer] Add [Buystate] [nvarchar](Max) NULL"
        Dim ocom48 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom48.ExecuteNonQuery()
        ocom48 = Nothing

        StrSql = "Alter TABLE [SMSMaster] Add [TempletId] [nvarchar](50) NULL"
        Dim ocom49 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom49.ExecuteNonQuery()

        StrSql = "Alter TABLE [SMSOption] Add [TempletId] [nvarchar](50) NULL"
        Dim ocom50 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom50.ExecuteNonQuery()

        StrSql = "Alter TABLE [OSDividendIncDtls] Add [DivDesc] [nvarchar](max) NULL"
        Dim ocom51 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom51.ExecuteNonQuery()

        ' bigint holds 64-bit whole numbers. Existing OthIncome rows get NULL for SrNo, and this
        ' statement fills in no numbers.
        StrSql = "Alter Table [OthIncome] Add [SrNo] bigInt NULL"
        Dim ocom52 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom52.ExecuteNonQuery()
        ocom52 = Nothing

        ' Leading spaces in the SQL text are ignored by the parser.
        StrSql = " Alter table [HPStandard] add [CapitalBorrowedNewRegime] [numeric](18, 0) NULL"
        Dim ocom52a As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom52a.ExecuteNonQuery()


        StrSql = "ALTER TABLE [SalaryForm16] Add [EntAllowNewRegime] [numeric](18, 0) NULL"
        Dim ocom52b As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom52b.ExecuteNonQuery()

        StrSql = "ALTER TABLE [SalaryForm16] Add [ProfTaxNewRegime] [numeric](18, 0) NULL"
        Dim ocom52aa As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom52aa.ExecuteNonQuery()

        StrSql = "ALTER TABLE [SalaryForm16] Add [ProfTaxNewRegime] [numeric](18, 0) NULL"
        Dim ocom52c As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom52c.ExecuteNonQuery()

        StrSql = "ALTER TABLE [UnabsorbedDepreciation] Add [DepAmt115BAA] [numeric](18, 0) NULL"
        Dim ocom52ab As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom52ab.ExecuteNonQuery()

        StrSql = "ALTER TABLE [UnabsorbedDepreciation] Add [AllowAmtof115BAA] [numeric](18, 0) NULL"
        Dim ocom52abc As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom52abc.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] Add [ISSTTPaid] [numeric](18, 0) NULL"
        Dim ocom52abd As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom52abd.ExecuteNonQuery()

        StrSql = "Alter TABLE [AssesseeInfo] Add [CompITR7] [nvarchar](10) NULL"
        Dim ocom53a As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom53a.ExecuteNonQuery()

        ' The double space after ALTER COLUMN is ignored. KeyPersonsDetails columns are each
        ' changed in their own statement, so a missing column stops only its own change.
        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN  [KeyPersonName] NVARCHAR (Max) NULL"
        Dim ocom53b As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom53b.ExecuteNonQuery()

        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [Designation] NVARCHAR (Max) NULL"
        Dim ocom53ba As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom53ba.ExecuteNonQuery()

        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [Address] NVARCHAR (Max) NULL"
        Dim ocom53bb As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom53bb.ExecuteNonQuery()

        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [City] NVARCHAR (Max) NULL"
        Dim ocom53bc As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom53bc.ExecuteNonQuery()


        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [State] NVARCHAR (Max) NULL"
        Dim ocom53bd As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom53bd.ExecuteNonQuery()

        ' Pincode is narrowed to 50 characters. Any stored value longer than that makes the server
        ' reject this one statement.
        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [Pincode] NVARCHAR (50) NULL"
        Dim ocom53be As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom53be.ExecuteNonQuery()

        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [PAN]NVARCHAR (50) NULL"
        Dim ocom53bf As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom53bf.ExecuteNonQuery()

        ' If KeyPersonsDetails has no DIN column when this runs, the ALTER fails and the column is
        ' created later in this method as nvarchar(50). In that case it becomes nvarchar(max) only
        ' on a following run of the method.
        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [DIN] NVARCHAR (Max) NULL"
        Dim ocom53bg As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom53bg.ExecuteNonQuery()

        ' The four OwnerInfo columns are widened by separate statements. A failure on one, such as
        ' a missing column, leaves the other three changes in effect.
        StrSql = "Alter Table [OwnerInfo] ALTER COLUMN  [OwnerName] [nvarchar](max) NULL"
        Dim ocom54 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom54.ExecuteNonQuery()

        StrSql = "Alter Table [OwnerInfo] ALTER COLUMN [OwnerPAN] [nvarchar](max) NULL"
        Dim ocom54a As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom54a.ExecuteNonQuery()

        StrSql = "Alter Table [OwnerInfo] ALTER COLUMN [OwnerAdd] [nvarchar](max) NULL"
        Dim ocom54b As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom54b.ExecuteNonQuery()

        StrSql = "Alter Table [OwnerInfo] ALTER COLUMN [OwnerCity] [nvarchar](max) NULL"
        Dim ocom54c As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom54c.ExecuteNonQuery()

        ' The colon puts two VB statements on one line. The command runs before its reference is
        ' cleared, exactly as in the multi-line blocks.
        StrSql = "Alter Table [OthPersonIncome] add [MinorAadhar] NVARCHAR (50) NULL"
        Dim o6ix As New SqlClient.SqlCommand(StrSql, cnTPIT)
        o6ix.ExecuteNonQuery() : o6ix = Nothing

        ' The string continues with & at each line end and no underscore, which VB allows after a
        ' binary operator. The seven columns are added as one all-or-nothing statement.
        StrSql = "ALTER TABLE [NewTaxRegimeInc] Add [SalaryIncAftSetoff] Decimal(18,0) NULL,[HPIncAftSetoff] Decimal(18,0) NULL,[BPIncAftSetoff] Decimal(18,0) NULL," &
                 "[SpeculationAftSetOff] Decimal(18,0) NULL, [SpecifiedAftSetoff] Decimal(18,0) NULL," &
                 "[STCGAppAfterSetoff] Decimal(18,0) NULL,[OSIncAftSetoff] Decimal(18,0) NULL"
        Dim ocom80 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom80.ExecuteNonQuery()
        ocom80 = Nothing

        ' Dropping a column discards its data in every row, and running the method again cannot
        ' restore it. The drop fails, and is skipped, when TaxRegime is already gone or when an
        ' index, constraint or default still depends on it.
        StrSql = "ALTER TABLE Ass_ResidentStatus DROP COLUMN TaxRegime"
        Dim ocom81 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom81.ExecuteNonQuery()
        ocom81 = Nothing

        ' numeric(18,4) keeps four decimal places and 14 digits before the point. During the
        ' change, extra decimals are rounded, so 15.123456 becomes 15.1235. An existing value with
        ' more than 14 integer digits cannot convert and blocks the change.
        StrSql = "ALTER TABLE [Form3CDDepreciationMain] ALTER COLUMN [Rate] [numeric](18, 4) NULL"
        Dim ocom82 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom82.ExecuteNonQuery()
        ocom82 = Nothing

        ' TINYINT holds whole numbers from 0 to 255. A NoProperty value outside that range is
        ' rejected on write.
        StrSql = "Alter TABLE [HPOtherDetail] add [NoProperty] TINYINT NULL"
        Dim ocom205 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom205.ExecuteNonQuery()
        ocom205 = Nothing

        ' The name AadharNo is given different lengths in different tables in this method: max
        ' here, 200 in AssesseeInfo, and 50 in BussPartner. Code that copies an AadharNo value
        ' from one table to another must fit the smaller target.
        StrSql = "Alter TABLE [ShareHolderDetails] Add [AadharNo] [nvarchar](max) NULL"
        Dim ocom22 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom22.ExecuteNonQuery()
        ocom22 = Nothing

        StrSql = "Alter TABLE [OwnerInfo] Add [AadharNo] [nvarchar](max) NULL"
        Dim ocom222 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom222.ExecuteNonQuery()
        ocom222 = Nothing

        StrSql = "Alter TABLE [KeyPersonsDetails] Add [AadharNo] [nvarchar](max) NULL"
        Dim ocom223 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom223.ExecuteNonQuery()
        ocom223 = Nothing

        ' numeric(20,0) allows whole numbers of up to 20 digits, two more than the numeric(18,0)
        ' used elsewhere. The four GSTDetails columns are added together, so an existing one
        ' blocks the other three.
        StrSql = "Alter TABLE GSTDetails Add [ARN] [nvarchar](20) NULL,[Dateoffiling] [nvarchar](20) NULL ,[ReturnPeriod] [nvarchar](20) NULL,[TaxableTurnover] [numeric](20,0) NULL"
        Dim ocom224 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom224.ExecuteNonQuery()


        StrSql = "ALTER TABLE [GSTDetails] ALTER COLUMN [GSTAmt] [numeric](18, 4) NULL"
        Dim ocom225 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom225.ExecuteNonQuery()

        ' This and the following ALTER COLUMN statements move capitalGain's amount columns to
        ' numeric(18,4) one at a time. Each is independent, so a missing column or a value that
        ' will not convert stops only its own statement.
        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [AdvMoneyRet] [numeric](18, 4) NULL"
        Dim ocom226 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom226.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [PurchasePrice] [numeric](18, 4) NULL"
        Dim ocom227 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom227.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN COA [numeric](18, 4) NULL"
        Dim ocom228 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom228.ExecuteNonQuery()

        ' On a database without NoofShare, this ALTER fails. The column is then created, already
        ' as numeric(18,4), by the later ADD that also introduces ISINCode, SalePricePerShare and
        ' FMVPerShare.
        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN NoofShare [numeric](18, 4) NULL"
        Dim ocom229 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom229.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN SalePricePerShare [numeric](18, 4) NULL"
        Dim ocom230 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom230.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN FMVPerShare [numeric](18, 4) NULL"
        Dim ocom231 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom231.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [SalePrice] [numeric](18, 4) NULL"
        Dim ocom232 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom232.ExecuteNonQuery()

        ' Because this ALTER COLUMN runs before the later ADD of FMV, a database that lacks FMV
        ' gets it from that ADD as numeric(18,0). It reaches numeric(18,4) only when the method
        ' runs again.
        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [FMV] [numeric](18, 4) NULL"
        Dim ocom233 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom233.ExecuteNonQuery()


        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [CapitalGain] [numeric](18, 4) NULL"
        Dim ocom234 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom234.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [CapitalGainShares] [numeric](18, 4) NULL"
        Dim ocom235 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom235.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [TotalLTCG] [numeric](18, 4) NULL"
        Dim ocom236 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom236.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [TotalSTCG] [numeric](18, 4) NULL"
        Dim ocom237 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom237.ExecuteNonQuery()

        StrSql = "Alter Table [CGDeemed] add [AmountUtilizedAftMarch20] numeric(18,0) NULL"
        Dim ocom238 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom238.ExecuteNonQuery()
        ocom238 = Nothing

        ' bigint stores whole numbers only, so a Deduction35AD amount keeps no fractional part.
        StrSql = "Alter Table AOPCoTrustGenInfo Add Deduction35AD bigint null"
        Dim ocom239 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom239.ExecuteNonQuery()
        ocom239 = Nothing

        StrSql = "Alter TABLE [Master] Add [col20] [nvarchar](max) NULL"
        Dim ocom240 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom240.ExecuteNonQuery()
        ocom240 = Nothing

        StrSql = "Alter Table [BussOtherInfo] add [AudFrmAadhaar] [nvarchar](50) NULL"
        Dim ocom241 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom241.ExecuteNonQuery()
        ocom241 = Nothing

        StrSql = "ALTER TABLE HPTenantDetails Add [TANOfTenant] [nvarchar](50) NULL"
        Dim ocom242 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom242.ExecuteNonQuery()
        ocom242 = Nothing

        StrSql = "ALTER TABLE HPTenantDetails Add [AadharOfTenant] [nvarchar](50) NULL"
        Dim ocom243 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom243.ExecuteNonQuery()
        ocom243 = Nothing

        StrSql = "ALTER TABLE HPCownerDetails Add [AadharOfCowner] [nvarchar](50) NULL"
        Dim ocom244 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom244.ExecuteNonQuery()
        ocom244 = Nothing


        StrSql = "ALTER TABLE DDTDetails Add [SecUnderDividendDlrd] [nvarchar](50) NULL"
        Dim ocom245 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom245.ExecuteNonQuery()
        ocom245 = Nothing

        ' workStatus is limited to 50 characters after this change, and the change itself fails if
        ' any stored value is longer.
        StrSql = "ALTER TABLE [ReturnFile] ALTER COLUMN [workStatus] [nvarchar](50) NULL"
        Dim ocom246 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom246.ExecuteNonQuery()
        ocom246 = Nothing

        ' Four nvarchar(Max) columns are added to AOPTrustUnderITADtls in one statement, so they
        ' appear together or not at all.
        StrSql = "ALTER TABLE AOPTrustUnderITADtls Add [AppnForRegAsPerNewProv] [nvarchar](Max) NULL,[SectionRegnApplied] [nvarchar](Max) NULL,[DateOfAppnRegnOrApprPrv] [nvarchar](Max) NULL,[SecExempOptUndNewProvsn] [nvarchar](Max) NULL"
        Dim ocom247 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom247.ExecuteNonQuery()
        ocom247 = Nothing

        StrSql = "ALTER TABLE AOPIncomeAllocation Add [LLPNo] Nvarchar(50) NULL,[IntRate] Nvarchar(10) NULL,[AadharNo] Nvarchar(20) NULL"
        Dim ocom248 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom248.ExecuteNonQuery()
        ocom248 = Nothing

        StrSql = "Alter Table [BfLosses] Add [STCGPTI] numeric(18,0) NULL"
        Dim ocom249 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom249.ExecuteNonQuery()
        ocom249 = Nothing

        StrSql = "Alter Table [BfLosses] Add [LTCGPTI] numeric(18,0) NULL"
        Dim ocom250 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom250.ExecuteNonQuery()
        ocom250 = Nothing

        ' These rate columns are numeric(18,0), so a rate such as 12.5 written to RateAsPerTreaty
        ' is stored as 13 after rounding. SecITAct is free text, and the whole group of four is
        ' added as one statement.
        StrSql = "Alter Table [CGDTAA] Add [RateAsPerTreaty] [numeric](18, 0) NULL,[SecITAct] [nvarchar](Max) NULL,[RateAsPerITAct] [numeric](18, 0) NULL,[ApplicableRate] [numeric](18, 0) NULL"
        Dim ocom251 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom251.ExecuteNonQuery()
        ocom251 = Nothing

        StrSql = "Alter Table [OtherAuditDetail] Add [AuditFlag]nvarchar(10) NULL"
        Dim ocom252 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom252.ExecuteNonQuery()
        ocom252 = Nothing

        StrSql = "Alter Table [OtherAuditReportDetail] Add [AuditFlag]nvarchar(10) NULL"
        Dim ocom253 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom253.ExecuteNonQuery()
        ocom253 = Nothing

        ' Because this ADD names both DateofService and ModeofService, it succeeds only on a table
        ' that has neither column. A table that already has DateofService keeps its current
        ' definition for that column.
        StrSql = "Alter Table [DemadStatus] Add [DateofService]nvarchar(max) NULL,[ModeofService] nvarchar(100) NULL"
        Dim ocom254 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom254.ExecuteNonQuery()
        ocom254 = Nothing


        StrSql = "ALTER TABLE [AOPTrustDetailsofAmountAccumulated] ALTER COLUMN [PurposeOfAccumulation] [nvarchar](Max) NULL"
        Dim ocom255 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom255.ExecuteNonQuery()

        ' SQL keywords are case-insensitive, so Null, NULL and null declare the same thing.
        ' numeric(18,4) keeps four decimals for AmtMainTrainHospital.
        StrSql = "Alter Table [Deduction80IB] Add [AmtMainTrainHospital] [numeric](18,4) Null"
        Dim ocom256 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom256.ExecuteNonQuery()
        ocom256 = Nothing


        ' tinyint allows 0 to 255 for NewLicFlg. Rows that existed before the change read NULL,
        ' not 0.
        StrSql = "Alter Table [LicenseDetails] Add [NewLicFlg] tinyint Null "
        Dim ocom257 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom257.ExecuteNonQuery()
        ocom257 = Nothing

        ' One statement mixes a text column with two numeric(18,4) columns. The mix does not
        ' matter to the all-or-nothing rule: any existing name among the three blocks all of them.
        StrSql = "Alter TABLE [SchedulePTI] Add [InvstmntCvrdUs115UA115UB] [nvarchar](Max) NULL,[IncInvestFnd] [numeric](18,4) null,[NetIncomeLoss] [numeric](18,4) null"
        Dim ocom258 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom258.ExecuteNonQuery()
        ocom258 = Nothing

        StrSql = "Alter TABLE [CGBuyer] Add [BuyAadhar] [nvarchar](Max) NULL"
        Dim ocom259 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom259.ExecuteNonQuery()
        ocom259 = Nothing

        StrSql = "Alter Table [ISINmaster] Add [FMV] [numeric](18,4) null"
        Dim ocom260 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom260.ExecuteNonQuery()
        ocom260 = Nothing

        StrSql = "Alter Table [Deduction] Add [DedBetweenAprtoJun2020] [numeric](18,0) null"
        Dim ocom261 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom261.ExecuteNonQuery()
        ocom261 = Nothing


        StrSql = "Alter TABLE [DemadStatus] Add [DemandDownloadedon] [nvarchar](20) NULL"
        Dim ocom262 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom262.ExecuteNonQuery()
        ocom262 = Nothing

        ' The flags ending in YN are text of up to 10 characters and their companion amounts are
        ' numeric(18,0). All seven are added in one statement, so the YN and Amt columns arrive
        ' together.
        StrSql = "Alter TABLE [Ass_ResidentStatus] Add [SevenProvo139YN] [nvarchar](10) NULL,[Deposited1CroreYN] [nvarchar](10) NULL,[Deposited1CroreAmt] [numeric](18, 0) NULL,[TravelExpensesYN] [nvarchar](10) NULL,[TravelExpensesAmt] [numeric](18, 0) NULL,[ElectricYN] [nvarchar](10) NULL,[ElectricAmt] [numeric](18, 0) NULL"
        Dim ocom263 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom263.ExecuteNonQuery()
        ocom263 = Nothing

        StrSql = "Alter TABLE [AssesseeEmailList] Add [FolderName] [nvarchar](max) NULL"
        Dim ocom264 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom264.ExecuteNonQuery()
        ocom264 = Nothing

        StrSql = "Alter TABLE [CompanyNatureAndBusiness] Add [CompanySH1Flag] [nvarchar](100) NULL,[CompanyAL1Flag] [nvarchar](100) NULL,[CompanyAL2Flag] [nvarchar](100) NULL"
        Dim ocom265 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom265.ExecuteNonQuery()
        ocom265 = Nothing

        StrSql = "Alter TABLE [FinPLCompany] Add [ProfitBeforeTax] [numeric](18, 0) NULL"
        Dim ocom266 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom266.ExecuteNonQuery()

        StrSql = "Alter TABLE [Master] Add [col19] [nvarchar](max) NULL"
        Dim ocom267 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom267.ExecuteNonQuery()
        ocom267 = Nothing

        StrSql = "Alter TABLE [Master] Add [col18] [nvarchar](max) NULL"
        Dim ocom268 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom268.ExecuteNonQuery()
        ocom268 = Nothing

        StrSql = "Alter TABLE [AOPTrustVoluntaryContribution] Add [ValueOfObjective] [numeric](18, 2) NULL"
        Dim ocom269 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom269.ExecuteNonQuery()
        ocom269 = Nothing

        StrSql = "Alter TABLE [BusinessOrganisation] Add [DateOfBusinessOrg] [nvarchar](100) NULL"
        Dim ocom270 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom270.ExecuteNonQuery()
        ocom270 = Nothing

        ' Eleven nvarchar(100) columns go to CompanyNatureAndBusiness as one statement.
        ' CompanyUnlistedFlag follows in its own statement, so an existing one of these eleven
        ' does not block it.
        StrSql = "Alter TABLE [CompanyNatureAndBusiness] Add [ResidentSec90] [nvarchar](100) NULL,[RegistratedLaw] [nvarchar](100) NULL,[FinancialStmtFlag] [nvarchar](100) NULL,[IsIfsc] [nvarchar](100) NULL,[Sec581AFlag] [nvarchar](100) NULL,[StartUpDPIITFlag] [nvarchar](100) NULL,[RecgnNumAllottedByDPIIT] [nvarchar](100) NULL,[InterMinisterialCertFlag] [nvarchar](100) NULL,[InterMinisterialCert] [nvarchar](100) NULL,[Form2AccordPara5DPIITFlag] [nvarchar](100) NULL,[DateOfFilingForm2] [nvarchar](100) NULL"
        Dim ocom271 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom271.ExecuteNonQuery()
        ocom271 = Nothing

        StrSql = "Alter TABLE [CompanyNatureAndBusiness] Add [CompanyUnlistedFlag] [nvarchar](100) NULL"
        Dim ocom278 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom278.ExecuteNonQuery()
        ocom278 = Nothing

        StrSql = "Alter TABLE [AssesseeInfo] Add [RepCapacity] [nvarchar](100) NULL"
        Dim ocom279 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom279.ExecuteNonQuery()
        ocom279 = Nothing

        StrSql = "Alter TABLE [AssesseeInfo] Add [Assessee_SubGroup] [nvarchar](Max) NULL"
        Dim ocom280 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom280.ExecuteNonQuery()
        ocom280 = Nothing

        StrSql = "Alter TABLE [Ass_Company_Dir] Add [ComType] [nvarchar](max) NULL"
        Dim ocom281 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom281.ExecuteNonQuery()

        StrSql = "Alter TABLE [Ass_UnlistedShares] Add [ComType] [nvarchar](max) NULL"
        Dim ocom282 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom282.ExecuteNonQuery()

        ' NoofShare, SalePricePerShare and FMVPerShare are also targets of ALTER COLUMN statements
        ' earlier in this method. On a database that has none of the four, those earlier
        ' statements fail and this ADD creates all four, with the three numeric ones already
        ' numeric(18,4). If any one of the four exists, this ADD fails as a whole and creates none
        ' of them.
        StrSql = "Alter Table [capitalGain] Add [ISINCode] Nvarchar(max) NULL, [NoofShare] numeric(18,4)NULL, [SalePricePerShare] numeric(18,4)NULL, [FMVPerShare] numeric(18,4)NULL"
        Dim ocom283 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom283.ExecuteNonQuery()
        ocom283 = Nothing

        ' The long column list continues with & and no underscore at each line end. FinIASPL
        ' receives all of these names in one statement, with profession figures appended after the
        ' manufacturing and trading ones.
        StrSql = "Alter Table [FinIASPL] add [manu_Purchase] [numeric](18, 0) NULL,[manu_DirectWages] [numeric](18, 0) NULL,[manu_Carriageinward] [numeric](18, 0) NULL,[manu_Power] [numeric](18, 0) NULL,[manu_OtherDirect] [numeric](18, 0) NULL,[manu_Indirectwages] [numeric](18, 0) NULL,[manu_FactoryRent] [numeric](18, 0) NULL,[manu_FactoryInsu] [numeric](18, 0) NULL,[manu_FactoryFuel] [numeric](18, 0) NULL,[manu_FactoryGen] [numeric](18, 0) NULL,[manu_Depreciation] [numeric](18, 0) NULL,[tra_Carriageinward] [numeric](18, 0) NULL,[tra_power] [numeric](18, 0) NULL,[tra_otherExpe] [numeric](18, 0) NULL,[Inv_FMV] [numeric](18, 0) NULL,[IntraDayTurnover] [numeric](18, 0) NULL,[IntraDayIncome] [numeric](18, 0) NULL,[GrossReceiptsAcc] [numeric](18, 0) NULL,[GrossReceiptsOth] [numeric](18, 0) NULL,[PL_profe_gr_ac] [numeric](18, 0) NULL" &
                 ",[GrossReceiptsProfession] [numeric](18, 0) NULL" &
                 ",[GrossProfitProfession] [numeric](18, 0) NULL" &
                 ",[ExpencesPYProfession] [numeric](18, 0) NULL" &
                 ",[NetProfitPYProfession] [numeric](18, 0) NULL"
        Dim ocom284 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom284.ExecuteNonQuery()
        ocom284 = Nothing


        ' FinPLCompany receives the manufacturing, trading and intraday columns in one statement.
        ' Any one of these names already present prevents the rest from being added.
        StrSql = "Alter Table [FinPLCompany] add [manu_Purchase] [numeric](18, 0) NULL,[manu_DirectWages] [numeric](18, 0) NULL,[manu_Carriageinward] [numeric](18, 0) NULL,[manu_Power] [numeric](18, 0) NULL,[manu_OtherDirect] [numeric](18, 0) NULL,[manu_Indirectwages] [numeric](18, 0) NULL,[manu_FactoryRent] [numeric](18, 0) NULL,[manu_FactoryInsu] [numeric](18, 0) NULL,[manu_FactoryFuel] [numeric](18, 0) NULL,[manu_FactoryGen] [numeric](18, 0) NULL,[manu_Depreciation] [numeric](18, 0) NULL,[tra_Carriageinward] [numeric](18, 0) NULL,[tra_power] [numeric](18, 0) NULL,[tra_otherExpe] [numeric](18, 0) NULL,[Inv_FMV] [numeric](18, 0) NULL,[IntraDayTurnover] [numeric](18, 0) NULL,[IntraDayIncome] [numeric](18, 0) NULL"
        Dim ocom285b As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom285b.ExecuteNonQuery()
        ocom285b = Nothing

        StrSql = "Alter TABLE [FinPLCompany] Add [IntraDayTurnover] [numeric](18, 0) NULL,[IntraDayIncome] [numeric](18, 0) NULL"
        Dim ocom285c As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom285c.ExecuteNonQuery()


        StrSql = "Alter TABLE [FinIASPL] Add [IntraDayTurnover] [numeric](18, 0) NULL,[IntraDayIncome] [numeric](18, 0) NULL"
        Dim ocom285d As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom285d.ExecuteNonQuery()

        ' FinPLIndOrHUF receives the manufacturing and trading columns plus the PL_ presumptive
        ' and speculative columns as one statement. The same all-or-nothing rule applies as for
        ' the other FinPL tables.
        StrSql = "Alter Table [FinPLIndOrHUF] add [manu_Purchase] [numeric](18, 0) NULL,[manu_DirectWages] [numeric](18, 0) NULL,[manu_Carriageinward] [numeric](18, 0) NULL,[manu_Power] [numeric](18, 0) NULL,[manu_OtherDirect] [numeric](18, 0) NULL,[manu_Indirectwages] [numeric](18, 0) NULL,[manu_FactoryRent] [numeric](18, 0) NULL,[manu_FactoryInsu] [numeric](18, 0) NULL,[manu_FactoryFuel] [numeric](18, 0) NULL,[manu_FactoryGen] [numeric](18, 0) NULL,[manu_Depreciation] [numeric](18, 0) NULL,[tra_Carriageinward] [numeric](18, 0) NULL,[tra_power] [numeric](18, 0) NULL,[tra_otherExpe] [numeric](18, 0) NULL,[Inv_FMV] [numeric](18, 0) NULL,[PL_44AD_acgr] [numeric](18, 0) NULL,[PL_44AD_othgr] [numeric](18, 0) NULL,[PL_44AD_6per] [numeric](18, 0) NULL,[PL_44AD_8per] [numeric](18, 0) NULL,[PL_44ADA_gr] [numeric](18, 0) NULL,[PL_44ADA] [numeric](18, 0) NULL,[PL_44AEgr] [numeric](18, 0) NULL,[PL_profe_gr_ac] [numeric](18, 0) NULL,[PL_spe_gr] [numeric](18, 0) NULL,[PL_spe_profit] [numeric](18, 0) NULL,[PL_spe_exp] [numeric](18, 0) NULL"
        Dim ocom285e As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom285e.ExecuteNonQuery()
        ocom285e = Nothing


        ' FinPLFirm gets the same set as FinPLIndOrHUF, with ProfitBeforeTax also placed inside
        ' the list.
        StrSql = "Alter Table [FinPLFirm] add [manu_Purchase] [numeric](18, 0) NULL,[manu_DirectWages] [numeric](18, 0) NULL,[manu_Carriageinward] [numeric](18, 0) NULL,[manu_Power] [numeric](18, 0) NULL,[manu_OtherDirect] [numeric](18, 0) NULL,[manu_Indirectwages] [numeric](18, 0) NULL,[ProfitBeforeTax] [numeric](18, 0) NULL,[manu_FactoryRent] [numeric](18, 0) NULL,[manu_FactoryInsu] [numeric](18, 0) NULL,[manu_FactoryFuel] [numeric](18, 0) NULL,[manu_FactoryGen] [numeric](18, 0) NULL,[manu_Depreciation] [numeric](18, 0) NULL,[tra_Carriageinward] [numeric](18, 0) NULL,[tra_power] [numeric](18, 0) NULL,[tra_otherExpe] [numeric](18, 0) NULL,[Inv_FMV] [numeric](18, 0) NULL,[PL_44AD_acgr] [numeric](18, 0) NULL,[PL_44AD_othgr] [numeric](18, 0) NULL,[PL_44AD_6per] [numeric](18, 0) NULL,[PL_44AD_8per] [numeric](18, 0) NULL,[PL_44ADA_gr] [numeric](18, 0) NULL,[PL_44ADA] [numeric](18, 0) NULL,[PL_44AEgr] [numeric](18, 0) NULL,[PL_profe_gr_ac] [numeric](18, 0) NULL,[PL_spe_gr] [numeric](18, 0) NULL,[PL_spe_profit] [numeric](18, 0) NULL,[PL_spe_exp] [numeric](18, 0) NULL"
        Dim ocom285f As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom285f.ExecuteNonQuery()
        ocom285f = Nothing

        StrSql = "Alter TABLE [FinPLFirm] Add [ProfitBeforeTax] [numeric](18, 0) NULL"
        Dim ocom285 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom285.ExecuteNonQuery()
        ocom285 = Nothing

        StrSql = "Alter TABLE [AssesseeInfo] Add [PANSubStatus] [nvarchar](Max) NULL"
        Dim ocom286 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom286.ExecuteNonQuery()
        ocom286 = Nothing

        StrSql = "Alter TABLE [AssesseeInfo] Add [DOC] [nvarchar](10) NULL"
        Dim ocom287 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom287.ExecuteNonQuery()
        ocom287 = Nothing

        StrSql = "Alter Table [IT_TablePrint] Add [ITRType] Nvarchar(50) null"
        Dim ocom288 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom288.ExecuteNonQuery()
        ocom288 = Nothing


        StrSql = "Alter Table SalaryForm16 Add [EmplomentType] Nvarchar(50) null"
        Dim ocom289 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom289.ExecuteNonQuery()
        ocom289 = Nothing

        StrSql = "Alter Table BusinessNatureCode Add [BusSection] Nvarchar(10) null"
        Dim ocom290 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom290.ExecuteNonQuery()
        ocom290 = Nothing

        StrSql = "Alter Table [Donation] Add [CashDonation] numeric(18,0)NULL"
        Dim ocom291 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom291.ExecuteNonQuery()
        ocom291 = Nothing

        StrSql = "Alter Table [BussGoodsCarriage] Add [OwnedType] Nvarchar(50) NULL"
        Dim ocom292 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom292.ExecuteNonQuery()
        ocom292 = Nothing

        StrSql = "Alter Table [BussGoodsCarriage] Add [Desc44AE] Nvarchar(Max) NULL"
        Dim ocom293 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom293.ExecuteNonQuery()
        ocom293 = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [AssDirector] Nvarchar(5)NULL"
        Dim ocom294 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom294.ExecuteNonQuery()
        ocom294 = Nothing

        ' FMV here is numeric(18,0) and FMVDate is text of at most 10 characters. Both are added
        ' together, so an existing FMV also prevents FMVDate from being created.
        StrSql = "Alter Table [capitalGain] Add [FMV] numeric(18,0)NULL, [FMVDate] Nvarchar(10) NULL"
        Dim ocom295 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom295.ExecuteNonQuery()
        ocom295 = Nothing

        ' COA is created directly as numeric(18,4), the same type the earlier ALTER COLUMN gives
        ' it. Either path ends with the same definition.
        StrSql = "Alter Table [capitalGain] Add [COA] numeric(18,4)NULL"
        Dim ocom296 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom296.ExecuteNonQuery()
        ocom296 = Nothing


        StrSql = "Alter Table [TaxDetails] Add [Relief89] numeric(18,0)NULL"
        Dim ocom297 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom297.ExecuteNonQuery()
        ocom297 = Nothing

        ' The three registration columns of AOPTrustDetails are nvarchar(50) and are added
        ' together.
        StrSql = "Alter Table [AOPTrustDetails] add [FreshReg]Nvarchar(50) NULL,[FreshReg12A]Nvarchar(50) NULL,[FreshRegDate]Nvarchar(50) NULL"
        Dim ocom298 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom298.ExecuteNonQuery()
        ocom298 = Nothing

        StrSql = "Alter Table [CustomWorkStatus] add [AssignedDate] Nvarchar(50) NULL,[CompletionDate] Nvarchar(50) NULL"
        Dim ocom299 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom299.ExecuteNonQuery()
        ocom299 = Nothing

        StrSql = "Alter Table [Form16PartB] add [StandardDed] numeric(18,0) NULL"
        Dim ocom300 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom300.ExecuteNonQuery()
        ocom300 = Nothing

        StrSql = "Alter Table [ReturnInfo] Add [RetFileSec] Nvarchar(200) NULL"
        Dim ocom301 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom301.ExecuteNonQuery()
        ocom301 = Nothing


        StrSql = "Alter Table [BussGoodsCarriage] Add [Desc44AE] Nvarchar(Max) NULL"
        Dim ocom302 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom302.ExecuteNonQuery()
        ocom302 = Nothing

        StrSql = "Alter Table [BussGoodsCarriage] Add [NoofTon] numeric(18,0) NULL"
        Dim ocom303 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom303.ExecuteNonQuery()
        ocom303 = Nothing

        StrSql = "Alter Table [CGOther] Add [LTCG112A] [numeric](18, 0) NULL"
        Dim ocom304 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom304.ExecuteNonQuery()
        ocom304 = Nothing

        ' Float is an approximate binary type, so an amount such as 0.1 is stored as the nearest
        ' binary fraction. Sums read back from StandardDed can differ from exact decimal
        ' arithmetic in the last digits, unlike the numeric columns elsewhere.
        StrSql = "ALTER TABLE SalMain add StandardDed Float NULL"
        Dim ocom305 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom305.ExecuteNonQuery()
        ocom305 = Nothing


        StrSql = "ALTER TABLE AdvanceTaxCalcDetails add Relief Float NULL"
        Dim ocom306 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom306.ExecuteNonQuery()
        ocom306 = Nothing

        ' IsCompany becomes text of at most 50 characters. Existing values of any type that
        ' converts to text are kept, and a stored value longer than 50 characters blocks the
        ' change.
        StrSql = "ALTER TABLE AOPIncomeAllocation ALTER COLUMN IsCompany Nvarchar(50) NULL"
        Dim ocom307 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom307.ExecuteNonQuery()
        ocom307 = Nothing

        StrSql = "Alter Table [AOPIncomeAllocation] add [DateofAdmission] [nvarchar](50) Null"
        Dim ocom308 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom308.ExecuteNonQuery()
        ocom308 = Nothing

        ' Three bigint columns are added to AOPCoTrustGenInfo together and hold whole amounts
        ' only.
        StrSql = "Alter Table [AOPCoTrustGenInfo] add [COTotTax] bigint NULL,[CoSurcharge] bigint NULL,[CoEdu] bigint NULL"
        Dim ocom309 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom309.ExecuteNonQuery()
        ocom309 = Nothing

        StrSql = "Alter Table [ScheduleICDS] add [BussSrNo] [bigint] NULL"
        Dim ocom310 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom310.ExecuteNonQuery()
        ocom310 = Nothing

        StrSql = "Alter Table [Deduction] alter Column [DedOtherInfo] [nvarchar](Max)"
        Dim ocom311 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom311.ExecuteNonQuery()
        ocom311 = Nothing

        ' numeric(18,2) keeps two decimals for ProfitPercent, so 33.335 is stored as 33.34.
        ' Existing values are rounded the same way during the change.
        StrSql = "Alter Table [BussIncomeFromFirm] alter Column [ProfitPercent] numeric(18,2)NULL"
        Dim ocom312 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom312.ExecuteNonQuery()
        ocom312 = Nothing

        StrSql = "Alter Table [AOPTrustSchDesc] add [OthAmountEY] [numeric](18, 0) NULL"
        Dim ocom313 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom313.ExecuteNonQuery()
        ocom313 = Nothing

        StrSql = "Alter Table [BussOtherInfo] add [DecreaseEftOnPLFromValuation] [numeric](18, 0) NULL"
        Dim ocom314 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom314.ExecuteNonQuery()
        ocom314 = Nothing

        StrSql = "Alter Table [BussOtherInfo] add [CGST] [numeric](18, 0) NULL,[SGST] [numeric](18, 0) NULL,[IGST] [numeric](18, 0) NULL,[UTGST] [numeric](18, 0) NULL"
        Dim ocom315 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom315.ExecuteNonQuery()
        ocom315 = Nothing

        StrSql = "Alter Table [BussOtherInfo] add [Decrease145A] [numeric](18, 0) NULL"
        Dim ocom316 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom316.ExecuteNonQuery()
        ocom316 = Nothing

        ' The five GST columns of BussOtherInfo form one statement, separate from the CGST, SGST,
        ' IGST and UTGST group added just above. A failure in one group leaves the other in
        ' effect.
        StrSql = "Alter Table [BussOtherInfo] add [GSTExempt] [numeric](18, 0) NULL,[GSTcomposition] [numeric](18, 0) NULL,[GSTreg] [numeric](18, 0) NULL,[GSTTotReg] [numeric](18, 0) NULL,[GSTnotReg] [numeric](18, 0) NULL"
        Dim ocom317 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom317.ExecuteNonQuery()
        ocom317 = Nothing

        StrSql = "Alter Table [ScheduleVC] add [OtherSpecificGrants] [numeric](18, 0) NULL"
        Dim ocom318 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom318.ExecuteNonQuery()
        ocom318 = Nothing

        ' The three Int234F columns are added together as whole-number amounts.
        StrSql = "Alter Table [InterestDetails] add [Int234FSystem] numeric(18,0) NULL,[Int234FUser] numeric(18,0) NULL,[Int234FTic] numeric(18,0) NULL"
        Dim ocom319 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom319.ExecuteNonQuery()
        ocom319 = Nothing

        ' The ER2 and EC2 names in this list are distinct from the _C and _R pair columns added
        ' earlier, so this group does not collide with them. It succeeds only while none of its
        ' names exists in AOPTrustScheduleAI.
        StrSql = "Alter TABLE [AOPTrustScheduleAI] Add [RentER2] [numeric](18, 0) NULL,[RepairER2] [numeric](18, 0) NULL,[CompensationER2] [numeric](18, 0) NULL,[InsuranceER2] [numeric](18, 0) NULL,[WorkStafWelfareExpER2] [numeric](18, 0) NULL,[EntertainHospitER2] [numeric](18, 0) NULL,[AdvertisementER2] [numeric](18, 0) NULL,[CommissionER2] [numeric](18, 0) NULL,[RoyaltyER2] [numeric](18, 0) NULL,[PrfnlCsulncyFeeER2] [numeric](18, 0) NULL,[CovncTrvlExpER2] [numeric](18, 0) NULL,[ForegTrvExpER2] [numeric](18, 0) NULL,[ShlrshipER2] [numeric](18, 0) NULL,[GiftER2] [numeric](18, 0) NULL,[DonationER2] [numeric](18, 0) NULL,[CorpusER2] [numeric](18, 0) NULL,[OthThanCorpusER2] [numeric](18, 0) NULL,[RatesTaxPaidPayGovtER2] [numeric](18, 0) NULL,[AuditFeeER2] [numeric](18, 0) NULL,[TotothRevExpER2] [numeric](18, 0) NULL,[ExpTotalER2] [numeric](18, 0) NULL,[BadDebtsER2] [numeric](18, 0) NULL,[ProvisionER2] [numeric](18, 0) NULL,[InterestER2] [numeric](18, 0) NULL,[DepAmoztionER2] [numeric](18, 0) NULL,[TotRevExpER2] [numeric](18, 0) NULL,[AddCapWorkEC2] [numeric](18, 0) NULL,[AcqtFixAsstEC2] [numeric](18, 0) NULL,[TotofAddCapAcqEC2] [numeric](18, 0) NULL,[NetTrasferCapAsstEC2] [numeric](18, 0) NULL,[Exetnus111AEC2] [numeric](18, 0) NULL,[NetTranfCapAssExeus111AEC2] [numeric](18, 0) NULL,[TotofCapExpEC2] [numeric](18, 0) NULL"
        Dim ocom320 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom320.ExecuteNonQuery()
        ocom320 = Nothing

        ' AggAnnuAmt is stored as text of at most 20 characters. Sorting or comparing it in SQL
        ' therefore works on strings, where '100' sorts before '20', unless the value is converted
        ' first.
        StrSql = "Alter TABLE [DetailsOfProject] Add [AggAnnuAmt] [nvarchar](20) NULL,[RegDate] [nvarchar](20) NULL,[RegSec] [nvarchar](20) NULL,[RegsecOth] [nvarchar](100) NULL,[SecExemOth] [nvarchar](20) NULL"
        Dim ocom321 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom321.ExecuteNonQuery()
        ocom321 = Nothing

        StrSql = "Alter TABLE [DetailsOfProject] Add [ProjectAddress] [nvarchar](250) NULL"
        Dim ocom322 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom322.ExecuteNonQuery()
        ocom322 = Nothing

        StrSql = "Alter TABLE [CGInvestment] Add [SaleDate] [nvarchar](20) NULL"
        Dim ocom323 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom323.ExecuteNonQuery()
        ocom323 = Nothing

        StrSql = "Alter TABLE [OthIncomeImmovable] Add [AssetType] [nvarchar](Max) NULL"
        Dim ocom324 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom324.ExecuteNonQuery()
        ocom324 = Nothing

        ' Only rows that match both conditions exactly are changed. After one run no row holds the
        ' old text, so repeating the statement does nothing.
        StrSql = "Update DEDUCTION Set DedOtherInfo='Self or dependent' where DedOtherInfo='for Individual/HUF'  and Deduction='80DDB - Medical Treatment of Specified Disease'"
        Dim ocom325 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom325.ExecuteNonQuery()
        ocom325 = Nothing

        ' This is the senior-citizen counterpart of the update above. It uses a different old
        ' value, so neither update touches the rows the other changes.
        StrSql = "Update DEDUCTION set DedOtherInfo='Senior Citizen - Self or dependent' where DedOtherInfo='for Senior Citizen'  and Deduction='80DDB - Medical Treatment of Specified Disease'"
        Dim ocom326 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom326.ExecuteNonQuery()
        ocom326 = Nothing

        ' TDSSpouse, SpouseAmount and SpousePAN are added together to TDSDetails.
        StrSql = "Alter TABLE [TDSDetails] Add [TDSSpouse] [nvarchar](50) NULL,[SpouseAmount] numeric(18,0)NULL,[SpousePAN] [nvarchar](50) NULL"
        Dim ocom327 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom327.ExecuteNonQuery()
        ocom327 = Nothing

        ' Dropping TDS44AD discards its values. The statement is skipped once the column is gone
        ' or while something still depends on it.
        StrSql = "Alter Table [TDSDetails] DROP COLUMN TDS44AD"
        Dim ocom328 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom328.ExecuteNonQuery()
        ocom328 = Nothing

        ' TDSFor, OthPAN and OthIncome are added by three separate statements. Each can succeed on
        ' its own, whatever happened to the drop just above.
        StrSql = "Alter TABLE [TDSDetails] Add [TDSFor] [nvarchar](50) NULL"
        Dim ocom329 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom329.ExecuteNonQuery()
        ocom329 = Nothing

        StrSql = "Alter TABLE [TDSDetails] Add [OthPAN] [nvarchar](50) NULL"
        Dim ocom330 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom330.ExecuteNonQuery()
        ocom330 = Nothing

        StrSql = "Alter TABLE [TDSDetails] Add [OthIncome] numeric(18,0)NULL"
        Dim ocom331 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom331.ExecuteNonQuery()
        ocom331 = Nothing

        StrSql = "Alter TABLE [AssesseeInfo] Add [GSTIN] [nvarchar](50) NULL"
        Dim ocom332 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom332.ExecuteNonQuery()
        ocom332 = Nothing

        StrSql = "Alter TABLE [BookAccountDetails] Add [GrossReceiptsacPayee] numeric(18,0)NULL"
        Dim ocom333 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom333.ExecuteNonQuery()
        ocom333 = Nothing

        StrSql = "Alter TABLE [BookAccountDetails] Add [GSTTurnover] numeric(18,0)NULL"
        Dim ocom334 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom334.ExecuteNonQuery()
        ocom334 = Nothing

        ' AverageTaxRate is created as numeric(18,0) and changed to numeric(6,2) two statements
        ' later. On every run where the column exists, that change is retried.
        StrSql = "Alter Table [SalCompensation] Add  [AverageTaxRate] numeric(18,0)NULL"
        Dim ocom335 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom335.ExecuteNonQuery()
        ocom335 = Nothing


        ' numeric(6,2) holds values from -9999.99 to 9999.99, so 12.345 is stored as 12.35 and
        ' 10000 overflows. The two total columns added alongside are whole-number numeric(18,0).
        StrSql = "Alter Table [SalCompensation] add [AverageOfAverageTaxRate]numeric(6,2)NULL,[TotTaxableComp]numeric(18,0)NULL,[TotTaxableCompensation] numeric(18,0)NULL"
        Dim ocom336 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom336.ExecuteNonQuery()
        ocom336 = Nothing

        ' This change succeeds only while every stored AverageTaxRate fits numeric(6,2). A stored
        ' 12 becomes 12.00, but a stored 12345 makes the server reject the change and leaves the
        ' column as numeric(18,0).
        StrSql = "Alter Table [SalCompensation] alter Column [AverageTaxRate] numeric(6,2)NULL"
        Dim ocom337 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom337.ExecuteNonQuery()
        ocom337 = Nothing

        ' Adding an IDENTITY column makes the server number the existing rows from 1 upwards, in
        ' an order it chooses, and assign new numbers to later inserts. The column is NOT NULL
        ' without a default, which works only because IDENTITY supplies the values. The statement
        ' fails if FileManager already has a primary key or a RowID column.
        StrSql = "Alter Table [FileManager] Add [RowID] [bigint] IDENTITY(1,1) NOT NULL,CONSTRAINT [PK_FileManager] PRIMARY KEY CLUSTERED ([RowID]Asc)"
        Dim ocom338 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom338.ExecuteNonQuery()
        ocom338 = Nothing

        ' Master gets the same numbered, clustered key as FileManager, under its own constraint
        ' name PK_Master. Constraint names must be unique within a schema.
        StrSql = "Alter Table [Master] Add [RowID] [bigint] IDENTITY(1,1) NOT NULL,CONSTRAINT [PK_Master] PRIMARY KEY CLUSTERED ([RowID]Asc)"
        Dim ocom339 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom339.ExecuteNonQuery()
        ocom339 = Nothing

        ' AssPAN and AssesseeNo are added in the same statement as the identity key. If
        ' PANRegQuestion already has RowID or a primary key, these two columns are not added
        ' either.
        StrSql = "Alter Table [PANRegQuestion] Add [RowID] [bigint] IDENTITY(1,1) NOT NULL,CONSTRAINT [PK_PANRegQuestion] PRIMARY KEY CLUSTERED ([RowID]Asc),AssPAN [nvarchar](10) NULL ,AssesseeNo [BigInt] null"
        Dim ocom340 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom340.ExecuteNonQuery()
        ocom340 = Nothing

        ' Dropping the table removes its rows and definition together. The drop fails and is
        ' skipped if BusinessCode is absent or is referenced by a foreign key.
        StrSql = "Drop table BusinessCode"
        Dim ocom341 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom341.ExecuteNonQuery()
        ocom341 = Nothing


        StrSql = "Alter Table [HPStandard] Add [PropertyOwner] [nvarchar](50) NULL"
        Dim ocom342 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom342.ExecuteNonQuery()
        ocom342 = Nothing

        StrSql = "Alter Table [HPStandard] Add [UnRealizedRent] [numeric](18, 0) NULL"
        Dim ocom345 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom345.ExecuteNonQuery()
        ocom345 = Nothing

        ' The trailing space is ignored. SrNo here is bigint, like the SrNo columns of OthIncome,
        ' SalAllow10 and SalaryForm16.
        StrSql = "Alter Table [HPStandard] Add [SrNo] bigInt NULL "
        Dim ocom2342 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom2342.ExecuteNonQuery()
        ocom2342 = Nothing

        StrSql = "Alter TABLE [KisanVP] Add [PurMaturity] [numeric](18, 0) NULL"
        Dim ocom343 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom343.ExecuteNonQuery()
        ocom343 = Nothing


        StrSql = "Alter TABLE [KisanVP] Add [PurDesc] [nvarchar](50) NULL"
        Dim ocom344 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom344.ExecuteNonQuery()
        ocom344 = Nothing

        ' PurFrom and PurDay are added together, so an existing PurFrom also prevents PurDay from
        ' being created.
        StrSql = "Alter TABLE [KisanVP] Add [PurFrom] [nvarchar](200) NULL,[PurDay] bigint NULL"
        Dim ocom3433 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3433.ExecuteNonQuery()
        ocom3433 = Nothing


        StrSql = "Alter Table [AssesseeInfo] Add [AuditedReturn] nvarchar(5)NULL"
        Dim ocom3435 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3435.ExecuteNonQuery()
        ocom3435 = Nothing


        ' CountryName and ZipCode are added as a pair to several tables in turn. ZipCode is 10
        ' characters here and in the next three tables but 200 in the ScheduleFA tables and
        ' HPStandard, so a value copied between them must fit the shorter column.
        StrSql = "Alter Table [HoldingStatus] Add [CountryName]nvarchar(200)NULL,[ZipCode]nvarchar(10)NULL"
        Dim ocom3436 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3436.ExecuteNonQuery()
        ocom3436 = Nothing

        StrSql = "Alter Table [SubsidiaryCompany] Add [CountryName]nvarchar(200)NULL,[ZipCode]nvarchar(10)NULL"
        Dim ocom3437 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3437.ExecuteNonQuery()
        ocom3437 = Nothing


        StrSql = "Alter Table [ShareHolderDetails] Add [CountryName]nvarchar(200)NULL,[ZipCode]nvarchar(10)NULL"
        Dim ocom3438 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3438.ExecuteNonQuery()
        ocom3438 = Nothing

        StrSql = "Alter Table [KeyPersonsDetails] Add [CountryName]nvarchar(200)NULL,[ZipCode]nvarchar(10)NULL"
        Dim ocom3439 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3439.ExecuteNonQuery()
        ocom3439 = Nothing

        ' ScheduleFAE is the one FA table that also gets CountryCode in this group. The other FA
        ' tables receive ZipCode alone or with SwiftCode.
        StrSql = "Alter Table [ScheduleFAE] Add [CountryName]nvarchar(200)NULL,[CountryCode]nvarchar(200)NULL, [ZipCode]nvarchar(200)NULL"
        Dim ocom3432 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3432.ExecuteNonQuery()
        ocom3432 = Nothing

        StrSql = "Alter Table [ScheduleFAG] Add [ZipCode]nvarchar(200)NULL"
        Dim ocom3431 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3431.ExecuteNonQuery()
        ocom3431 = Nothing

        StrSql = "Alter Table [ScheduleFAF] Add [ZipCode]nvarchar(200)NULL"
        Dim ocom3430 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3430.ExecuteNonQuery()
        ocom3430 = Nothing


        StrSql = "Alter Table [ScheduleFAD] Add [ZipCode]nvarchar(200)NULL"
        Dim ocom3429 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3429.ExecuteNonQuery()
        ocom3429 = Nothing

        StrSql = "Alter Table [ScheduleFAC] Add [ZipCode]nvarchar(200)NULL"
        Dim ocom3428 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3428.ExecuteNonQuery()
        ocom3428 = Nothing

        StrSql = "Alter Table [ScheduleFAB] Add [ZipCode]nvarchar(200)NULL"
        Dim ocom3427 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3427.ExecuteNonQuery()
        ocom3427 = Nothing

        StrSql = "Alter Table [ScheduleFAA] Add [ZipCode]nvarchar(200)NULL,[SwiftCode]nvarchar(200)NULL"
        Dim ocom3426 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3426.ExecuteNonQuery()
        ocom3426 = Nothing

        StrSql = "Alter Table [HPStandard] Add [CountryName] nvarchar(200)NULL,[ZipCode]nvarchar(200)NULL"
        Dim ocom3425 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3425.ExecuteNonQuery()
        ocom3425 = Nothing

        ' AadharEnrollId and ZipCode go to AssesseeInfo together. An existing ZipCode therefore
        ' also keeps AadharEnrollId from being added by this statement.
        StrSql = "Alter Table [AssesseeInfo] Add [AadharEnrollId] nvarchar(200)NULL,[ZipCode]nvarchar(200)NULL"
        Dim ocom3424 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3424.ExecuteNonQuery()
        ocom3424 = Nothing


        ' SchBBank and Bank receive identical SWIFTCode and CountryName definitions, so values can
        ' be copied between the two tables without any length mismatch.
        StrSql = "Alter Table [SchBBank] Add [SWIFTCode] nvarchar(50)NULL,[CountryName]nvarchar(200)NULL"
        Dim ocom3423 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3423.ExecuteNonQuery()
        ocom3423 = Nothing

        StrSql = "Alter Table [Bank] Add [SWIFTCode] nvarchar(50)NULL,[CountryName]nvarchar(200)NULL"
        Dim ocom3422 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3422.ExecuteNonQuery()
        ocom3422 = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [AadharLinkStatus] nvarchar(200) NULL"
        Dim ocom3421 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3421.ExecuteNonQuery()
        ocom3421 = Nothing

        StrSql = "Alter Table [BussOtherInfo] add [FirmRegNo]nVarchar(200)NULL"
        Dim ocom3420 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3420.ExecuteNonQuery()
        ocom3420 = Nothing

        StrSql = "Alter Table [ScheduleVC] add [GrantsReceivedFormGovt]numeric(18,0)NULL,[GrantsReceivedFromCompanie]numeric(18,0)NULL,[TotLocalother]numeric(18,0)NULL"
        Dim ocom3419 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3419.ExecuteNonQuery()
        ocom3419 = Nothing

        StrSql = "Alter Table [AOPTrustDetails] add [Exempt13A]numeric(18,0)NULL,[Exempt13B]numeric(18,0)NULL"
        Dim ocom3418 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3418.ExecuteNonQuery()
        ocom3418 = Nothing

        ' This ADD creates ScheduleK.AadharNo as nvarchar(Max) when the earlier ALTER COLUMN found
        ' no such column. Where the column already exists, this statement is skipped.
        StrSql = "Alter Table [ScheduleK] Add [AadharNo] nvarchar(Max)NULL"
        Dim ocom3417 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3417.ExecuteNonQuery()
        ocom3417 = Nothing

        StrSql = "Alter Table [TaxDetails] Add [TaxableDividend] numeric(18,0)NULL"
        Dim ocom3416 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3416.ExecuteNonQuery()
        ocom3416 = Nothing

        StrSql = "Alter Table [TaxDetails] Add [Deduction10A] numeric(18,0)NULL"
        Dim ocom3415 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3415.ExecuteNonQuery()
        ocom3415 = Nothing

        StrSql = "Alter Table [FinDepreciationSheet] add [AdditionalDep180Days] [numeric](18, 0) NULL"
        Dim ocom3414 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3414.ExecuteNonQuery()
        ocom3414 = Nothing

        ' FinPLFirm and FinPLIndOrHUF each receive the five profession columns in one statement
        ' and the two GrossReceipts columns in another. The two GrossReceipts columns can
        ' therefore be added even when the profession group fails.
        StrSql = "Alter Table [FinPLFirm] add [GrossProfession] [numeric](18, 0) NULL,[GrossReceiptsProfession] [numeric](18, 0) NULL,[GrossProfitProfession] [numeric](18, 0) NULL,[ExpencesPYProfession] [numeric](18, 0) NULL,[NetProfitPYProfession] [numeric](18, 0) NULL"
        Dim ocom3413 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3413.ExecuteNonQuery()
        ocom3413 = Nothing
        StrSql = "Alter Table [FinPLFirm] add [GrossReceiptsAcc] [numeric](18, 0) NULL,[GrossReceiptsOth] [numeric](18, 0) NULL"
        Dim ocom3416677 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3416677.ExecuteNonQuery()
        ocom3416677 = Nothing

        StrSql = "Alter Table [FinPLIndOrHUF] add [GrossProfession] [numeric](18, 0) NULL,[GrossReceiptsProfession] [numeric](18, 0) NULL,[GrossProfitProfession] [numeric](18, 0) NULL,[ExpencesPYProfession] [numeric](18, 0) NULL,[NetProfitPYProfession] [numeric](18, 0) NULL"
        Dim ocom3412 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3412.ExecuteNonQuery()
        ocom3412 = Nothing

        StrSql = "Alter Table [FinPLIndOrHUF] add [GrossReceiptsAcc] [numeric](18, 0) NULL,[GrossReceiptsOth] [numeric](18, 0) NULL"
        Dim ocom341677 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom341677.ExecuteNonQuery()
        ocom341677 = Nothing

        ' GTO6PerAbove and GTO8PerAbove are whole-number amounts added together to
        ' BookAccountDetails.
        StrSql = "Alter Table [BookAccountDetails] add [GTO6PerAbove] numeric(18,0) NULL,[GTO8PerAbove] numeric(18,0) NULL"
        Dim ocom341x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom341x.ExecuteNonQuery()
        ocom341x = Nothing

        ' ProfitPer is numeric(18,0), so a percentage such as 33.5 is stored rounded to 34.
        ' FirmPAN and FirmName are text columns added in the same statement.
        StrSql = "Alter Table [BookAccountDetails] add [ProfitPer] numeric(18,0) NULL,[FirmPAN] nvarchar(20) NULL,[FirmName] nvarchar(200) NULL,[CapitalBalanceOn31stMarch] numeric(18,0) NULL"
        Dim ocom3416x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3416x.ExecuteNonQuery()
        ocom3416x = Nothing

        StrSql = "Alter Table [BookAccountDetails] add [Sec92EFlag] nvarchar(20) NULL"
        Dim ocom34161677 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom34161677.ExecuteNonQuery()
        ocom34161677 = Nothing

        StrSql = "Alter Table [BookAccountDetails] add [AccountGTO] numeric(18,0) NULL"
        Dim ocom3417x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3417x.ExecuteNonQuery()
        ocom3417x = Nothing

        StrSql = "Alter Table [BookAccountDetails] add [Account6per] numeric(18,0) NULL"
        Dim ocom34171677 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom34171677.ExecuteNonQuery()
        ocom34171677 = Nothing


        ' CashDeposited is text of up to 20 characters in both SchBBank and Bank, not a numeric
        ' amount.
        StrSql = "Alter Table [SchBBank] add [CashDeposited] nvarchar(20) NULL"
        Dim ocom3422777 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3422777.ExecuteNonQuery()
        ocom3422777 = Nothing

        StrSql = "Alter Table [Bank] add [CashDeposited] nvarchar(20) NULL"
        Dim ocom3422777888 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3422777888.ExecuteNonQuery()
        ocom3422777888 = Nothing

        StrSql = "Alter Table [TaxLTCGDetails] add [Desctiption] nvarchar(50) NULL"
        Dim ocom34227777 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom34227777.ExecuteNonQuery()
        ocom34227777 = Nothing

        StrSql = "Alter Table [BusinessProfessionDetails] add [BussProfeCode] nvarchar(50) NULL"
        Dim ocom342277677 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom342277677.ExecuteNonQuery()
        ocom342277677 = Nothing

        ' TrustTaxRate holds at most 10 characters of text, for example '30', not a numeric rate.
        StrSql = "Alter Table [Remarks] add [TrustTaxRate] nvarchar(10) NULL"
        Dim ocom3422776777 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3422776777.ExecuteNonQuery()
        ocom3422776777 = Nothing


        StrSql = "Alter Table [BusinessProfessionDetails] add [Opting115BA] nvarchar(10) NULL"
        Dim ocom34227777x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom34227777x.ExecuteNonQuery()
        ocom34227777x = Nothing

        ' TotalTurnOver is text limited to 10 characters. An 11-digit turnover written as the
        ' string 12345678901 is rejected by the server.
        StrSql = "Alter Table [BusinessProfessionDetails] add [TotalTurnOver] nvarchar(10) NULL"
        Dim ocom342277677x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom342277677x.ExecuteNonQuery()
        ocom342277677x = Nothing

        ' SrNo is text here but bigint in the other tables that get an SrNo in this method.
        ' Comparisons on this column are therefore string comparisons, where '10' sorts before
        ' '9'.
        StrSql = "Alter Table [DDTPDetails] add [SrNo] nvarchar(50) NULL"
        Dim ocom3422776777x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3422776777x.ExecuteNonQuery()
        ocom3422776777x = Nothing

        ' Renames the option key and inverts its value in one step: a row with DoNotShowAllBank =
        ' 'True' becomes ShowAllBank = 'False'. A row with DoNotShowAllBank = 'False' is left
        ' unchanged under its old key. Once rewritten, a row no longer matches, so repeating the
        ' statement has no effect.
        StrSql = "update ITOptions set KeyName='ShowAllBank',KeyValue='False' where KeyName='DoNotShowAllBank' and KeyValue='True'"
        Dim ocom34227776 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom34227776.ExecuteNonQuery()
        ocom34227776 = Nothing


        ' NSCRate and NSCIssue are added as separate text columns of at most 10 characters each.
        StrSql = "Alter Table [AINSC] add [NSCRate] nvarchar(10) NULL"
        Dim ocom3422x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom3422x.ExecuteNonQuery()
        ocom3422x = Nothing

        StrSql = "Alter Table [AINSC] add [NSCIssue] nvarchar(10) NULL"
        Dim ocom34224 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom34224.ExecuteNonQuery()
        ocom34224 = Nothing


        ' numeric(18,2) keeps two decimals, so an amount of 1500.456 is stored as 1500.46.
        StrSql = "Alter Table [OthPersonIncome] add [Dividend115BBDA] numeric(18,2) NULL"
        Dim ocom1 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom1.ExecuteNonQuery()
        ocom1 = Nothing

        StrSql = "Alter Table [OthPersonIncome] add [MinorPAN] nvarchar(10) NULL"
        Dim ocom10x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom10x.ExecuteNonQuery()
        ocom10x = Nothing

        StrSql = "Alter Table [OthPersonIncome] add [BankSavingInt80TTA] numeric(18,2) NULL"
        Dim ocom102 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom102.ExecuteNonQuery()
        ocom102 = Nothing

        StrSql = "Alter Table [SalPerk] add [EmpSuperAnnuation] numeric(18,2) NULL"
        Dim ocom1022 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom1022.ExecuteNonQuery()
        ocom1022 = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [CountryName] nvarchar(200) NULL"
        Dim ocom1022wertr As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom1022wertr.ExecuteNonQuery()
        ocom1022wertr = Nothing


        ' Replaces one exact AssetType text with another. Rows already holding the new text do not
        ' match, so the update is a no-op on later runs.
        StrSql = "update capitalGain set AssetType='Depreciable Asset' where AssetType='Depriciable Asset'"
        Dim ocomertyuiolhjxgf As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyuiolhjxgf.ExecuteNonQuery()
        ocomertyuiolhjxgf = Nothing

        ' Unlike the RowID added to FileManager and Master, these RowID columns are plain nullable
        ' bigint with no IDENTITY. Existing rows get NULL, the server never assigns values, and
        ' whatever writes these tables must supply them.
        StrSql = "Alter Table [TaxCredit115JAACreditLapsed] add [RowID] bigint NULL"
        Dim ocomertyui45t As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45t.ExecuteNonQuery()
        ocomertyui45t = Nothing

        ' CapitalGain and capitalGain are written in different case in this method. They name one
        ' table only when the database collation is case-insensitive.
        StrSql = "Alter Table [CapitalGain] add [RowID] bigint NULL"
        Dim ocomertyui45pol As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45pol.ExecuteNonQuery()
        ocomertyui45pol = Nothing

        StrSql = "Alter Table [BfLosses] add [RowID] bigint NULL"
        Dim ocomertyui45pol78 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45pol78.ExecuteNonQuery()
        ocomertyui45pol78 = Nothing

        StrSql = "Alter Table [CurrSetOff] add [RowID] bigint NULL"
        Dim ocomertyui45pol1178 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45pol1178.ExecuteNonQuery()
        ocomertyui45pol1178 = Nothing

        StrSql = "Alter Table [BfLossesSetOff] add [RowID] bigint NULL"
        Dim ocomertyui45pol178 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45pol178.ExecuteNonQuery()
        ocomertyui45pol178 = Nothing

        ' IsChangeDate, IsCommercialUs215Per and IsAggregatePer are added to AOPTrustDetails by
        ' separate statements, so each succeeds independently.
        StrSql = "Alter Table [AOPTrustDetails] add [IsChangeDate]Nvarchar(50) NULL"
        Dim ocomertyui45pol17896 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45pol17896.ExecuteNonQuery()
        ocomertyui45pol17896 = Nothing

        StrSql = "Alter Table [AOPTrustDetails] add [IsCommercialUs215Per]Nvarchar(10) NULL"
        Dim ocomertyui45pol1789630 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45pol1789630.ExecuteNonQuery()
        ocomertyui45pol1789630 = Nothing

        StrSql = "Alter Table [AOPTrustDetails] add [IsAggregatePer]Nvarchar(10) NULL"
        Dim ocomertyui45pol178963046 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45pol178963046.ExecuteNonQuery()
        ocomertyui45pol178963046 = Nothing

        StrSql = "Alter Table [BussIncomeFromFirm] add [Sec92EFlag] nvarchar(5) NULL"
        Dim ocomertyui45pol178963 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45pol178963.ExecuteNonQuery()
        ocomertyui45pol178963 = Nothing

        ' RepFatherName accepts up to 500 characters; a longer value is rejected on write.
        StrSql = "Alter Table [AssesseeInfo] add [RepFatherName] nvarchar(500) NULL"
        Dim ocomert678_nol178963 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomert678_nol178963.ExecuteNonQuery()
        ocomert678_nol178963 = Nothing

        ' Index names must be unique per table. Once index_name exists on ReturnInfo, every later
        ' run fails here and the failure is skipped. The index speeds lookups that filter or join
        ' ReturnInfo on AssesseeNo.
        StrSql = "CREATE INDEX index_name ON ReturnInfo (AssesseeNo)"
        Dim ocomertyui45pol178963221 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45pol178963221.ExecuteNonQuery()
        ocomertyui45pol178963221 = Nothing

        ' Widening EmployerName to 500 characters cannot fail on existing text that already fit
        ' the old length. A narrower existing definition is simply replaced.
        StrSql = "alter table [SalMain] alter column [EmployerName] nvarchar(500) Null"
        Dim ocomertyui45pol1789632121 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45pol1789632121.ExecuteNonQuery()
        ocomertyui45pol1789632121 = Nothing

        StrSql = "Alter Table [HPStandard] alter Column [Address] nvarchar(500) NULL"
        Dim ocomertyui45pol1789632023 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45pol1789632023.ExecuteNonQuery()
        ocomertyui45pol1789632023 = Nothing

        StrSql = "Alter Table [BusinessProfessionDetails] add [BusSubSector]nvarchar (200) null "
        Dim ocomertyui45pol178963202 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui45pol178963202.ExecuteNonQuery()
        ocomertyui45pol178963202 = Nothing

        ' MarkSMSFlag is an int, while MarkCallFlag, added further down, is a bit. The two flags
        ' therefore accept different ranges of values.
        StrSql = "Alter Table [AssesseeInfo] add [MarkSMSFlag] int NULL"
        Dim ocomertyui1 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui1.ExecuteNonQuery()
        ocomertyui1 = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [ReturnFile92E] nvarchar(50) NULL"
        Dim ocomertyui2 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui2.ExecuteNonQuery()
        ocomertyui2 = Nothing
        ' The nine UPDATE statements are concatenated into one batch sent in a single call. Each
        ' maps one old AssetType text to a new one, and some new values are shared. For example,
        ' both 'LTCG@10 (Specify)' and 'LTCG@10 Manually' become 'LTCG @ 10% (Specify)'. No new
        ' value equals any old value, so the order of the nine updates does not change the
        ' outcome, and a second run finds nothing to change.
        StrSql = "update CapitalGain set AssetType='LTCG @ 10% (Specify)' where  AssetType='LTCG@10 (Specify)'"
        StrSql = StrSql & "update CapitalGain set AssetType='LTCG @ 20% (Specify)' where  AssetType='LTCG@20 (Specify)'"
        StrSql = StrSql & "update CapitalGain set AssetType='STCG111A @ 15% (Specify)' where  AssetType='STCG111A@15 (Specify)'"
        StrSql = StrSql & "update CapitalGain set AssetType='STCG @ Applicable Rate (Specify)' where  AssetType='STCG@ApplicableRate (Specify)'"
        StrSql = StrSql & "update CapitalGain set AssetType='STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)' where  AssetType='Securities @30%'"
        StrSql = StrSql & "update CapitalGain set AssetType='LTCG @ 10% (Specify)' where  AssetType='LTCG@10 Manually'"
        StrSql = StrSql & "update CapitalGain set AssetType='LTCG @ 20% (Specify)' where  AssetType='LTCG@20 Manually'"
        StrSql = StrSql & "update CapitalGain set AssetType='STCG111A @ 15% (Specify)' where  AssetType='STCG111A@15 Manually'"
        StrSql = StrSql & "update CapitalGain set AssetType='STCG @ Applicable Rate (Specify)' where  AssetType='STCG@ApplicableRate Manually'"
        Dim ocomertyui3 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui3.ExecuteNonQuery()
        ocomertyui3 = Nothing

        ' DTAAAmount holds whole numbers only; fractions are rounded when written.
        StrSql = "Alter Table [capitalGain] add [DTAAAmount] Numeric(18,0) NULL"
        Dim ocomertyui4 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui4.ExecuteNonQuery()
        ocomertyui4 = Nothing


        StrSql = "Alter Table [CGDeemed] add [PreviousYear] nvarchar(50) NULL"
        Dim ocomertyui5 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui5.ExecuteNonQuery()
        ocomertyui5 = Nothing

        ' Widening Description to 500 characters succeeds as long as the column exists.
        StrSql = "Alter Table [TablePrint] alter Column [Description] nvarchar(500) NULL"
        Dim ocomertyui6 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui6.ExecuteNonQuery()
        ocomertyui6 = Nothing

        ' The three TaxRefundDetails text columns are added together, and RefundRemark follows
        ' separately, so an existing PaymentMode does not block RefundRemark.
        StrSql = "Alter Table [TaxRefundDetails] Add [PaymentMode] nvarchar(Max) NULL,[ReferenceNo] nvarchar(Max) NULL,[AccountNo] nvarchar(Max) NULL"
        Dim ocomertyui7 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui7.ExecuteNonQuery()
        ocomertyui7 = Nothing

        StrSql = "Alter Table [TaxRefundDetails] Add [RefundRemark] nvarchar(Max) NULL"
        Dim ocomertyui8 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui8.ExecuteNonQuery()
        ocomertyui8 = Nothing


        ' FillingType is added to AuditReportInfo, followed by three ALTER COLUMN statements that
        ' each stand alone.
        StrSql = "Alter Table [AuditReportInfo] Add [FillingType] nvarchar(50) NULL"
        Dim ocomerty As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomerty.ExecuteNonQuery()
        ocomerty = Nothing

        ' FilledOn becomes text of up to 50 characters. If it held dates, they are converted to
        ' their string form during the change.
        StrSql = "Alter Table [AuditReportInfo] alter Column [FilledOn] nvarchar(50) NULL"
        Dim ocomertyu As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyu.ExecuteNonQuery()
        ocomertyu = Nothing

        StrSql = "Alter Table [AuditReportInfo] alter Column [AckNo] nvarchar(50) NULL"
        Dim ocomertyui9 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui9.ExecuteNonQuery()
        ocomertyui9 = Nothing

        StrSql = "Alter Table [AuditReportInfo] alter Column [status] nvarchar(Max) NULL"
        Dim ocomertyui9asd As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui9asd.ExecuteNonQuery()
        ocomertyui9asd = Nothing

        ' This widens ReturnInfo.status to nvarchar(Max) before the later change to nvarchar(200)
        ' in this method. The last of these changes that succeeds decides the stored length.
        StrSql = "Alter Table [ReturnInfo] alter Column [status] nvarchar(Max) NULL"
        Dim ocomertyui9a As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomertyui9a.ExecuteNonQuery()
        ocomertyui9a = Nothing

        StrSql = "Alter Table [AOPTrustDetails] add [ReturnFurnished]Nvarchar(100) NULL"
        Dim ocomerty1 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomerty1.ExecuteNonQuery()
        ocomerty1 = Nothing

        StrSql = "Alter Table [TaxDetails] Add [UnabAgriLoss] numeric(18,0)NULL"
        Dim ocom61 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom61.ExecuteNonQuery()
        ocom61 = Nothing

        StrSql = "Alter Table [BussFirmSalInt] Add [MultiBuss] Nvarchar(50) NULL"
        Dim ocom62x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom62x.ExecuteNonQuery()
        ocom62x = Nothing

        ' Converting AllowAmount to numeric(18,0) rounds any stored fractions, so 250.5 becomes
        ' 251.
        StrSql = "Alter Table [SalAllow10] alter Column [AllowAmount] numeric(18,0) NULL"
        Dim ocom63x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom63x.ExecuteNonQuery()
        ocom63x = Nothing

        ' Widening SectionName to 500 characters succeeds for any existing value that fit the
        ' previous length.
        StrSql = "Alter Table [DeductionSec35] alter Column [SectionName] Nvarchar(500) NULL"
        Dim ocom64x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom64x.ExecuteNonQuery()
        ocom64x = Nothing

        StrSql = "Alter Table [BfLosses] Add [SpecifiedLoss] numeric(18,0) NULL"
        Dim ocom65x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom65x.ExecuteNonQuery()
        ocom65x = Nothing

        ' ShareHolderName, Address and City are widened to 500 characters by separate statements,
        ' so each change is independent of the others.
        StrSql = "Alter Table [ShareHolderDetails] alter Column [ShareHolderName] Nvarchar(500) NULL"
        Dim ocom66x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom66x.ExecuteNonQuery()
        ocom66x = Nothing

        StrSql = "Alter Table [ShareHolderDetails] alter Column [Address] Nvarchar(500) NULL"
        Dim ocom661 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom661.ExecuteNonQuery()
        ocom661 = Nothing

        StrSql = "Alter Table [ShareHolderDetails] alter Column [City] Nvarchar(500) NULL"
        Dim ocom662 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom662.ExecuteNonQuery()
        ocom662 = Nothing

        StrSql = "Alter Table [OthIncomeCommonExpenses] alter Column [ExpenseDescription] Nvarchar(500) NULL"
        Dim ocom67x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom67x.ExecuteNonQuery()
        ocom67x = Nothing

        ' All thirteen columns are dropped by one statement. If any listed column is missing or
        ' still has a dependent constraint or index, the whole drop fails and none of the thirteen
        ' is removed. On success their data is discarded.
        StrSql = "Alter Table [Assessee_OtherDetails] DROP COLUMN ReturnFiledByRepresentative, RepresentativeName, RepresentativeAddr, RepresentativePAN, AssessingOfficerPAN, AssessingOfficerCapacity, TrustRegistrationNo, TrustRegistrationDate, ScheduleTRApplicable, ScheduleFAApplicable, AssessingOfficerDOB, AssessingOfficerPhone, AssessingOfficerEmail "
        Dim ocom68x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom68x.ExecuteNonQuery()
        ocom68x = Nothing

        ' bit holds 0, 1 or NULL; existing rows read NULL for SetOffFlag.
        StrSql = "Alter Table [BusinessProfessionDetails] add [SetOffFlag]bit NULL "
        Dim ocom69x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom69x.ExecuteNonQuery()
        ocom69x = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [DSCPassword]Nvarchar(100) NULL "
        Dim ocom70x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom70x.ExecuteNonQuery()
        ocom70x = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [DSCValid]Nvarchar(20) NULL "
        Dim ocom71x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom71x.ExecuteNonQuery()
        ocom71x = Nothing

        ' FPIApplicable and SEBIRegNo are added to AssesseeInfo in separate statements.
        StrSql = "Alter Table [AssesseeInfo] add [FPIApplicable]Nvarchar(100) NULL "
        Dim ocom72x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom72x.ExecuteNonQuery()
        ocom72x = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [SEBIRegNo]Nvarchar(200) NULL "
        Dim ocom73x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom73x.ExecuteNonQuery()
        ocom73x = Nothing

        ' The drop above and this add are separate statements. If the drop is rejected,
        ' FAApplicable is still added.
        StrSql = "Alter Table [Assessee_OtherDetails] add [FAApplicable]Nvarchar(20) NULL "
        Dim ocom74x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom74x.ExecuteNonQuery()
        ocom74x = Nothing

        ' AOPTrustDetails gets six Float amount columns and three text columns in one statement.
        ' The Float columns store approximate values, unlike the numeric amounts used elsewhere.
        StrSql = "Alter Table [AOPTrustDetails] add [AmtApplied111A] Float NULL,[AmtAppliedRepayment] Float NULL,[AmtAccumulated112] Float NULL,[OtherIncomeExemptionUs11] Float NULL,[Total] Float NULL,[TotalAddition] Float NULL,[ApprovalNumber] Nvarchar(50) NULL,[ApprovalDate]Nvarchar(20) NULL,[CboYesNo]Nvarchar(20) NULL "
        Dim ocom75x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom75x.ExecuteNonQuery()
        ocom75x = Nothing

        ' NonCorpusFund, CorpusFund and TrustBP are text columns of up to 20 characters, not
        ' amounts.
        StrSql = "Alter Table [AOPTrustDetails] add [NonCorpusFund]Nvarchar(20) NULL,[CorpusFund]Nvarchar(20) NULL,[TrustBP]Nvarchar(20) NULL"
        Dim ocom76x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom76x.ExecuteNonQuery()
        ocom76x = Nothing

        StrSql = "Alter Table [AOPCoTrustGenInfo] add [Deduction35AD] bigint NULL"
        Dim ocom77x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom77x.ExecuteNonQuery()
        ocom77x = Nothing

        ' TrusteeName and TrusteeAddress are nvarchar(Max) and are added together to ScheduleFAF.
        StrSql = "Alter Table [ScheduleFAF] add [TrusteeName] Nvarchar(Max) NULL,[TrusteeAddress] Nvarchar(Max) NULL"
        Dim ocom78x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom78x.ExecuteNonQuery()
        ocom78x = Nothing

        StrSql = "Alter Table [ScheduleFAG] add [CountryName] Nvarchar(500) NULL,[CountryCode] Nvarchar(500) NULL"
        Dim ocom79x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom79x.ExecuteNonQuery()
        ocom79x = Nothing

        StrSql = "Alter Table [ScheduleFAC] add [ProAddress] Nvarchar(500) NULL"
        Dim ocom80x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom80x.ExecuteNonQuery()
        ocom80x = Nothing

        ' NatureInterest and OwnerStatus are widened in their own statements for ScheduleFAB and
        ' ScheduleFAA.
        StrSql = "Alter Table [ScheduleFAB] alter Column [NatureInterest] Nvarchar(500) NULL"
        Dim ocom81x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom81x.ExecuteNonQuery()
        ocom81x = Nothing

        StrSql = "Alter Table [ScheduleFAA] alter Column [OwnerStatus] Nvarchar(200) NULL"
        Dim ocom82x As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom82x.ExecuteNonQuery()
        ocom82x = Nothing

        ' The same UnitOfMeasure definition goes to three Form3CD tables, so a unit value can move
        ' between them without length checks.
        StrSql = "Alter Table [Form3CDGoodsTraded] add [UnitOfMeasure] Nvarchar(Max) NULL"
        Dim ocom83 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom83.ExecuteNonQuery()
        ocom83 = Nothing

        StrSql = "Alter Table [Form3CDRawMaterials] add [UnitOfMeasure] Nvarchar(Max) NULL"
        Dim ocom84 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom84.ExecuteNonQuery()
        ocom84 = Nothing

        StrSql = "Alter Table [Form3CDFinishedProducts] add [UnitOfMeasure] Nvarchar(Max) NULL"
        Dim ocom85 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom85.ExecuteNonQuery()
        ocom85 = Nothing

        StrSql = "Alter Table [Donation] add [DonationFor] Nvarchar(Max) NULL"
        Dim ocom86 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom86.ExecuteNonQuery()
        ocom86 = Nothing

        ' Rewrites one exact Status text. After the first run, no row holds the old text.
        StrSql = "update  AssesseeInfo set Status='Unregistered Firm' where Status='Unregidtered Firm'"
        Dim ocom87 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom87.ExecuteNonQuery()
        ocom87 = Nothing

        StrSql = "Alter Table [TaxCredit115JAACreditLapsed] Add [CreditAY] Nvarchar(200) NULL"
        Dim ocom88 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom88.ExecuteNonQuery()
        ocom88 = Nothing

        ' The ReturnInfo ALTER COLUMN statements that follow each stand alone. A value too long
        ' for 200 characters blocks only the column that holds it.
        StrSql = "Alter Table [ReturnInfo] alter Column [ITR] Nvarchar(200) NULL"
        Dim ocom89 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom89.ExecuteNonQuery()
        ocom89 = Nothing

        ' AssesseeLock is text of at most 10 characters, added to ReturnInfo.
        StrSql = "ALTER TABLE ReturnInfo Add [AssesseeLock] NVARCHAR (10)  NULL"
        Dim ocom89a As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom89a.ExecuteNonQuery()
        ocom89a = Nothing

        StrSql = "Alter Table [ReturnInfo] alter Column [AckNo] Nvarchar(200) NULL"
        Dim ocom90 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom90.ExecuteNonQuery()
        ocom90 = Nothing

        ' This is the last change to ReturnInfo.status in the method. It succeeds only if every
        ' stored status fits in 200 characters; otherwise the earlier nvarchar(Max) definition
        ' stays.
        StrSql = "Alter Table [ReturnInfo] alter Column [status] Nvarchar(200) NULL"
        Dim ocom91 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom91.ExecuteNonQuery()
        ocom91 = Nothing

        StrSql = "Alter Table [ReturnInfo] alter Column [ReceiptNo] Nvarchar(200) NULL"
        Dim ocom92 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom92.ExecuteNonQuery()
        ocom92 = Nothing

        StrSql = "Alter Table [ReturnInfo] alter Column [WithinDueDate] Nvarchar(200) NULL"
        Dim ocom93 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom93.ExecuteNonQuery()
        ocom93 = Nothing

        ' PassportDate, PassportNo and AadharNo are added to AssesseeInfo by separate statements,
        ' each up to 200 characters.
        StrSql = "Alter Table [AssesseeInfo] Add [PassportDate] Nvarchar(200) NULL"
        Dim ocom94 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom94.ExecuteNonQuery()
        ocom94 = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [PassportNo] Nvarchar(200) NULL"
        Dim ocom95 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom95.ExecuteNonQuery()
        ocom95 = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [AadharNo] Nvarchar(200) NULL"
        Dim ocom96 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom96.ExecuteNonQuery()
        ocom96 = Nothing

        ' TrustReg becomes text of up to 200 characters. The change is rejected if any stored
        ' value is longer.
        StrSql = "Alter Table [AssesseeInfo] alter Column [TrustReg] Nvarchar(200) NULL"
        Dim ocom97 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom97.ExecuteNonQuery()
        ocom97 = Nothing

        ' Adds a primary key on ChallanId. The statement fails and is skipped while ChallanId
        ' holds NULLs or duplicates, or once Challan already has a primary key. After it succeeds,
        ' a repeated ChallanId is rejected on insert.
        StrSql = "ALTER TABLE Challan ADD CONSTRAINT PK_Challan PRIMARY KEY (ChallanId)"
        Dim ocom98 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom98.ExecuteNonQuery()
        ocom98 = Nothing

        ' AccountType and the three Challan text columns are widened to 500 characters by
        ' independent statements.
        StrSql = "Alter Table [Bank] alter Column [AccountType] Nvarchar(500) NULL"
        Dim ocom99 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom99.ExecuteNonQuery()
        ocom99 = Nothing

        StrSql = "Alter Table [Challan] alter Column [TypeOfPayment] Nvarchar(500) NULL"
        Dim ocom100 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom100.ExecuteNonQuery()
        ocom100 = Nothing

        StrSql = "Alter Table [Challan] alter Column [BankBranchName] Nvarchar(500) NULL"
        Dim ocom101 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom101.ExecuteNonQuery()
        ocom101 = Nothing

        StrSql = "Alter Table [Challan] alter Column [BankName] Nvarchar(500) NULL"
        Dim ocom102w As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom102w.ExecuteNonQuery()
        ocom102w = Nothing

        ' AgricultureTax and RegularTax are whole-number amounts added to TaxDetails together.
        StrSql = "Alter Table [TaxDetails] Add [AgricultureTax] numeric(18,0)NULL,[RegularTax] numeric(18,0)NULL"
        Dim ocom105 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom105.ExecuteNonQuery()
        ocom105 = Nothing

        StrSql = "Alter Table [BussGoodsCarriage] Add [Income44AEShown] numeric(18,0) NULL"
        Dim ocom106 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom106.ExecuteNonQuery()
        ocom106 = Nothing

        ' BussPartner gains CountryName and ZipCode together, with ZipCode limited to 20
        ' characters. AadharNo, SalaryPaid and the admission details follow in separate
        ' statements.
        StrSql = "Alter Table [BussPartner] add [CountryName] nvarchar(200) NULL,[ZipCode] nvarchar(20) NULL"
        Dim ocom107 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom107.ExecuteNonQuery()
        ocom107 = Nothing

        StrSql = "Alter Table [BussPartner] add [AadharNo] nvarchar(50) NULL"
        Dim ocom108 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom108.ExecuteNonQuery()
        ocom108 = Nothing

        StrSql = "Alter Table [BussPartner] add [SalaryPaid]Numeric(18,0) NULL"
        Dim ocom109 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom109.ExecuteNonQuery()
        ocom109 = Nothing

        ' CapitalIntRate is stored as text of up to 50 characters rather than as a number, and
        ' DateofAdmission as text of up to 100.
        StrSql = "Alter Table [BussPartner] add [Admitted]Nvarchar(100) NULL,[CapitalIntRate]Nvarchar(50) NULL,[DateofAdmission]Nvarchar(100) NULL"
        Dim ocom110 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom110.ExecuteNonQuery()
        ocom110 = Nothing

        StrSql = "Alter Table [BussPartner] Add [LLPINo] Nvarchar(50) NULL"
        Dim ocom111 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom111.ExecuteNonQuery()
        ocom111 = Nothing

        ' TotalDeduction is text in HPStandard, so summing it in SQL requires converting the
        ' strings first.
        StrSql = "Alter Table [HPStandard] Add [TotalDeduction] Nvarchar(50) NULL"
        Dim ocom112 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom112.ExecuteNonQuery()
        ocom112 = Nothing

        StrSql = "Alter Table [HPStandard] Add [DeemedTobeLetout] Nvarchar(200) NULL"
        Dim ocom113 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom113.ExecuteNonQuery()
        ocom113 = Nothing

        ' Creates DIN as nvarchar(50) only when KeyPersonsDetails has no DIN yet. Where it already
        ' exists, the earlier ALTER COLUMN has widened it instead.
        StrSql = "Alter Table [KeyPersonsDetails] Add [DIN] Nvarchar(50) NULL"
        Dim ocom114 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom114.ExecuteNonQuery()
        ocom114 = Nothing

        StrSql = "Alter Table [Challan] Add [AssesseeName][nvarchar](500) NULL"
        Dim ocom286aa As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom286aa.ExecuteNonQuery()
        ocom286aa = Nothing

        StrSql = "Alter Table [OthIncomeImmovable] Add [Description][nvarchar](500) NULL"
        Dim ocom115 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom115.ExecuteNonQuery()
        ocom115 = Nothing

        ' The missing space between ] and Add is accepted by the parser. The three flags are added
        ' as one statement.
        StrSql = "Alter Table [AOPCoTrustGenInfo]Add PLAcntPrepSchedVICompAct NVARCHAR (10)  NULL,PLAcctFlg NVARCHAR (10)  NULL,PLAcntPrepAsperAGM NVARCHAR (10)  NULL"
        Dim ocom116 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom116.ExecuteNonQuery()
        ocom116 = Nothing

        StrSql = "Alter Table [CGOther] Add [CGDetailsAnnux] Nvarchar(10) NULL"
        Dim ocom117 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom117.ExecuteNonQuery()
        ocom117 = Nothing

        ' Extra spaces before NULL are ignored. Relief holds whole numbers only.
        StrSql = "Alter Table [SalArrears] Add [Relief] numeric(18,0)    NULL"
        Dim ocom1178 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom1178.ExecuteNonQuery()
        ocom1178 = Nothing

        StrSql = "ALTER TABLE AssesseeInfo Add [MATApplicable] Nvarchar(10) NULL"
        Dim ocom1179 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom1179.ExecuteNonQuery()
        ocom1179 = Nothing

        StrSql = "ALTER TABLE AssesseeInfo Add [ResAddressFlag] Nvarchar(10) NULL,[RepFlag] Nvarchar(10) NULL"
        Dim ocom979 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom979.ExecuteNonQuery()
        ocom979 = Nothing

        ' Changing Asset to 250 characters is rejected if any stored value is longer.
        StrSql = "ALTER TABLE CGDeemed ALTER COLUMN Asset Nvarchar(250) NULL"
        Dim ocom97978 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom97978.ExecuteNonQuery()
        ocom97978 = Nothing

        ' TaxPayablePer and TaxPaidPer are text columns of up to 50 characters, not numeric
        ' percentages.
        StrSql = "Alter Table [AdvTax] Add [TaxPayablePer] Nvarchar(50) NULL,[TaxPaidPer] Nvarchar(50) NULL"
        Dim ocom8 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocom8.ExecuteNonQuery()
        ocom8 = Nothing

        ' MarkCallFlag is a bit, holding 0, 1 or NULL.
        StrSql = "Alter Table [AssesseeInfo] Add [MarkCallFlag] Bit NULL"
        Dim ocomerty7 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomerty7.ExecuteNonQuery()
        ocomerty7 = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [HideStatus] Nvarchar(50) NULL"
        Dim ocomer6 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomer6.ExecuteNonQuery()
        ocomer6 = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [HideStatus] Nvarchar(50) NULL,[RepName] Nvarchar(Max)NULL,[RepAdd] Nvarchar(Max)NULL,[RepPAN] Nvarchar(50)NULL"
        Dim ocomerty6 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomerty6.ExecuteNonQuery()
        ocomerty6 = Nothing

        ' SalMain and SalaryForm16 both get EmployerId as numeric(18,0), so values can be compared
        ' or joined across the two tables without conversion.
        StrSql = "Alter Table [SalMain] Add [EmployerId] Numeric(18,0) NULL"
        Dim ocomerty5 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomerty5.ExecuteNonQuery()
        ocomerty5 = Nothing

        StrSql = "Alter Table [SalaryForm16] Add [EmployerId] Numeric(18,0) NULL"
        Dim ocomerty4 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomerty4.ExecuteNonQuery()
        ocomerty4 = Nothing


        StrSql = "Alter Table [SalAllow10] Add [SrNo] bigInt NULL"
        Dim ocomerty3 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomerty3.ExecuteNonQuery()
        ocomerty3 = Nothing


        ' This is the last change in the method. It returns with cnTPIT still open and StrSql
        ' holding this statement's text, whether or not the statement succeeded.
        StrSql = "Alter Table [SalaryForm16] Add [SrNo] bigInt NULL"
        Dim ocomerty2 As New SqlClient.SqlCommand(StrSql, cnTPIT)
        ocomerty2.ExecuteNonQuery()
        ocomerty2 = Nothing


    End Sub

End Class
