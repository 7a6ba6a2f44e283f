' Updates the schema of the SQL Server database on the shared connection cnTPIT by running a long
' fixed sequence of statements. The statements add columns, retype or widen columns, add keys and
' indexes, drop some columns and one table, and rewrite a few stored values. When the shared flag
' blnCreateIndex is set, it first lists every table through GetTable, tries to put an AssesseeNo
' and AY index on each, and then clears the flag. Each step is written into the shared StrSql
' string and run through a new SqlCommand on the same connection. On Error Resume Next turns any
' failing step into a silent no-op, so the list can be run again on a database that already has
' some of the changes, and where several steps touch one column their order decides its final
' type.
Partial Public Class ClsCreateTable

    Public Shared Sub AddColumnTable()
        ' With this handler, every runtime error moves execution to the statement after the one
        ' that failed, including a SqlException from ExecuteNonQuery. That is what lets the method
        ' be called again and again. An ADD of a column that already exists, an ALTER of a column
        ' that is not there yet, or a DROP of something already gone simply fails and is passed
        ' over. Err is never read, so the caller gets no sign of which steps applied; only the
        ' resulting schema shows it.
        On Error Resume Next
        ' The connection is shared, and it is opened only when its state is not Open. It is not
        ' closed here, so it stays open for whatever the caller does next. If Open itself fails,
        ' the error is skipped. Every later ExecuteNonQuery then fails on the unopened connection
        ' and is skipped too, so the call returns having changed nothing.
        If Not cnTPIT.State = ConnectionState.Open Then
            cnTPIT.Open()
        End If
        ' One variable is reused for every step, and each step creates a new SqlCommand bound to
        ' cnTPIT with no transaction. Every statement therefore commits on its own, and a run that
        ' is cut short leaves the earlier steps in place. No CommandTimeout is set, so the
        ' SqlClient default of 30 seconds applies. A retype of a large table that runs longer
        ' raises an error that is skipped, and that step is left undone.
        Dim cmd As SqlClient.SqlCommand
        ' The index pass is optional. The schema changes after this block run whether or not the
        ' flag was set, except in the empty-list case handled below.
        If blnCreateIndex Then
            ' INFORMATION_SCHEMA.TABLES lists both the base tables and the views of the current
            ' database, so the loop also tries the index on views. Those attempts fail and are
            ' skipped, as do attempts on any table that lacks either the AssesseeNo or the AY
            ' column.
            StrSql = "Select TABLE_NAME from INFORMATION_SCHEMA.TABLES"
            Dim DtTABLE_NAME As New DataTable
            ' The DataTable created on the line above is replaced by the one GetTable returns. The
            ' loop reads that result only through its TABLE_NAME column, by name.
            DtTABLE_NAME = GetTable(StrSql)
            Dim SrTABLE_NAME As String
            ' An empty table list ends the whole method here, not just the index pass. None of the
            ' ALTER, DROP or UPDATE steps below run in that case. blnCreateIndex also stays True,
            ' so the next call repeats the index pass.
            If DtTABLE_NAME.Rows.Count = 0 Then
                Exit Sub
            End If
            If DtTABLE_NAME.Rows.Count > 0 Then
                ' The Short counter runs from 0 to Rows.Count - 1, so with three table names V
                ' takes the values 0, 1 and 2. The empty case never reaches this loop because of
                ' the exit just above.
                For V As Short = 0 To CShort(DtTABLE_NAME.Rows.Count - 1)
                    SrTABLE_NAME = DtTABLE_NAME.Rows(V)("TABLE_NAME").ToString()
                    ' Every table gets the same index name, which SQL Server allows because index
                    ' names only need to be unique within one table. The table name is put in
                    ' brackets with each ] doubled, so a name such as a]b is sent as [a]]b] and
                    ' cannot close the bracketed identifier early. The trailing tab is only
                    ' whitespace to the SQL parser.
                    StrSql = "Create NonClustered Index AssesseeAY On [" & SrTABLE_NAME.Replace("]", "]]") & "] (AssesseeNo Asc, AY Asc)" & vbTab
                    cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
                    ' This call fails if the table already has an index with this name or lacks
                    ' either column. The handler skips that error and the loop goes on to the next
                    ' name, so one table that fails does not stop the others. On every run after
                    ' the first successful one, each table that got the index fails here again.
                    cmd.ExecuteNonQuery()
                    cmd = Nothing

                Next
            End If

            ' The flag is cleared only after every listed table has been tried. Within one setting
            ' of the flag, the per-table index attempts therefore happen once, even if this method
            ' is called again.
            blnCreateIndex = False
        End If

        ' A single ALTER TABLE that lists several columns is one statement, and SQL Server applies
        ' it all or nothing. If any listed column already exists, none of them is added and the
        ' error is skipped. Adding a nullable column with no default leaves the existing rows NULL
        ' in that column and does not touch their other values.
        StrSql = "alter TABLE [ITRU] Add [chkLossNotReported] NVARCHAR (100) NULL,[Chk148] NVARCHAR (100) NULL,[MskDate148] NVARCHAR (100) NULL,[txtDIN148] NVARCHAR (100) NULL"
        ' Each statement gets its own command on the shared connection. The row count returned by
        ' ExecuteNonQuery is ignored, so an update that matches no rows looks the same to this
        ' method as one that changed many.
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        ' Setting the variable to Nothing only drops the reference. The next step assigns a new
        ' command to the same variable anyway, and several steps further down leave this line out
        ' with the same result.
        cmd = Nothing

        StrSql = "Alter TABLE [AOPBOIConfig] Add [ChkSCSlabRate] [nvarchar](100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [InterestDetails] Add [ChkBasicLimit] [nvarchar](100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPBOIConfig] ADD [AOPNoSC] Nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] ADD [RepEmailID] Nvarchar(50) NULL,[RepMobNo] Nvarchar(50)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' ALTER COLUMN changes the column's type in place and keeps its data as long as every
        ' stored value converts to the new type. If one value does not fit, SQL Server rejects the
        ' whole change, the error is skipped, and the column keeps its old type and size.
        StrSql = "alter table [BussYesNoDtls] alter column [AgregateReceive] nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [Contribution80GGC] ADD [Name] nvarchar(255) NULL,[PAN] NVARCHAR (255) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter TABLE [Donation] ADD [TransactionRefr] NVARCHAR (100) NULL,[IFSCCode] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [Form10IEADetls] ADD [cboAY1] nvarchar(50) NULL,[CboAY2] NVARCHAR (50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleFSI] Add [ReliefSection] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [InterestDetails] add [Int234ISystem] numeric(18,0) NULL,[Int234IUser] numeric(18,0) NULL,[Int234ITic] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGInstallmentBreakup] Add [LTCG125234C] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [OtherAuditReportDetail] Add [OtherDescription] NVARCHAR(max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [OthIncOfRelative] Add [ChkOSSOI] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The TaxDetails retypes set NUMERIC(18,0), which keeps no fractional digits. SQL Server
        ' rounds when it lowers the scale, so a stored 12.6 becomes 13. A value with more than 18
        ' digits before the point cannot be converted, and that makes the whole retype fail and be
        ' skipped.
        StrSql = "ALTER TABLE [TaxDetails] ALTER COLUMN [STCG111A] NUMERIC(18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' The leading space in the string is ignored by the parser; the statement is the same as
        ' its neighbours.
        StrSql = " ALTER TABLE [TaxDetails] ALTER COLUMN [STCG20] NUMERIC(18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' Worked through on a database where TaxDetails has no LTCG125 yet: this retype fails and
        ' is skipped. The later step that adds LTCG125 and STCG20 to TaxDetails then creates the
        ' column as numeric(18,0). On a later run this retype succeeds and the add fails because
        ' the column exists, so both paths end with the same type.
        StrSql = "ALTER TABLE [TaxDetails]  ALTER COLUMN [LTCG125] NUMERIC(18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "ALTER TABLE [TaxDetails] ALTER COLUMN [STCG30] NUMERIC(18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [TaxDetails] ALTER COLUMN [STCGOther] NUMERIC(18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [TaxDetails] ALTER COLUMN [LTCG10] NUMERIC(18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [TaxDetails] ALTER COLUMN [LTCG20] NUMERIC(18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [TaxDetails] ALTER COLUMN [TaxBeforeDet] NUMERIC(18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' varchar is a non-Unicode type, so if this column held nvarchar text, any character
        ' outside the database code page does not survive the change. 255 becomes the new length
        ' limit, and the change fails and is skipped if any stored text is longer.
        StrSql = "ALTER TABLE [AssesseeInfo] ALTER COLUMN [AssesseeLock] varchar(255) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [CGDTAA] add [DTAAAdjusted] nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [CGInvestment] Add [chkMultipalExemption] Nvarchar(50) NULL,[chkLTCG20] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' numeric(18,1) keeps one digit after the point and allows up to 17 before it, so 1234.56
        ' is stored as 1234.6.
        StrSql = "Alter TABLE [capitalGain] Add [TotalImpCostIndex] numeric(18,1) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [CGOther] Add [chkExmp54FFlag] Nvarchar(50) NULL,[ChkALLLTCGFlag] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGInvestment] Add [BFAF23July2024] [nvarchar](100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE SalArrears ADD [ReliefExclCG] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [HRACalculation2025] Add [ShowHRAInSOI] NVARCHAR (50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' TaxRate gets the same numeric(18,1) type. An existing value with two decimals is rounded
        ' to one during the change, for example 7.25 to 7.3. A value that cannot convert makes the
        ' change fail and be skipped.
        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [TaxRate] numeric(18,1) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [Details80DD] Add [TypeOfDisability] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [Details80U] Add [TypeOfDisability] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGOther] Add [LTCG112AOnly] NVARCHAR (50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [Deduction] Add [SpecifiedDisease] NVARCHAR (250) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [Deduction80D] Add [InsurerName] NVARCHAR (250) NULL,[PolicyNo] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' All of these loan fields, including the date and the amounts, are NVARCHAR(50). The
        ' database stores them as text and does no date or number checking on them.
        StrSql = "Alter TABLE [HPIntBorrowCap] Add [BankName] NVARCHAR (50) NULL,[LoanACNo] NVARCHAR (50) NULL,[LoanSanctionDate] NVARCHAR (50) NULL,[LoanTotAmt] NVARCHAR (50) NULL,[LoanOutStandingAmt] NVARCHAR (50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGDeemed] Add [WhetherDateBF23July] NVARCHAR (50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [capitalGain] Add [IndexCastAF23July24] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE Form10IEADetls ADD [OutnewtaxRegime115BAC1] nvarchar(50) NULL,[Form10IEAAckDate1] NVARCHAR (50) NULL,[Form10IEAAckno1] NVARCHAR (50) NULL,[OutnewtaxRegime115BAC2] nvarchar(50) NULL,[Form10IEAAckDate2] NVARCHAR (50) NULL,[Form10IEAAckno2] NVARCHAR (50) NULL,[OutnewtaxRegime115BAC3] nvarchar(50) NULL,[Form10IEAAckDate3] NVARCHAR (50) NULL,[Form10IEAAckno3] NVARCHAR (50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE Form10IFADetls ADD [OptednewtaxRegime115BAE1] NVARCHAR (50) NULL,[OptednewtaxRegime115BAE2] NVARCHAR (50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' INT holds whole numbers up to 2,147,483,647. Existing IncomeHeads rows get NULL in the
        ' new column.
        StrSql = "ALTER TABLE IncomeHeads ADD [ITRU] INT NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' DROP COLUMN removes the column and its data from every row. Running the method again
        ' does not bring it back, and once the column is gone, each later run fails this step and
        ' skips it. The drop is also refused while any constraint or index still depends on the
        ' column.
        StrSql = "Alter Table [ReturnInfo25] DROP COLUMN Temp"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE DITPaidchallanRegistered ADD [FileNo] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE challan ADD [File_No] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE challan ADD [PAN] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE duedatereminderdetails ADD [ShowITAlert] nvarchar(10) NULL,[ShowTDSAlert] nvarchar(10) NULL,[ShowGSTAlert] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [capitalGain] ADD [LTCGApplicable] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE Deduction80D ADD [Show80DinSOI] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE SalArrears ADD [OptNewRegimeArrears] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE ITRU ADD [TDRefundAmt] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' A retype to NVARCHAR(max) cannot fail on length, since any stored text fits a column
        ' with no length limit.
        StrSql = "ALTER TABLE [ReturnInfo25] ALTER COLUMN [WithinDueDate] NVARCHAR(max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE ITRU ADD [ITRUFilingDate] nvarchar(max) NULL, [IntUS234B] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [BusinessProfessionDetails] ADD [BusSecCode] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [capitalGain] Add [LTCG20WithIndex] numeric(18,0)NULL,[LTCG20WithIndexTax] numeric(18,0)NULL,[LTCG125WithoutIndex] numeric(18,0)NULL,[LTCG125WithoutIndexTax] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [BfLosses] Add [LTCG125] numeric(18,0)NULL,[STCG20] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGInstallmentBreakup] Add [LTCG125Other] numeric(18,0)NULL,[LTCG10Other] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGSetoff] Add [LTCG125] numeric(18,0)NULL,[STCG20] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGInstallmentBreakup] Add [LTCG125] numeric(18,0)NULL,[STCG20] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [CGDTAA] add [CGTYPE] nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussFirmSalInt] Add [EditBookProfit] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussPartner] add [ExcludeRetiredPartner] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussIncomeFromFirm] add [EntityType] nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [CompanyNatureAndBusiness] add [RecognizedasMSME] nvarchar(20) NULL, [MSMERegistrationNo] nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AdvanceTaxCalcDetails] Add [LTCG125Income] [numeric](18, 0) NULL,[LTCG125Tax] [numeric](18, 0) NULL,[STCG20Income] [numeric](18, 0) NULL,[STCG20Tax] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AdvTaxCalcCGBreakup] Add [LTCG125] [numeric](18, 0) NULL,[STCG20] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [TaxDetails] Add [LTCG125] [numeric](18, 0) NULL,[STCG20] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BusinessProfessionDetails] Add [SpeculativeInculdeInPL] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [DatabaseVersion] add [Revision] [bigint] NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AINSC] add [NSCType] nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Adding an IDENTITY(1,1) NOT NULL column to a table that has rows numbers those rows in
        ' an order SQL Server chooses. For example, three existing rows get 1, 2 and 3, and the
        ' next insert gets 4. NOT NULL is allowed here without a default only because the identity
        ' supplies every value.
        StrSql = "Alter Table AISReport Add [ID] [bigint] IDENTITY(1,1) Not NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' This step must come after the ID column exists, because a primary key needs an existing
        ' NOT NULL column with no duplicate values, and the identity column above provides one.
        ' SQL Server names this constraint itself. A table can hold only one primary key, so every
        ' later run fails this step and skips it.
        StrSql = "Alter Table AISReport Add Primary Key(ID)"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleICDS] Add [ICDSAmtInc] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleICDS] Add [ICDSNetEffect][numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleICDS] Add [ICDSAmtDec] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [CGOther] Add [LTCG10MultipalExemptionFlag] Nvarchar(50) NULL,[LTCG20MultipalExemptionFlag] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [RepAadhar] nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter TABLE [AOPCoTrustGenInfo] Add [ChkIFSCU] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter TABLE [BussOtherInfo] Add [Sec44BBB] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [CompanyNatureAndBusiness] add [ActRegReqrd] nvarchar(500) NULL,[DateOfReg] nvarchar(20) NULL, [RegNo] nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [DateOfReg] nvarchar(20) NULL, [RegNo] nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE Details80LA ALTER COLUMN [TypeofIncome] NVARCHAR(500)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [Details80LA] Add [SubSecDedClmd] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [AOPTrustSchPartB3] Add [PartB34viITact] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [ScheduleVC] Add [OthAnonyDonation] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [AOPTrustDetails] Add [OthExmpNotITact] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AOPTrustDetails] Add [IsFrm10filed] NVARCHAR (100) NULL,[Form10Date] [nvarchar](20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AOPTrustScheduleAI] Add [OthThanCorpus100_R] numeric(18,0)NULL,[OthThanCorpus100_C] numeric(18,0)NULL,[OthThanCorpus100_T] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [Details80DD] Add [DeductionAmount] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [Details80U] Add [DeductionAmount] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE [UnabsorbedDepreciation] Add [AdjustAccTax115BACAmt] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AOPTrustSchIEIV] Add [GrossAnnualReceipt] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AOPTrustScheduleAI] Add [OthThanCorpusER85] [numeric](18, 0) NULL, [OthThanCorpusER85_C] numeric(18,0)NULL,[OthThanCorpusER85_R] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The missing space between the closing bracket and the type name is accepted by T-SQL, as
        ' in many steps below.
        StrSql = "Alter Table [ScheduleVC] add [DonationOther]numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AssesseeInfo] Add [92EAckNo] NVARCHAR (100) NULL,[92EDate] [nvarchar](20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AssesseeInfo] Add [LEINumber] NVARCHAR (100) NULL,[LEIDate] [nvarchar](20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGInvestment] Add [ASDepositDate] [nvarchar](20) NULL,[ASAccountNo] [nvarchar](50) NULL,[ASIFSCode] [nvarchar](20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter TABLE [OtherAuditDetail] Add [OtherAuditAckNo] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter TABLE [OtherAuditReportDetail] Add [OtherAuditReportAckNo] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter TABLE [BussOtherInfo] Add [TurnOver44AB] NVARCHAR (100) NULL,[Sec44AD] NVARCHAR (100) NULL,[Sec44ADA] NVARCHAR (100) NULL,[Sec44AE] NVARCHAR (100) NULL,[Sec44BB] NVARCHAR (100) NULL,[OtherOption] NVARCHAR (100) NULL,[AuditAckNo] NVARCHAR (100) NULL,[UDINNo] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [BookAccountDetails] Add [CashRecp44AD] numeric(18,0)NULL,[CashRecp44ADA] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AssesseeInfo] Add [txtTracePWD] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter TABLE [Form10IEDetls] Add [OptoutnewtaxPy] NVARCHAR (100) NULL,[OptoutnewtaxAy] NVARCHAR (100) NULL,[OptoutnewtaxDate] NVARCHAR (100) NULL,[OptoutnewtaxAck] NVARCHAR (100) NULL,[OptnewtaxPy] NVARCHAR (100) NULL,[OptnewtaxAy] NVARCHAR (100) NULL,[OptnewtaxDate] NVARCHAR (100) NULL,[OptnewtaxAck] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter TABLE [Donation] Add [ArnNbr] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter TABLE [AOPTrustScheduleAI] Add [SchRSpecify] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleVC] add [PurposeOfContribution] NVARCHAR (max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPTrustSchDesc] add [FYAccumulation] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter TABLE [AOPTrustOtherInvestment] Add [IncomeFromInvestment] numeric(18,0)NULL,[IsAmountExceed] NVARCHAR (10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter TABLE [ScheduleJ_A1] Add [TotalAmtDepositedBack] numeric(18,0)NULL,[AmtTaxed] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter TABLE [AOPTrustScheduleAI] Add [SpecifiedDate115TD] NVARCHAR (50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AOPTrustScheduleAI] Add [CompensationER_C] numeric(18,0)NULL,[CompensationER_R] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AOPTrustScheduleAI] Add [RepairER_C] numeric(18,0)NULL,[RepairER_R] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AOPTrustScheduleAI] Add [RentER_C] numeric(18,0)NULL,[RentER_R] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' This single ADD lists many paired _C and _R columns, so the whole list stands or falls
        ' together. If any one of them already exists on AOPTrustScheduleAI, SQL Server adds none
        ' of them in this step.
        StrSql = "Alter Table [AOPTrustScheduleAI] add [OthThanCorpusER_C]numeric(18,0)NULL,[OthThanCorpusER_R] numeric(18,0)NULL,[RatesTaxPaidPayGovtER_C] numeric(18,0)NULL,[RatesTaxPaidPayGovtER_R] numeric(18,0)NULL,[AuditFeeER_C]numeric(18,0)NULL,[AuditFeeER_R]numeric(18,0)NULL,[TotothRevExpER_C]numeric(18,0)NULL,[TotothRevExpER_R]numeric(18,0)NULL,[ExpTotalER_C]numeric(18,0)NULL,[ExpTotalER_R]numeric(18,0)NULL,[BadDebtsER_C]numeric(18,0)NULL,[BadDebtsER_R]numeric(18,0)NULL,[ProvisionER_C]numeric(18,0)NULL,[ProvisionER_R]numeric(18,0)NULL,[InterestER_C]numeric(18,0)NULL,[InterestER_R]numeric(18,0)NULL,[ProvisionER2_C]numeric(18,0)NULL,[ProvisionER2_R]numeric(18,0)NULL,[InterestER2_C]numeric(18,0)NULL,[InterestER2_R]numeric(18,0)NULL,[RentER2_C]numeric(18,0)NULL,[RentER2_R]numeric(18,0)NULL,[RepairER2_C]numeric(18,0)NULL,[RepairER2_R]numeric(18,0)NULL,[CorpusER_C]numeric(18,0)NULL,[CorpusER_R]numeric(18,0)NULL,[CompensationER2_C]numeric(18,0)NULL,[CompensationER2_R]numeric(18,0)NULL,[ER111c_C]numeric(18,0)NULL,[ER111c_R]numeric(18,0)NULL,[ERTrust_C]numeric(18,0)NULL,[ERTrust_R]numeric(18,0)NULL,[EROthDis_C]numeric(18,0)NULL,[EROthDis_R]numeric(18,0)NULL,[InsuranceER2_C]numeric(18,0)NULL,[InsuranceER2_R]numeric(18,0)NULL,[WorkStafWelfareExpER2_C]numeric(18,0)NULL,[WorkStafWelfareExpER2_R]numeric(18,0)NULL,[EntertainHospitER2_C]numeric(18,0)NULL,[EntertainHospitER2_R]numeric(18,0)NULL,[AdvertisementER2_C]numeric(18,0)NULL,[AdvertisementER2_R]numeric(18,0)NULL,[AuditFeeER2_C]numeric(18,0)NULL,[AuditFeeER2_R]numeric(18,0)NULL,[BarrowedFund_C]numeric(18,0)NULL,[BarrowedFund_R]numeric(18,0)NULL,[F1_C]numeric(18,0)NULL,[F1_R]numeric(18,0)NULL,[F2_C]numeric(18,0)NULL,[F2_R]numeric(18,0)NULL,[F3_C]numeric(18,0)NULL,[F3_R]numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPTrustDetails] Add [Twentysecondprovision] NVARCHAR (10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter TABLE [ScheduleD] Add [EarlieranyAYTaxAmt] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [ScheduleD] Add [Amtreqrdtoapp] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AOPTrustDetailsofAmountAccumulated] Add [EarlierAYTaxAmt] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AOPTrustDetailsofAmountAccumulated] Add [BalanceAvailApp] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [SalaryForm16] Add [Relief89AClaimed] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE Form10IEDetls Add [OptedNewRegimeEarlierYear] NVARCHAR (100) NULL,[OptedOutNewRegimeEarlierYear] NVARCHAR (100) NULL,[exercised_OptedoutAY] NVARCHAR (100) NULL,[exercised_OptedoutDate] NVARCHAR (100) NULL,[exercised_OptedoutAck] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE AISReport ALTER COLUMN [col11] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The trailing semicolon only ends the statement. If col7 and col11 hold text, they
        ' convert to numeric(18,0) only when every stored value reads as a number. One value that
        ' does not makes SQL Server refuse the change, and the column keeps its type.
        StrSql = "ALTER TABLE AISReport ALTER COLUMN [col7] numeric(18,0)NULL;"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' A constraint name such as PK_RowId must be unique across the whole schema, not just
        ' within this table. The key also needs RowId to be NOT NULL and free of duplicates;
        ' otherwise SQL Server refuses it and the step is skipped.
        StrSql = "ALTER TABLE tblProceedings ADD CONSTRAINT PK_RowId PRIMARY KEY(RowId)"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGInstallmentBreakup] Add [VDA] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' This is the first of three retypes of ReturnInfo.status in this method. The last one
        ' decides the width the column ends with.
        StrSql = "ALTER TABLE ReturnInfo ALTER COLUMN [status] [nvarchar](max);"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE ReturnInfo ALTER COLUMN WithinDueDate [nvarchar](max);"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPTrustScheduleAI] add [ECCorpusFund]numeric(18,0)NULL,[ECIncAccumulatedEarlierYr] numeric(18,0)NULL,[AmountNotPaidPY] numeric(18,0)NULL,[AmountPaidPY] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [TDSDetails] Add [SpouseInc] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table [AssesseeInfo] alter column EmpCat [nvarchar](200) NULL; "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "alter TABLE [SATax] Add [UpdatedSec] NVARCHAR (50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        ' The semicolon at the end of the string only ends the statement. The four columns still
        ' go in as one all-or-nothing ADD.
        StrSql = "alter TABLE [BussYesNoDtls] Add [AckDate] NVARCHAR (50) NULL, [Ackno] NVARCHAR (50) NULL,[PreAYYN] NVARCHAR (100) NULL,[PreAY] NVARCHAR (50) NULL;"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "alter table [ScheduleK] alter column AadharNo [nvarchar](max) NULL; "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [AOPTrustDetailsofAmountAccumulated] add [BalanceAmount]numeric(18,0)NULL,[AmountInvested]numeric(18,0)NULL,[AmountInvestedInOtherMode]numeric(18,0)NULL,[AmountNotUtilized]numeric(18,0)NULL,[AmountDeemedUs11]numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPTrustScheduleAI] add [ER111c]numeric(18,0)NULL,[ERTrust]numeric(18,0)NULL,[EROthDis]numeric(18,0)NULL,[BarrowedFund]numeric(18,0)NULL,[F1]numeric(18,0)NULL,[F2]numeric(18,0)NULL,[F3]numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Two statements go to the server in one ExecuteNonQuery call. An error in either one
        ' comes back as a single exception from this call and is skipped with it, so this step
        ' cannot tell which of the two columns changed.
        StrSql = "alter table [ScheduleLA] alter column BooksMaintained [nvarchar](max) NULL; "
        StrSql += "alter table ScheduleLA alter column VoluntaryContribution [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [ScheduleVC] add [Foreign_corpusOth]numeric(18,0)NULL,[TotForeign_corpus]numeric(18,0)NULL,[Local_corpus80G2b]numeric(18,0)NULL,[Local_corpusOth]numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table [AOPTrustInvestmentSection11of5] alter column InvestmentDate [nvarchar](max) NULL; "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [AOPTrustUnderOthITADtls] Add [AOPRegNo] NVARCHAR (max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [AOPTrustUnderOthITADtls] Add [AOPRegDate] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [Form10BD] Add [RevisedType] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [Form10BD] Add [ReturnType] NVARCHAR (100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        ' vbCrLf separates the three statements only for readability. T-SQL needs neither a line
        ' break nor a semicolon between them, and all three run as one batch in this single call.
        StrSql = "alter table BussYesNoDtls alter column DeemedSecApp [nvarchar](100) NULL " & vbCrLf
        StrSql += "alter table BussYesNoDtls alter column Exceed1Crore [nvarchar](100) NULL " & vbCrLf
        StrSql += "alter table BussYesNoDtls alter column AgregateExp [nvarchar](100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [DemadStatus] Add [AccruedInt][nvarchar](100) NULL,[PendingPayment][nvarchar](50) NULL,[ResponceType] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [DemadStatus] alter column [DateofService][nvarchar](200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [DemadStatus] alter column [uploadBy][nvarchar](200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [Form10IEDetls] Add [CurrentAYStatus][nvarchar](100) NULL,[NewTaxRegimeAY2122][nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [SalMain] Add [EmpType][nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [Ass_ResidentStatus] Add [clauseiv7provisio139i][nvarchar](10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [SalaryForm16] Add [IncomeNotified89A][numeric](18, 0) NULL,[IncomeNotifiedOther89A][numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Decimal(18,2) keeps two places, so a ratio of 33.333 becomes 33.33 and 66.667 becomes
        ' 66.67. Values need no more than 16 digits before the point.
        StrSql = "alter table AOPIncomeAllocation alter column profitRatio Decimal(18, 2) null"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [FinDepComAct] Add [DepProfit][numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table RegistrationDetails add [TPCRN] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' col21 and col22 on Master are unbounded text. The steps that add col18 to col20 further
        ' down use the same type, each in its own statement.
        StrSql = "Alter TABLE [Master] Add [col21] [nvarchar](max) NULL,[col22] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [PAPostOffice] NVARCHAR (Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [capitalGain] ALTER COLUMN [CGType] NVARCHAR (Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        ' There is no WHERE clause, so every ReturnInfo row has AY cut to its first seven
        ' characters. A ten-character value keeps seven, values of seven or fewer characters are
        ' unchanged, and NULL stays NULL. Repeating the update on later runs therefore changes
        ' nothing more.
        StrSql = "update returnInfo Set AY=Left(AY,7)"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "update AuditReportInfo Set AY=Left(AY,7)"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' LIKE 'Original%' matches any type that starts with Original, so a value such as
        ' OriginalX becomes Original. A row already equal to Original is rewritten to the same
        ' text. Whether case matters follows the database collation.
        StrSql = "update ReturnInfo Set [type]='Original' where [type] like 'Original%'"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' The same rule applies for Revised. Neither update touches values that start with
        ' anything else. Each result still matches its own pattern and maps to itself, so
        ' repeating them leaves the values unchanged.
        StrSql = "update ReturnInfo set [type]='Revised' where [type] like 'Revised%'"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGInvestment] Add [CapitalGain][numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [HPStandard] Add [ArrearsRent] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [Donation80GGA] Add [CashAmtDate] [nvarchar](20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGBuyer] Add [Buystate] [nvarchar](Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [SMSMaster] Add [TempletId] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        StrSql = "Alter TABLE [SMSOption] Add [TempletId] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter TABLE [OSDividendIncDtls] Add [DivDesc] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        ' SrNo is a plain nullable bigint, not an identity. Existing rows get NULL, and no step
        ' here numbers them.
        StrSql = "Alter Table [OthIncome] Add [SrNo] bigInt NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = " Alter table [HPStandard] add [CapitalBorrowedNewRegime] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [SalaryForm16] Add [EntAllowNewRegime] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [SalaryForm16] Add [ProfTaxNewRegime] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [SalaryForm16] Add [ProfTaxNewRegime] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [UnabsorbedDepreciation] Add [DepAmt115BAA] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [UnabsorbedDepreciation] Add [AllowAmtof115BAA] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] Add [ISSTTPaid] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter TABLE [AssesseeInfo] Add [CompITR7] [nvarchar](10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        ' Widening these text columns to NVARCHAR(Max) cannot fail on length, because every stored
        ' text fits. The narrower sizes set for Pincode and PAN below fail and are skipped if any
        ' stored value is longer than 50 characters.
        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN  [KeyPersonName] NVARCHAR (Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [Designation] NVARCHAR (Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [Address] NVARCHAR (Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [City] NVARCHAR (Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [State] NVARCHAR (Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [Pincode] NVARCHAR (50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [PAN]NVARCHAR (50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [KeyPersonsDetails] ALTER COLUMN [DIN] NVARCHAR (Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [OwnerInfo] ALTER COLUMN  [OwnerName] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [OwnerInfo] ALTER COLUMN [OwnerPAN] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()


        StrSql = "Alter Table [OwnerInfo] ALTER COLUMN [OwnerAdd] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()


        StrSql = "Alter Table [OwnerInfo] ALTER COLUMN [OwnerCity] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [OthPersonIncome] add [MinorAadhar] NVARCHAR (50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        ' Decimal and numeric are the same type in SQL Server, so these seven columns behave like
        ' the numeric(18,0) columns elsewhere. Like every multi-column ADD, all seven are added or
        ' none is.
        StrSql = "ALTER TABLE [NewTaxRegimeInc] Add [SalaryIncAftSetoff] Decimal(18,0) NULL,[HPIncAftSetoff] Decimal(18,0) NULL,[BPIncAftSetoff] Decimal(18,0) NULL,[SpeculationAftSetOff] Decimal(18,0) NULL, [SpecifiedAftSetoff] Decimal(18,0) NULL,[STCGAppAfterSetoff] Decimal(18,0) NULL,[OSIncAftSetoff] Decimal(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        ' This drops TaxRegime from Ass_ResidentStatus together with every stored value in it.
        ' Like the other drops, it has an effect only on the first run in which the column exists.
        StrSql = "ALTER TABLE Ass_ResidentStatus DROP COLUMN TaxRegime"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [Form3CDDepreciationMain] ALTER COLUMN [Rate] [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' TINYINT holds whole numbers from 0 to 255; existing rows get NULL.
        StrSql = "Alter TABLE [HPOtherDetail] add [NoProperty] TINYINT NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [ShareHolderDetails] Add [AadharNo] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [OwnerInfo] Add [AadharNo] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [KeyPersonsDetails] Add [AadharNo] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' TaxableTurnover is numeric(20,0), two digits wider than the numeric(18,0) used
        ' elsewhere. The space before the comma is ignored.
        StrSql = "Alter TABLE GSTDetails Add [ARN] [nvarchar](20) NULL,[Dateoffiling] [nvarchar](20) NULL ,[ReturnPeriod] [nvarchar](20) NULL,[TaxableTurnover] [numeric](20,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [GSTDetails] ALTER COLUMN [GSTAmt] [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        ' numeric(18,4) keeps four decimals, which leaves 14 digits before the point, so the
        ' largest value is 99,999,999,999,999.9999. A numeric(18,0) column whose values stay under
        ' that converts and gains four zero decimals. A stored 123,456,789,012,345 has 15 digits
        ' and cannot fit, so SQL Server refuses the change and the column keeps its old type.
        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [AdvMoneyRet] [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [PurchasePrice] [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN COA [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN NoofShare [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN SalePricePerShare [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN FMVPerShare [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [SalePrice] [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        ' FMV is retyped here, before the later step that adds FMV to capitalGain as
        ' numeric(18,0). On a database without FMV, this retype fails and the later add creates
        ' the column as numeric(18,0). On the next run this retype succeeds and makes it
        ' numeric(18,4), so the final type depends on how many times the method has run.
        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [FMV] [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [CapitalGain] [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [CapitalGainShares] [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [TotalLTCG] [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [capitalGain] ALTER COLUMN [TotalSTCG] [numeric](18, 4) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [CGDeemed] add [AmountUtilizedAftMarch20] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table AOPCoTrustGenInfo Add Deduction35AD bigint null"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [Master] Add [col20] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussOtherInfo] add [AudFrmAadhaar] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE HPTenantDetails Add [TANOfTenant] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE HPTenantDetails Add [AadharOfTenant] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE HPCownerDetails Add [AadharOfCowner] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE DDTDetails Add [SecUnderDividendDlrd] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE [ReturnFile] ALTER COLUMN [workStatus] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "ALTER TABLE AOPTrustUnderITADtls Add [AppnForRegAsPerNewProv] [nvarchar](Max) NULL,[SectionRegnApplied] [nvarchar](Max) NULL,[DateOfAppnRegnOrApprPrv] [nvarchar](Max) NULL,[SecExempOptUndNewProvsn] [nvarchar](Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE AOPIncomeAllocation Add [LLPNo] Nvarchar(50) NULL,[IntRate] Nvarchar(10) NULL,[AadharNo] Nvarchar(20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BfLosses] Add [STCGPTI] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BfLosses] Add [LTCGPTI] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [CGDTAA] Add [RateAsPerTreaty] [numeric](18, 0) NULL,[SecITAct] [nvarchar](Max) NULL,[RateAsPerITAct] [numeric](18, 0) NULL,[ApplicableRate] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [OtherAuditDetail] Add [AuditFlag]nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [OtherAuditReportDetail] Add [AuditFlag]nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [DemadStatus] Add [DateofService]nvarchar(max) NULL,[ModeofService] nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Widening to nvarchar(Max) cannot fail on length for any existing PurposeOfAccumulation
        ' text.
        StrSql = "ALTER TABLE [AOPTrustDetailsofAmountAccumulated] ALTER COLUMN [PurposeOfAccumulation] [nvarchar](Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter Table [Deduction80IB] Add [AmtMainTrainHospital] [numeric](18,4) Null"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [LicenseDetails] Add [NewLicFlg] tinyint Null "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [SchedulePTI] Add [InvstmntCvrdUs115UA115UB] [nvarchar](Max) NULL,[IncInvestFnd] [numeric](18,4) null,[NetIncomeLoss] [numeric](18,4) null"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGBuyer] Add [BuyAadhar] [nvarchar](Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' FMV on ISINmaster keeps four decimals with up to 14 digits before the point, the same
        ' scale as the per-share columns of capitalGain.
        StrSql = "Alter Table [ISINmaster] Add [FMV] [numeric](18,4) null"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Deduction] Add [DedBetweenAprtoJun2020] [numeric](18,0) null"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [DemadStatus] Add [DemandDownloadedon] [nvarchar](20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The columns ending in YN are nvarchar(10) text and those ending in Amt are
        ' numeric(18,0). All seven go in together or not at all.
        StrSql = "Alter TABLE [Ass_ResidentStatus] Add [SevenProvo139YN] [nvarchar](10) NULL,[Deposited1CroreYN] [nvarchar](10) NULL,[Deposited1CroreAmt] [numeric](18, 0) NULL,[TravelExpensesYN] [nvarchar](10) NULL,[TravelExpensesAmt] [numeric](18, 0) NULL,[ElectricYN] [nvarchar](10) NULL,[ElectricAmt] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AssesseeEmailList] Add [FolderName] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CompanyNatureAndBusiness] Add [CompanySH1Flag] [nvarchar](100) NULL,[CompanyAL1Flag] [nvarchar](100) NULL,[CompanyAL2Flag] [nvarchar](100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [FinPLCompany] Add [ProfitBeforeTax] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter TABLE [Master] Add [col19] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [Master] Add [col18] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AOPTrustVoluntaryContribution] Add [ValueOfObjective] [numeric](18, 2) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [BusinessOrganisation] Add [DateOfBusinessOrg] [nvarchar](100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' All eleven columns are nvarchar(100), including the one that holds a filing date, so
        ' that date is stored as text without date checking.
        StrSql = "Alter TABLE [CompanyNatureAndBusiness] Add [ResidentSec90] [nvarchar](100) NULL,[RegistratedLaw] [nvarchar](100) NULL,[FinancialStmtFlag] [nvarchar](100) NULL,[IsIfsc] [nvarchar](100) NULL,[Sec581AFlag] [nvarchar](100) NULL,[StartUpDPIITFlag] [nvarchar](100) NULL,[RecgnNumAllottedByDPIIT] [nvarchar](100) NULL,[InterMinisterialCertFlag] [nvarchar](100) NULL,[InterMinisterialCert] [nvarchar](100) NULL,[Form2AccordPara5DPIITFlag] [nvarchar](100) NULL,[DateOfFilingForm2] [nvarchar](100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CompanyNatureAndBusiness] Add [CompanyUnlistedFlag] [nvarchar](100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AssesseeInfo] Add [RepCapacity] [nvarchar](100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AssesseeInfo] Add [Assessee_SubGroup] [nvarchar](Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [Ass_Company_Dir] Add [ComType] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter TABLE [Ass_UnlistedShares] Add [ComType] [nvarchar](max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        ' NoofShare, SalePricePerShare and FMVPerShare are added with the same numeric(18,4) type
        ' that the earlier capitalGain retypes give them. Whichever step creates them, they end
        ' with four decimals.
        StrSql = "Alter Table [capitalGain] Add [ISINCode] Nvarchar(max) NULL, [NoofShare] numeric(18,4)NULL, [SalePricePerShare] numeric(18,4)NULL, [FMVPerShare] numeric(18,4)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The manufacturing and trading columns added here are also added, with the same
        ' numeric(18,0) type, to FinPLCompany, FinPLIndOrHUF and FinPLFirm below. Each table has
        ' its own statement, so the outcome for one table does not affect the others.
        StrSql = "Alter Table [FinIASPL] add [manu_Purchase] [numeric](18, 0) NULL,[manu_DirectWages] [numeric](18, 0) NULL,[manu_Carriageinward] [numeric](18, 0) NULL,[manu_Power] [numeric](18, 0) NULL,[manu_OtherDirect] [numeric](18, 0) NULL,[manu_Indirectwages] [numeric](18, 0) NULL,[manu_FactoryRent] [numeric](18, 0) NULL,[manu_FactoryInsu] [numeric](18, 0) NULL,[manu_FactoryFuel] [numeric](18, 0) NULL,[manu_FactoryGen] [numeric](18, 0) NULL,[manu_Depreciation] [numeric](18, 0) NULL,[tra_Carriageinward] [numeric](18, 0) NULL,[tra_power] [numeric](18, 0) NULL,[tra_otherExpe] [numeric](18, 0) NULL,[Inv_FMV] [numeric](18, 0) NULL,[IntraDayTurnover] [numeric](18, 0) NULL,[IntraDayIncome] [numeric](18, 0) NULL,[GrossReceiptsAcc] [numeric](18, 0) NULL,[GrossReceiptsOth] [numeric](18, 0) NULL,[PL_profe_gr_ac] [numeric](18, 0) NULL,[GrossReceiptsProfession] [numeric](18, 0) NULL,[GrossProfitProfession] [numeric](18, 0) NULL,[ExpencesPYProfession] [numeric](18, 0) NULL,[NetProfitPYProfession] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [FinPLCompany] add [manu_Purchase] [numeric](18, 0) NULL,[manu_DirectWages] [numeric](18, 0) NULL,[manu_Carriageinward] [numeric](18, 0) NULL,[manu_Power] [numeric](18, 0) NULL,[manu_OtherDirect] [numeric](18, 0) NULL,[manu_Indirectwages] [numeric](18, 0) NULL,[manu_FactoryRent] [numeric](18, 0) NULL,[manu_FactoryInsu] [numeric](18, 0) NULL,[manu_FactoryFuel] [numeric](18, 0) NULL,[manu_FactoryGen] [numeric](18, 0) NULL,[manu_Depreciation] [numeric](18, 0) NULL,[tra_Carriageinward] [numeric](18, 0) NULL,[tra_power] [numeric](18, 0) NULL,[tra_otherExpe] [numeric](18, 0) NULL,[Inv_FMV] [numeric](18, 0) NULL,[IntraDayTurnover] [numeric](18, 0) NULL,[IntraDayIncome] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [FinPLCompany] Add [IntraDayTurnover] [numeric](18, 0) NULL,[IntraDayIncome] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter TABLE [FinIASPL] Add [IntraDayTurnover] [numeric](18, 0) NULL,[IntraDayIncome] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()


        StrSql = "Alter Table [FinPLIndOrHUF] add [manu_Purchase] [numeric](18, 0) NULL,[manu_DirectWages] [numeric](18, 0) NULL,[manu_Carriageinward] [numeric](18, 0) NULL,[manu_Power] [numeric](18, 0) NULL,[manu_OtherDirect] [numeric](18, 0) NULL,[manu_Indirectwages] [numeric](18, 0) NULL,[manu_FactoryRent] [numeric](18, 0) NULL,[manu_FactoryInsu] [numeric](18, 0) NULL,[manu_FactoryFuel] [numeric](18, 0) NULL,[manu_FactoryGen] [numeric](18, 0) NULL,[manu_Depreciation] [numeric](18, 0) NULL,[tra_Carriageinward] [numeric](18, 0) NULL,[tra_power] [numeric](18, 0) NULL,[tra_otherExpe] [numeric](18, 0) NULL,[Inv_FMV] [numeric](18, 0) NULL,[PL_44AD_acgr] [numeric](18, 0) NULL,[PL_44AD_othgr] [numeric](18, 0) NULL,[PL_44AD_6per] [numeric](18, 0) NULL,[PL_44AD_8per] [numeric](18, 0) NULL,[PL_44ADA_gr] [numeric](18, 0) NULL,[PL_44ADA] [numeric](18, 0) NULL,[PL_44AEgr] [numeric](18, 0) NULL,[PL_profe_gr_ac] [numeric](18, 0) NULL,[PL_spe_gr] [numeric](18, 0) NULL,[PL_spe_profit] [numeric](18, 0) NULL,[PL_spe_exp] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [FinPLFirm] add [manu_Purchase] [numeric](18, 0) NULL,[manu_DirectWages] [numeric](18, 0) NULL,[manu_Carriageinward] [numeric](18, 0) NULL,[manu_Power] [numeric](18, 0) NULL,[manu_OtherDirect] [numeric](18, 0) NULL,[manu_Indirectwages] [numeric](18, 0) NULL,[ProfitBeforeTax] [numeric](18, 0) NULL,[manu_FactoryRent] [numeric](18, 0) NULL,[manu_FactoryInsu] [numeric](18, 0) NULL,[manu_FactoryFuel] [numeric](18, 0) NULL,[manu_FactoryGen] [numeric](18, 0) NULL,[manu_Depreciation] [numeric](18, 0) NULL,[tra_Carriageinward] [numeric](18, 0) NULL,[tra_power] [numeric](18, 0) NULL,[tra_otherExpe] [numeric](18, 0) NULL,[Inv_FMV] [numeric](18, 0) NULL,[PL_44AD_acgr] [numeric](18, 0) NULL,[PL_44AD_othgr] [numeric](18, 0) NULL,[PL_44AD_6per] [numeric](18, 0) NULL,[PL_44AD_8per] [numeric](18, 0) NULL,[PL_44ADA_gr] [numeric](18, 0) NULL,[PL_44ADA] [numeric](18, 0) NULL,[PL_44AEgr] [numeric](18, 0) NULL,[PL_profe_gr_ac] [numeric](18, 0) NULL,[PL_spe_gr] [numeric](18, 0) NULL,[PL_spe_profit] [numeric](18, 0) NULL,[PL_spe_exp] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [FinPLFirm] Add [ProfitBeforeTax] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()

        StrSql = "Alter TABLE [AssesseeInfo] Add [PANSubStatus] [nvarchar](Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AssesseeInfo] Add [DOC] [nvarchar](10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [IT_TablePrint] Add [ITRType] Nvarchar(50) null"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table SalaryForm16 Add [EmplomentType] Nvarchar(50) null"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table BusinessNatureCode Add [BusSection] Nvarchar(10) null"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Donation] Add [CashDonation] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussGoodsCarriage] Add [OwnedType] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussGoodsCarriage] Add [Desc44AE] Nvarchar(Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [AssDirector] Nvarchar(5)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [capitalGain] Add [FMV] numeric(18,0)NULL, [FMVDate] Nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' COA is added directly as numeric(18,4), the same type the earlier COA retype sets, so it
        ' ends the same whichever step creates it.
        StrSql = "Alter Table [capitalGain] Add [COA] numeric(18,4)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [TaxDetails] Add [Relief89] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPTrustDetails] add [FreshReg]Nvarchar(50) NULL,[FreshReg12A]Nvarchar(50) NULL,[FreshRegDate]Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [CustomWorkStatus] add [AssignedDate] Nvarchar(50) NULL,[CompletionDate] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Form16PartB] add [StandardDed] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ReturnInfo] Add [RetFileSec] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussGoodsCarriage] Add [Desc44AE] Nvarchar(Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussGoodsCarriage] Add [NoofTon] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [CGOther] Add [LTCG112A] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Float is approximate binary floating point. An amount such as 0.1 is not stored exactly,
        ' unlike in the numeric columns used elsewhere.
        StrSql = "ALTER TABLE SalMain add StandardDed Float NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE AdvanceTaxCalcDetails add Relief Float NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE AOPIncomeAllocation ALTER COLUMN IsCompany Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPIncomeAllocation] add [DateofAdmission] [nvarchar](50) Null"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPCoTrustGenInfo] add [COTotTax] bigint NULL,[CoSurcharge] bigint NULL,[CoEdu] bigint NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleICDS] add [BussSrNo] [bigint] NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' DedOtherInfo is widened before the two DEDUCTION updates further down. Those updates
        ' write texts of up to 34 characters over shorter ones, and with no length limit they
        ' cannot fail on size.
        StrSql = "Alter Table [Deduction] alter Column [DedOtherInfo] [nvarchar](Max)"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussIncomeFromFirm] alter Column [ProfitPercent] numeric(18,2)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [AOPTrustSchDesc] add [OthAmountEY] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table [BussOtherInfo] add [DecreaseEftOnPLFromValuation] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussOtherInfo] add [CGST] [numeric](18, 0) NULL,[SGST] [numeric](18, 0) NULL,[IGST] [numeric](18, 0) NULL,[UTGST] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussOtherInfo] add [Decrease145A] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [BussOtherInfo] add [GSTExempt] [numeric](18, 0) NULL,[GSTcomposition] [numeric](18, 0) NULL,[GSTreg] [numeric](18, 0) NULL,[GSTTotReg] [numeric](18, 0) NULL,[GSTnotReg] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleVC] add [OtherSpecificGrants] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [InterestDetails] add [Int234FSystem] numeric(18,0) NULL,[Int234FUser] numeric(18,0) NULL,[Int234FTic] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AOPTrustScheduleAI] Add [RentER2] [numeric](18, 0) NULL,[RepairER2] [numeric](18, 0) NULL,[CompensationER2] [numeric](18, 0) NULL,[InsuranceER2] [numeric](18, 0) NULL,[WorkStafWelfareExpER2] [numeric](18, 0) NULL,[EntertainHospitER2] [numeric](18, 0) NULL,[AdvertisementER2] [numeric](18, 0) NULL,[CommissionER2] [numeric](18, 0) NULL,[RoyaltyER2] [numeric](18, 0) NULL,[PrfnlCsulncyFeeER2] [numeric](18, 0) NULL,[CovncTrvlExpER2] [numeric](18, 0) NULL,[ForegTrvExpER2] [numeric](18, 0) NULL,[ShlrshipER2] [numeric](18, 0) NULL,[GiftER2] [numeric](18, 0) NULL,[DonationER2] [numeric](18, 0) NULL,[CorpusER2] [numeric](18, 0) NULL,[OthThanCorpusER2] [numeric](18, 0) NULL,[RatesTaxPaidPayGovtER2] [numeric](18, 0) NULL,[AuditFeeER2] [numeric](18, 0) NULL,[TotothRevExpER2] [numeric](18, 0) NULL,[ExpTotalER2] [numeric](18, 0) NULL,[BadDebtsER2] [numeric](18, 0) NULL,[ProvisionER2] [numeric](18, 0) NULL,[InterestER2] [numeric](18, 0) NULL,[DepAmoztionER2] [numeric](18, 0) NULL,[TotRevExpER2] [numeric](18, 0) NULL,[AddCapWorkEC2] [numeric](18, 0) NULL,[AcqtFixAsstEC2] [numeric](18, 0) NULL,[TotofAddCapAcqEC2] [numeric](18, 0) NULL,[NetTrasferCapAsstEC2] [numeric](18, 0) NULL,[Exetnus111AEC2] [numeric](18, 0) NULL,[NetTranfCapAssExeus111AEC2] [numeric](18, 0) NULL,[TotofCapExpEC2] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [DetailsOfProject] Add [AggAnnuAmt] [nvarchar](20) NULL,[RegDate] [nvarchar](20) NULL,[RegSec] [nvarchar](20) NULL,[RegsecOth] [nvarchar](100) NULL,[SecExemOth] [nvarchar](20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [DetailsOfProject] Add [ProjectAddress] [nvarchar](250) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [CGInvestment] Add [SaleDate] [nvarchar](20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [OthIncomeImmovable] Add [AssetType] [nvarchar](Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Both conditions must hold, so only 80DDB rows whose DedOtherInfo is exactly 'for
        ' Individual/HUF' change. Rows that were already rewritten no longer match, so rerunning
        ' the update changes nothing.
        StrSql = "Update DEDUCTION Set DedOtherInfo='Self or dependent' where DedOtherInfo='for Individual/HUF'  and Deduction='80DDB - Medical Treatment of Specified Disease'"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' 'for Senior Citizen' (18 characters) becomes 'Senior Citizen - Self or dependent' (34
        ' characters), again only on rows for the 80DDB deduction.
        StrSql = "Update DEDUCTION set DedOtherInfo='Senior Citizen - Self or dependent' where DedOtherInfo='for Senior Citizen'  and Deduction='80DDB - Medical Treatment of Specified Disease'"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [TDSDetails] Add [TDSSpouse] [nvarchar](50) NULL,[SpouseAmount] numeric(18,0)NULL,[SpousePAN] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' This removes TDS44AD and its stored values. On runs after the column is gone, the step
        ' fails and is skipped.
        StrSql = "Alter Table [TDSDetails] DROP COLUMN TDS44AD"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [TDSDetails] Add [TDSFor] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [TDSDetails] Add [OthPAN] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [TDSDetails] Add [OthIncome] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [AssesseeInfo] Add [GSTIN] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [BookAccountDetails] Add [GrossReceiptsacPayee] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [BookAccountDetails] Add [GSTTurnover] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' AverageTaxRate starts as numeric(18,0), and two steps later it is retyped to
        ' numeric(6,2). On a first run it is created and narrowed in the same call.
        StrSql = "Alter Table [SalCompensation] Add  [AverageTaxRate] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [SalCompensation] add [AverageOfAverageTaxRate]numeric(6,2)NULL,[TotTaxableComp]numeric(18,0)NULL,[TotTaxableCompensation] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' numeric(6,2) allows four digits before the point and two after, up to 9999.99. A stored
        ' 12 becomes 12.00, but a stored 12345 does not fit, so the retype is refused and skipped
        ' and the column stays numeric(18,0).
        StrSql = "Alter Table [SalCompensation] alter Column [AverageTaxRate] numeric(6,2)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' This adds an identity RowID and a clustered primary key on it in one all-or-nothing
        ' statement. A table that already has a clustered index, a primary key or a RowID column
        ' refuses the whole statement. PK_FileManager must not already be used anywhere in the
        ' schema. Existing rows are numbered 1, 2, 3 and onward, as with the other identity
        ' columns.
        StrSql = "Alter Table [FileManager] Add [RowID] [bigint] IDENTITY(1,1) NOT NULL,CONSTRAINT [PK_FileManager] PRIMARY KEY CLUSTERED ([RowID]Asc)"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Master] Add [RowID] [bigint] IDENTITY(1,1) NOT NULL,CONSTRAINT [PK_Master] PRIMARY KEY CLUSTERED ([RowID]Asc)"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' AssPAN and AssesseeNo are part of the same statement as the RowID identity and its key.
        ' They are added only when SQL Server accepts the whole statement.
        StrSql = "Alter Table [PANRegQuestion] Add [RowID] [bigint] IDENTITY(1,1) NOT NULL,CONSTRAINT [PK_PANRegQuestion] PRIMARY KEY CLUSTERED ([RowID]Asc),AssPAN [nvarchar](10) NULL ,AssesseeNo [BigInt] null"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' This drops the BusinessCode table with all its rows. Once it is gone, every later run
        ' fails this step and skips it, and nothing in this method creates the table again.
        StrSql = "Drop table BusinessCode"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [HPStandard] Add [PropertyOwner] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [HPStandard] Add [UnRealizedRent] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [HPStandard] Add [SrNo] bigInt NULL "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [KisanVP] Add [PurMaturity] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [KisanVP] Add [PurDesc] [nvarchar](50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE [KisanVP] Add [PurFrom] [nvarchar](200) NULL,[PurDay] bigint NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [AssesseeInfo] Add [AuditedReturn] nvarchar(5)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' No spaces are needed between the bracketed name, the type and NULL, because T-SQL
        ' separates these tokens on its own.
        StrSql = "Alter Table [HoldingStatus] Add [CountryName]nvarchar(200)NULL,[ZipCode]nvarchar(10)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [SubsidiaryCompany] Add [CountryName]nvarchar(200)NULL,[ZipCode]nvarchar(10)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ShareHolderDetails] Add [CountryName]nvarchar(200)NULL,[ZipCode]nvarchar(10)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [KeyPersonsDetails] Add [CountryName]nvarchar(200)NULL,[ZipCode]nvarchar(10)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleFAE] Add [CountryName]nvarchar(200)NULL,[CountryCode]nvarchar(200)NULL, [ZipCode]nvarchar(200)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleFAG] Add [ZipCode]nvarchar(200)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleFAF] Add [ZipCode]nvarchar(200)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleFAD] Add [ZipCode]nvarchar(200)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleFAC] Add [ZipCode]nvarchar(200)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleFAB] Add [ZipCode]nvarchar(200)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleFAA] Add [ZipCode]nvarchar(200)NULL,[SwiftCode]nvarchar(200)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [HPStandard] Add [CountryName] nvarchar(200)NULL,[ZipCode]nvarchar(200)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [AadharEnrollId] nvarchar(200)NULL,[ZipCode]nvarchar(200)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [SchBBank] Add [SWIFTCode] nvarchar(50)NULL,[CountryName]nvarchar(200)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Bank] Add [SWIFTCode] nvarchar(50)NULL,[CountryName]nvarchar(200)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [AadharLinkStatus] nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussOtherInfo] add [FirmRegNo]nVarchar(200)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleVC] add [GrantsReceivedFormGovt]numeric(18,0)NULL,[GrantsReceivedFromCompanie]numeric(18,0)NULL,[TotLocalother]numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPTrustDetails] add [Exempt13A]numeric(18,0)NULL,[Exempt13B]numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleK] Add [AadharNo] nvarchar(Max)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [TaxDetails] Add [TaxableDividend] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [TaxDetails] Add [Deduction10A] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [FinDepreciationSheet] add [AdditionalDep180Days] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [FinPLFirm] add [GrossProfession] [numeric](18, 0) NULL,[GrossReceiptsProfession] [numeric](18, 0) NULL,[GrossProfitProfession] [numeric](18, 0) NULL,[ExpencesPYProfession] [numeric](18, 0) NULL,[NetProfitPYProfession] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [FinPLFirm] add [GrossReceiptsAcc] [numeric](18, 0) NULL,[GrossReceiptsOth] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [FinPLIndOrHUF] add [GrossProfession] [numeric](18, 0) NULL,[GrossReceiptsProfession] [numeric](18, 0) NULL,[GrossProfitProfession] [numeric](18, 0) NULL,[ExpencesPYProfession] [numeric](18, 0) NULL,[NetProfitPYProfession] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [FinPLIndOrHUF] add [GrossReceiptsAcc] [numeric](18, 0) NULL,[GrossReceiptsOth] [numeric](18, 0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BookAccountDetails] add [GTO6PerAbove] numeric(18,0) NULL,[GTO8PerAbove] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BookAccountDetails] add [ProfitPer] numeric(18,0) NULL,[FirmPAN] nvarchar(20) NULL,[FirmName] nvarchar(200) NULL,[CapitalBalanceOn31stMarch] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BookAccountDetails] add [Sec92EFlag] nvarchar(20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BookAccountDetails] add [AccountGTO] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BookAccountDetails] add [Account6per] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' CashDeposited is text of up to 20 characters, so whatever is written there is not
        ' checked as a number by the database. The same column is added to Bank in the next step.
        StrSql = "Alter Table [SchBBank] add [CashDeposited] nvarchar(20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Bank] add [CashDeposited] nvarchar(20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [TaxLTCGDetails] add [Desctiption] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BusinessProfessionDetails] add [BussProfeCode] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Remarks] add [TrustTaxRate] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BusinessProfessionDetails] add [Opting115BA] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table [BusinessProfessionDetails] add [TotalTurnOver] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table [DDTPDetails] add [SrNo] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Rows whose key is DoNotShowAllBank and whose value is True become key ShowAllBank with
        ' value False. The stored setting is expressed under the other key name with the opposite
        ' value. A DoNotShowAllBank row holding False is left as it is.
        StrSql = "update ITOptions set KeyName='ShowAllBank',KeyValue='False' where KeyName='DoNotShowAllBank' and KeyValue='True'"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AINSC] add [NSCRate] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AINSC] add [NSCIssue] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' numeric(18,2) keeps two decimals and allows up to 16 digits before the point.
        StrSql = "Alter Table [OthPersonIncome] add [Dividend115BBDA] numeric(18,2) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [OthPersonIncome] add [MinorPAN] nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [OthPersonIncome] add [BankSavingInt80TTA] numeric(18,2) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [SalPerk] add [EmpSuperAnnuation] numeric(18,2) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [CountryName] nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' This replaces the stored text 'Depriciable Asset' with 'Depreciable Asset'. A rerun
        ' finds no more rows to change.
        StrSql = "update capitalGain set AssetType='Depreciable Asset' where AssetType='Depriciable Asset'"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' RowID here is a plain nullable bigint, not an identity. Existing rows get NULL, and
        ' nothing in this method fills it; the same holds for the four tables that follow.
        StrSql = "Alter Table [TaxCredit115JAACreditLapsed] add [RowID] bigint NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' CapitalGain here and capitalGain in other steps name the same table only under a
        ' case-insensitive database collation. Under a case-sensitive collation they are two
        ' different names.
        StrSql = "Alter Table [CapitalGain] add [RowID] bigint NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BfLosses] add [RowID] bigint NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [CurrSetOff] add [RowID] bigint NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BfLossesSetOff] add [RowID] bigint NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPTrustDetails] add [IsChangeDate]Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPTrustDetails] add [IsCommercialUs215Per]Nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPTrustDetails] add [IsAggregatePer]Nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussIncomeFromFirm] add [Sec92EFlag] nvarchar(5) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [RepFatherName] nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The index name only has to be unique within ReturnInfo. After the first success, each
        ' later run fails here because an index with that name already exists.
        StrSql = "CREATE INDEX index_name ON ReturnInfo (AssesseeNo)"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "alter table [SalMain] alter column [EmployerName] nvarchar(500) Null"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [HPStandard] alter Column [Address] nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BusinessProfessionDetails] add [BusSubSector]nvarchar (200) null "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [MarkSMSFlag] int NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [ReturnFile92E] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Nine UPDATE statements are joined with no separator and sent as one batch; T-SQL needs
        ' none between statements. Each one maps an older AssetType text to a newer one, and the
        ' '(Specify)' and 'Manually' forms of a rate go to the same target. For example, a row
        ' holding 'LTCG@20 Manually' ends as 'LTCG @ 20% (Specify)'. No target text matches any
        ' source text, so rerunning changes nothing.
        StrSql = "update CapitalGain set AssetType='LTCG @ 10% (Specify)' where  AssetType='LTCG@10 (Specify)'"
        StrSql += "update CapitalGain set AssetType='LTCG @ 20% (Specify)' where  AssetType='LTCG@20 (Specify)'"
        StrSql += "update CapitalGain set AssetType='STCG111A @ 15% (Specify)' where  AssetType='STCG111A@15 (Specify)'"
        StrSql += "update CapitalGain set AssetType='STCG @ Applicable Rate (Specify)' where  AssetType='STCG@ApplicableRate (Specify)'"
        StrSql += "update CapitalGain set AssetType='STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)' where  AssetType='Securities @30%'"
        StrSql += "update CapitalGain set AssetType='LTCG @ 10% (Specify)' where  AssetType='LTCG@10 Manually'"
        StrSql += "update CapitalGain set AssetType='LTCG @ 20% (Specify)' where  AssetType='LTCG@20 Manually'"
        StrSql += "update CapitalGain set AssetType='STCG111A @ 15% (Specify)' where  AssetType='STCG111A@15 Manually'"
        StrSql += "update CapitalGain set AssetType='STCG @ Applicable Rate (Specify)' where  AssetType='STCG@ApplicableRate Manually'"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [capitalGain] add [DTAAAmount] Numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [CGDeemed] add [PreviousYear] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Description is set to nvarchar(500). The change fails and is skipped only if a stored
        ' text is longer than that.
        StrSql = "Alter Table [TablePrint] alter Column [Description] nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [TaxRefundDetails] Add [PaymentMode] nvarchar(Max) NULL,[ReferenceNo] nvarchar(Max) NULL,[AccountNo] nvarchar(Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [TaxRefundDetails] Add [RefundRemark] nvarchar(Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [AuditReportInfo] Add [FillingType] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AuditReportInfo] alter Column [FilledOn] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AuditReportInfo] alter Column [AckNo] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AuditReportInfo] alter Column [status] nvarchar(Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ReturnInfo] alter Column [status] nvarchar(Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPTrustDetails] add [ReturnFurnished]Nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [TaxDetails] Add [UnabAgriLoss] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussFirmSalInt] Add [MultiBuss] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [SalAllow10] alter Column [AllowAmount] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [DeductionSec35] alter Column [SectionName] Nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BfLosses] Add [SpecifiedLoss] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ShareHolderDetails] alter Column [ShareHolderName] Nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ShareHolderDetails] alter Column [Address] Nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ShareHolderDetails] alter Column [City] Nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [OthIncomeCommonExpenses] alter Column [ExpenseDescription] Nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Thirteen columns are dropped in one all-or-nothing statement. If any one of them is
        ' already gone or still bound by a constraint, none is dropped and the error is skipped.
        StrSql = "Alter Table [Assessee_OtherDetails] DROP COLUMN ReturnFiledByRepresentative, RepresentativeName, RepresentativeAddr, RepresentativePAN, AssessingOfficerPAN, AssessingOfficerCapacity, TrustRegistrationNo, TrustRegistrationDate, ScheduleTRApplicable, ScheduleFAApplicable, AssessingOfficerDOB, AssessingOfficerPhone, AssessingOfficerEmail "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' bit holds 0 or 1, and here also NULL, which existing rows get.
        StrSql = "Alter Table [BusinessProfessionDetails] add [SetOffFlag]bit NULL "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [DSCPassword]Nvarchar(100) NULL "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [DSCValid]Nvarchar(20) NULL "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [FPIApplicable]Nvarchar(100) NULL "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] add [SEBIRegNo]Nvarchar(200) NULL "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Assessee_OtherDetails] add [FAApplicable]Nvarchar(20) NULL "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Float amounts and Nvarchar fields are mixed in one ADD. The Float columns store
        ' approximate values, and the whole list is added or none of it is.
        StrSql = "Alter Table [AOPTrustDetails] add [AmtApplied111A] Float NULL,[AmtAppliedRepayment] Float NULL,[AmtAccumulated112] Float NULL,[OtherIncomeExemptionUs11] Float NULL,[Total] Float NULL,[TotalAddition] Float NULL,[ApprovalNumber] Nvarchar(50) NULL,[ApprovalDate]Nvarchar(20) NULL,[CboYesNo]Nvarchar(20) NULL "
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPTrustDetails] add [NonCorpusFund]Nvarchar(20) NULL,[CorpusFund]Nvarchar(20) NULL,[TrustBP]Nvarchar(20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AOPCoTrustGenInfo] add [Deduction35AD] bigint NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [ScheduleFAF] add [TrusteeName] Nvarchar(Max) NULL,[TrusteeAddress] Nvarchar(Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleFAG] add [CountryName] Nvarchar(500) NULL,[CountryCode] Nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleFAC] add [ProAddress] Nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ScheduleFAB] alter Column [NatureInterest] Nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [ScheduleFAA] alter Column [OwnerStatus] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [Form3CDGoodsTraded] add [UnitOfMeasure] Nvarchar(Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Form3CDRawMaterials] add [UnitOfMeasure] Nvarchar(Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [Form3CDFinishedProducts] add [UnitOfMeasure] Nvarchar(Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [Donation] add [DonationFor] Nvarchar(Max) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' This rewrites the stored status text 'Unregidtered Firm' to 'Unregistered Firm'. Rows
        ' already holding the new text are not matched again.
        StrSql = "update  AssesseeInfo set Status='Unregistered Firm' where Status='Unregidtered Firm'"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [TaxCredit115JAACreditLapsed] Add [CreditAY] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ReturnInfo] alter Column [ITR] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "ALTER TABLE ReturnInfo Add [AssesseeLock] NVARCHAR (10)  NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [ReturnInfo] alter Column [AckNo] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' This is the last retype of ReturnInfo.status in the method, so after a full run the
        ' column ends as Nvarchar(200), even though earlier steps set nvarchar(max). If any stored
        ' status is longer than 200 characters, SQL Server refuses to shorten the column, the
        ' error is skipped, and the column stays nvarchar(max).
        StrSql = "Alter Table [ReturnInfo] alter Column [status] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [ReturnInfo] alter Column [ReceiptNo] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' WithinDueDate on ReturnInfo follows the same order: it is set to nvarchar(max) earlier,
        ' narrowed to 200 here, and left at max if any stored value is longer.
        StrSql = "Alter Table [ReturnInfo] alter Column [WithinDueDate] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [PassportDate] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [PassportNo] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [AadharNo] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] alter Column [TrustReg] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The key needs ChallanId to be NOT NULL with no duplicate values, and Challan must have
        ' no primary key yet; otherwise the key is refused and the step is skipped. Once
        ' PK_Challan exists, each rerun fails here.
        StrSql = "ALTER TABLE Challan ADD CONSTRAINT PK_Challan PRIMARY KEY (ChallanId)"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Bank] alter Column [AccountType] Nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Challan] alter Column [TypeOfPayment] Nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Challan] alter Column [BankBranchName] Nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [Challan] alter Column [BankName] Nvarchar(500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [TaxDetails] Add [AgricultureTax] numeric(18,0)NULL,[RegularTax] numeric(18,0)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [BussGoodsCarriage] Add [Income44AEShown] numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussPartner] add [CountryName] nvarchar(200) NULL,[ZipCode] nvarchar(20) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussPartner] add [AadharNo] nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussPartner] add [SalaryPaid]Numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [BussPartner] add [Admitted]Nvarchar(100) NULL,[CapitalIntRate]Nvarchar(50) NULL,[DateofAdmission]Nvarchar(100) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [BussPartner] Add [LLPINo] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [HPStandard] Add [TotalDeduction] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [HPStandard] Add [DeemedTobeLetout] Nvarchar(200) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [KeyPersonsDetails] Add [DIN] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [Challan] Add [AssesseeName][nvarchar](500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter Table [OthIncomeImmovable] Add [Description][nvarchar](500) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The missing space between ] and Add, and the unbracketed column names, parse the same as
        ' the bracketed form used in other steps.
        StrSql = "Alter Table [AOPCoTrustGenInfo]Add PLAcntPrepSchedVICompAct NVARCHAR (10)  NULL,PLAcctFlg NVARCHAR (10)  NULL,PLAcntPrepAsperAGM NVARCHAR (10)  NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [CGOther] Add [CGDetailsAnnux] Nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [SalArrears] Add [Relief] numeric(18,0)    NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE AssesseeInfo Add [MATApplicable] Nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE AssesseeInfo Add [ResAddressFlag] Nvarchar(10) NULL,[RepFlag] Nvarchar(10) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Setting Asset to Nvarchar(250) fails, and is skipped, if any stored Asset text is longer
        ' than 250 characters. Otherwise the column ends at 250 whether its previous size was
        ' smaller or larger.
        StrSql = "ALTER TABLE CGDeemed ALTER COLUMN Asset Nvarchar(250) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AdvTax] Add [TaxPayablePer] Nvarchar(50) NULL,[TaxPaidPer] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Bit NULL holds 0, 1 or NULL, and existing rows get NULL.
        StrSql = "Alter Table [AssesseeInfo] Add [MarkCallFlag] Bit NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [HideStatus] Nvarchar(50) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [AssesseeInfo] Add [HideStatus] Nvarchar(50) NULL,[RepName] Nvarchar(Max)NULL,[RepAdd] Nvarchar(Max)NULL,[RepPAN] Nvarchar(50)NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [SalMain] Add [EmployerId] Numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [SalaryForm16] Add [EmployerId] Numeric(18,0) NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter Table [SalAllow10] Add [SrNo] bigInt NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' This is the final step. Existing SalaryForm16 rows get NULL in SrNo, and the method then
        ' returns with cnTPIT still open and with no report of which steps succeeded.
        StrSql = "Alter Table [SalaryForm16] Add [SrNo] bigInt NULL"
        cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd.ExecuteNonQuery()
        cmd = Nothing

    End Sub

End Class
