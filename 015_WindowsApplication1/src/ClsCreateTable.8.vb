' Brings an existing MySQL database's schema up to the current layout by running a fixed, ordered
' list of ALTER TABLE statements and one data update against the shared connection cnTPITMysql.
' The single shared method opens that connection if needed. For each step it writes the SQL into
' the shared StrSql field, wraps it in a MySqlCommand and runs ExecuteNonQuery. On Error Resume
' Next makes each step independent: a statement that fails, for example because its column already
' exists or its table is absent, is passed over and the next one still runs. The routine can
' therefore be rerun on a database at any earlier schema level, but it reports no errors to the
' caller, and it leaves the connection open when it returns.
Imports MySql.Data.MySqlClient
Partial Public Class ClsCreateTable

    ''' <summary>
    ''' Takes no arguments and returns nothing. Its only effects are on the database behind
    ''' cnTPITMysql and on the shared StrSql, which afterwards holds the text of the last statement
    ''' sent.
    ''' </summary>
    Public Shared Sub AddColumnTableMySql()
        ' From here to End Sub, every runtime error is caught and execution moves to the following
        ' statement. A command that MySQL rejects (existing column, unknown table, unparsable
        ' text) has no effect and leaves no trace, so the caller cannot tell which steps were
        ' applied. Without this line, the first change that is already in place would throw on any
        ' database that has run this method before, and all later steps would be lost.
        On Error Resume Next
        ' The connection is opened only when it is not already Open, and the method never closes
        ' it, so it stays with whoever created it. If Open itself fails, the error is swallowed
        ' and each command below fails the same way, leaving the schema unchanged.
        If cnTPITMysql.State <> ConnectionState.Open Then
            cnTPITMysql.Open()
        End If
        ' MySQL applies several ADD COLUMN clauses in one ALTER TABLE together. If any one of them
        ' names a column that already exists, the whole statement is rejected. For example, if
        ' ITRU already had Chk148 but not MskDate148, none of these four columns would be added
        ' here. Changes that must be able to land on their own therefore need their own statement,
        ' as most later steps have.
        StrSql = "Alter TABLE `ITRU` Add COLUMN `chkLossNotReported` nvarchar(100) NULL,Add COLUMN `Chk148` nvarchar(100) NULL,Add COLUMN `MskDate148` nvarchar(100) NULL,Add COLUMN `txtDIN148` nvarchar(100) NULL"
        ' Each step follows this pattern: StrSql holds the text, a new MySqlCommand binds it to
        ' the shared connection, ExecuteNonQuery sends it, and the reference is then cleared. The
        ' returned row count is ignored.
        Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        ' Setting cmd to Nothing drops the reference without calling Dispose. The next step
        ' assigns a fresh command to the same variable.
        cmd = Nothing
        ' AOPBOIConfig gets ChkSCSlabRate here and AOPNoSC a little further down, in separate
        ' statements, so an existing ChkSCSlabRate does not stop AOPNoSC from being added.
        StrSql = "Alter TABLE `AOPBOIConfig` Add COLUMN `ChkSCSlabRate` nvarchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' InterestDetails receives ChkBasicLimit on its own here and three numeric columns in a
        ' later statement, so the two changes succeed or fail independently.
        StrSql = "Alter TABLE `InterestDetails` Add COLUMN `ChkBasicLimit` nvarchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' This step runs after the ChkSCSlabRate step on the same table. Each ALTER is sent and
        ' finished before the next command is built, so the steps apply in the order written.
        StrSql = "Alter Table `AOPBOIConfig` ADD COLUMN `AOPNoSC` Nvarchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' In MySQL, nvarchar is shorthand for varchar in the national character set, so these
        ' columns hold Unicode text. Nvarchar(100)NULL parses without a space because the closing
        ' parenthesis ends the type.
        StrSql = "Alter Table `AssesseeInfo` ADD COLUMN `RepEmailID` Nvarchar(50) NULL, ADD COLUMN `RepMobNo` Nvarchar(100)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' MODIFY COLUMN replaces the entire definition of an existing column, and any attribute
        ' not restated, such as a default, is dropped. On a database where AgregateReceive does
        ' not exist, the statement fails and is skipped; it does not create the column.
        StrSql = "ALTER TABLE `BussYesNoDtls` MODIFY COLUMN  `AgregateReceive` nvarchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Like most identifiers in these statements, Name and PAN are wrapped in backticks, which
        ' keeps a name that doubles as a MySQL keyword from being misread.
        StrSql = "Alter TABLE `Contribution80GGC` Add COLUMN `Name` nvarchar(255) NULL,Add COLUMN `PAN` nvarchar(255) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Donation uses plain varchar rather than nvarchar. Both are variable-length text and
        ' differ only in character set.
        StrSql = "Alter TABLE `Donation` Add COLUMN `TransactionRefr` varchar(100) NULL,Add COLUMN `IFSCCode` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' cboAY1 and CboAY2 differ in the case of their first letter. MySQL column names are
        ' case-insensitive, so code reading them may use either spelling.
        StrSql = "Alter TABLE `Form10IEADetls` Add COLUMN `cboAY1` nvarchar(50) NULL,Add COLUMN `CboAY2` nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `ScheduleFSI` Add COLUMN `ReliefSection` nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' numeric(18,0) keeps whole numbers of up to 18 digits, so a value such as 1234.6 is
        ' stored as 1235. These three interest columns are added together or not at all.
        StrSql = "Alter TABLE `InterestDetails` Add COLUMN `Int234ISystem` numeric(18,0) NULL,Add COLUMN `Int234IUser` numeric(18,0) NULL,Add COLUMN `Int234ITic` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' NUMERIC(18, 0), with a space and in capitals, is the same type as numeric(18,0). Case
        ' and spacing in type names make no difference to MySQL.
        StrSql = "Alter TABLE `CGInstallmentBreakup` Add COLUMN `LTCG125234C` NUMERIC(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `OtherAuditReportDetail` Add COLUMN `OtherDescription` nvarchar(250) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `OthIncOfRelative` Add COLUMN `ChkOSSOI` nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' This run of MODIFY statements sets amounts in TaxDetails to numeric(18,0). For LTCG125
        ' and STCG20, a MODIFY works only if the column already exists. On a database without
        ' them, those steps fail and are skipped, and the ADD on TaxDetails further down creates
        ' both columns with the same type. On a later run, the MODIFY steps succeed and that ADD
        ' is skipped.
        StrSql = "ALTER TABLE `TaxDetails` MODIFY COLUMN `STCG111A` NUMERIC(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' The leading space in the string is ignored by the MySQL parser.
        StrSql = " ALTER TABLE `TaxDetails` MODIFY COLUMN `STCG20` NUMERIC(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `TaxDetails`  MODIFY COLUMN `LTCG125` NUMERIC(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `TaxDetails` MODIFY COLUMN `STCG30` NUMERIC(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `TaxDetails` MODIFY COLUMN `STCGOther` NUMERIC(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `TaxDetails` MODIFY COLUMN `LTCG10` NUMERIC(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `TaxDetails` MODIFY COLUMN `LTCG20` NUMERIC(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `TaxDetails` MODIFY COLUMN `TaxBeforeDet` NUMERIC(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' AssesseeNo is added as a 64-bit bigint, which covers every value a VB Long can hold.
        ' Existing rows get NULL in it.
        StrSql = "Alter Table `Schedule80M` Add COLUMN `AssesseeNo` bigint NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Because MODIFY restates the whole definition, AssesseeLock ends up exactly as a nullable
        ' varchar(255).
        StrSql = "Alter TABLE `AssesseeInfo` MODIFY COLUMN `AssesseeLock` varchar(255) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `CGDTAA` Add COLUMN `DTAAAdjusted` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Both flags share one statement, so CGInvestment gets both or neither from this step.
        StrSql = "Alter TABLE `CGInvestment` Add COLUMN `chkMultipalExemption` nvarchar(50) NULL,Add COLUMN `chkLTCG20` nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' numeric(18,1) keeps one decimal place, so 280.25 is stored as 280.3. The later MODIFY of
        ' TaxRate on the same table uses the same precision.
        StrSql = "ALTER TABLE `capitalGain` Add COLUMN `TotalImpCostIndex` numeric(18,1) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `CGOther` Add COLUMN `chkExmp54FFlag` nvarchar(50) NULL,Add COLUMN `ChkALLLTCGFlag` nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `CGInvestment` Add COLUMN `BFAF23July2024` NVARCHAR (100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' The space in NVARCHAR (10) between the type and its length is allowed, so the column is
        ' still a ten-character text column.
        StrSql = "Alter TABLE `SalArrears` Add COLUMN `ReliefExclCG` NVARCHAR (10) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' MySQL accepts AUTO_INCREMENT only on an indexed column, which is why each of these three
        ' RowId changes carries a primary-key clause. If a table already has a different primary
        ' key, or its RowId values repeat, the statement fails and is skipped.
        StrSql = "ALTER TABLE `Form10IFADetls` MODIFY COLUMN `RowId` BIGINT PRIMARY AUTO_INCREMENT"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `Form10IEADetls` MODIFY COLUMN `RowId` BIGINT PRIMARY AUTO_INCREMENT"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `Form10IEDetls` MODIFY COLUMN `RowId` BIGINT PRIMARY AUTO_INCREMENT"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `HRACalculation2025` Add COLUMN `ShowHRAInSOI` NVARCHAR (50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' TaxRate moves to one decimal place. 12.5 stays 12.5, while a stored value with more
        ' decimals, such as 12.55, is rounded to 12.6 during the change.
        StrSql = "ALTER TABLE `capitalGain` Modify COLUMN `TaxRate` numeric(18,1) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Details80DD and Details80U receive TypeOfDisability with identical definitions, here and
        ' again for DeductionAmount further down, which keeps the two tables parallel.
        StrSql = "Alter TABLE `Details80DD` Add COLUMN `TypeOfDisability` NVARCHAR (100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `Details80U` Add COLUMN `TypeOfDisability` NVARCHAR (100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `CGOther` Add COLUMN `LTCG112AOnly` NVARCHAR (50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `Deduction` Add COLUMN `SpecifiedDisease` NVARCHAR (250) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' InsurerName and PolicyNo are added together. Show80DinSOI on the same table comes in its
        ' own later statement.
        StrSql = "Alter TABLE `Deduction80D` Add COLUMN `InsurerName` NVARCHAR (250) NULL,Add COLUMN `PolicyNo` NVARCHAR (100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' All five loan fields, including the amounts and the date, are stored as text. Any
        ' arithmetic or ordering on them has to convert the values first.
        StrSql = "Alter TABLE `HPIntBorrowCap` Add COLUMN `BankName` NVARCHAR (50) NULL,Add COLUMN `LoanACNo` NVARCHAR (50) NULL,Add COLUMN `LoanSanctionDate` NVARCHAR (50) NULL,Add COLUMN `LoanTotAmt` NVARCHAR (50) NULL,Add COLUMN `LoanOutStandingAmt` NVARCHAR (50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `CGDeemed` Add COLUMN `WhetherDateBF23July` NVARCHAR (50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `capitalGain` Add COLUMN `IndexCastAF23July24` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Nine columns go into Form10IEADetls in one statement. If any of them already exists, the
        ' whole addition is refused, so a table that already has only some of them keeps that
        ' partial set.
        StrSql = "Alter TABLE `Form10IEADetls` Add COLUMN `OutnewtaxRegime115BAC1` nvarchar(50) NULL,Add COLUMN `Form10IEAAckDate1` nvarchar(50) NULL,Add COLUMN `Form10IEAAckno1` nvarchar(50) NULL,Add COLUMN `OutnewtaxRegime115BAC2` nvarchar(50) NULL,Add COLUMN `Form10IEAAckDate2` nvarchar(50) NULL,Add COLUMN `Form10IEAAckno2` nvarchar(50) NULL,Add COLUMN `OutnewtaxRegime115BAC3` nvarchar(50) NULL,Add COLUMN `Form10IEAAckDate3` nvarchar(50) NULL,Add COLUMN `Form10IEAAckno3` nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `Form10IFADetls` Add COLUMN `OptednewtaxRegime115BAE1` nvarchar(50) NULL,Add COLUMN `OptednewtaxRegime115BAE2` nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' This column is named ITRU, like the table altered at the start. Column names and table
        ' names live in separate namespaces, so the two do not clash.
        StrSql = "ALTER TABLE `IncomeHeads` ADD COLUMN `ITRU` INT NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' DROP COLUMN discards every value stored in Temp. After the first successful run the
        ' column is gone, so later runs fail at this step and move on.
        StrSql = "Alter Table `ReturnInfo25` DROP COLUMN `Temp`"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' varchar(20) limits FileNo to 20 characters. The challan table gets its own File_No
        ' column in the next step, with a limit of 50.
        StrSql = "ALTER TABLE `DITPaidchallanRegistered` ADD COLUMN `FileNo` varchar(20) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' challan is unquoted and lower-case here, while a later step writes Challan. MySQL treats
        ' these as one table only when its lower_case_table_names setting makes table names
        ' case-insensitive, as it is by default on Windows. The same applies to returnInfo and
        ' ReturnInfo.
        StrSql = "ALTER TABLE challan ADD COLUMN `File_No` nvarchar(50) NULL, ADD COLUMN `PAN` nvarchar(10) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' The three alert flags are short ten-character text columns, added in one statement.
        StrSql = "Alter TABLE `duedatereminderdetails` Add COLUMN `ShowITAlert` nvarchar(10) NULL, Add COLUMN `ShowTDSAlert` nvarchar(10) NULL,Add COLUMN `ShowGSTAlert` nvarchar(10) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `capitalGain` Add COLUMN `LTCGApplicable` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `Deduction80D` ADD COLUMN `Show80DinSOI` varchar(20) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `SalArrears` ADD COLUMN `OptNewRegimeArrears` varchar(20) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' ITRUFilingDate is first added and then modified to the same definition. On a table
        ' without the column, the ADD creates it and the MODIFY changes nothing. Where the column
        ' already exists with another type, the ADD fails and the MODIFY brings it to varchar(20).
        StrSql = "ALTER TABLE `ITRU` ADD COLUMN `ITRUFilingDate` varchar(20) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `ITRU` Modify COLUMN `ITRUFilingDate` varchar(20) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' IntUS234B and TDRefundAmt go into ITRU in separate statements, so either can be present
        ' without the other.
        StrSql = "ALTER TABLE `ITRU` ADD COLUMN `IntUS234B` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `ITRU` ADD COLUMN `TDRefundAmt` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' longtext has no practical length limit. Since no NULL or NOT NULL is given, the column
        ' becomes nullable, which is MySQL's default.
        StrSql = "ALTER TABLE `ReturnInfo25` MODIFY COLUMN `WithinDueDate` longtext"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `BusinessProfessionDetails` ADD COLUMN `BusSecCode` nvarchar(10) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' These four capital-gain columns are added together or, if any already exists, not at
        ' all.
        StrSql = "Alter TABLE `capitalGain` Add COLUMN `LTCG20WithIndex` numeric(18,0) NULL,Add COLUMN `LTCG20WithIndexTax` numeric(18,0) NULL,Add COLUMN `LTCG125WithoutIndex` numeric(18,0) NULL,Add COLUMN `LTCG125WithoutIndexTax` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' BfLosses and CGSetoff each get LTCG125 and STCG20 with the same numeric(18,0) type used
        ' for those names in TaxDetails and CGInstallmentBreakup.
        StrSql = "Alter TABLE `BfLosses` Add COLUMN `LTCG125` numeric(18,0) NULL,Add COLUMN `STCG20` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `CGInstallmentBreakup` Add COLUMN `LTCG125Other` numeric(18,0) NULL,Add COLUMN `LTCG10Other` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `CGSetoff` Add COLUMN `LTCG125` numeric(18,0) NULL,Add COLUMN `STCG20` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' This ADD on CGInstallmentBreakup is separate from the LTCG125Other/LTCG10Other,
        ' LTCG125234C and VDA steps, so each group lands even if the others were applied earlier.
        StrSql = "Alter TABLE `CGInstallmentBreakup` Add COLUMN `LTCG125` numeric(18,0) NULL,Add COLUMN `STCG20` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `CGDTAA` Add COLUMN `CGTYPE` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `BussFirmSalInt` Add COLUMN `EditBookProfit` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `BussPartner` Add COLUMN `ExcludeRetiredPartner` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `BussIncomeFromFirm` Add COLUMN `EntityType` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `CompanyNatureAndBusiness` Add COLUMN `RecognizedasMSME` nvarchar(20) NULL,Add COLUMN `MSMERegistrationNo` nvarchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Each income column and its tax column are added in the same statement, so a pair is
        ' never split by this step.
        StrSql = "Alter TABLE `AdvanceTaxCalcDetails` Add COLUMN `LTCG125Income` numeric(18,0) NULL,Add COLUMN `LTCG125Tax` numeric(18,0) NULL,Add COLUMN `STCG20Income` numeric(18,0) NULL,Add COLUMN `STCG20Tax` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AdvTaxCalcCGBreakup` Add COLUMN `LTCG125` numeric(18,0) NULL,Add COLUMN `STCG20` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' This ADD creates LTCG125 and STCG20 in TaxDetails when the earlier MODIFY steps found no
        ' such columns. Where they already exist, it fails and is skipped.
        StrSql = "Alter TABLE `TaxDetails` Add COLUMN `LTCG125` numeric(18,0) NULL,Add COLUMN `STCG20` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `BusinessProfessionDetails` Add COLUMN `SpeculativeInculdeInPL` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Revision is added as a nullable bigint, so rows already in DatabaseVersion hold NULL in
        ' it until something writes a value.
        StrSql = "Alter Table `DatabaseVersion` Add COLUMN `Revision` bigint NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' A trailing semicolon is allowed on a single statement. Once status is longtext, running
        ' this MODIFY again changes nothing.
        StrSql = "ALTER TABLE ReturnInfo MODIFY COLUMN status longtext;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AINSC` Add COLUMN `NSCType` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Adding an AUTO_INCREMENT primary key to a table that already has rows numbers those rows
        ' 1, 2, 3 and so on. If AISReport already has a primary key or an ID column, the statement
        ' fails and is skipped.
        StrSql = "ALTER TABLE AISReport ADD ID INT PRIMARY KEY AUTO_INCREMENT"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' The three ICDS columns are added in separate statements, so each is created
        ' independently of the other two.
        StrSql = "Alter TABLE `ScheduleICDS` Add COLUMN `ICDSAmtInc` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `ScheduleICDS` Add COLUMN `ICDSNetEffect` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `ScheduleICDS` Add COLUMN `ICDSAmtDec` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `CGOther` Add COLUMN `LTCG10MultipalExemptionFlag` nvarchar(50) NULL,Add COLUMN `LTCG20MultipalExemptionFlag` nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' With a scale of 0, any fractional part already stored in these two columns is rounded
        ' during the change, so 5.6 becomes 6.
        StrSql = "ALTER TABLE `BookAccountDetails` MODIFY COLUMN `GTO6PerAbove` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `BookAccountDetails` MODIFY COLUMN `GTO8PerAbove` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AssesseeInfo` Add COLUMN `RepAadhar` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE tblProceedings MODIFY AssesseeName Nvarchar(500) NULL, Remark Nvarchar(500) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPCoTrustGenInfo` Add COLUMN `ChkIFSCU` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `BussOtherInfo` Add COLUMN `Sec44BBB` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' CompanyNatureAndBusiness gets three columns in one statement. The next step gives
        ' AssesseeInfo DateOfReg and RegNo with the same definitions.
        StrSql = "Alter TABLE `CompanyNatureAndBusiness` Add COLUMN `ActRegReqrd` nvarchar(500) NULL,Add COLUMN `DateOfReg` nvarchar(20) NULL,Add COLUMN `RegNo` nvarchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AssesseeInfo` Add COLUMN `DateOfReg` nvarchar(20) NULL,Add COLUMN `RegNo` nvarchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' TypeofIncome is widened to 500 characters. SubSecDedClmd is added to the same table in
        ' the next step, and neither step depends on the other.
        StrSql = "ALTER TABLE Details80LA MODIFY TypeofIncome varchar(500) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `Details80LA` Add COLUMN `SubSecDedClmd` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustSchPartB3` Add COLUMN `PartB34viITact` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `ScheduleVC` Add COLUMN `OthAnonyDonation` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustDetails` Add COLUMN `OthExmpNotITact` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustDetails` Add COLUMN `IsFrm10filed` varchar(100) NULL,Add COLUMN `Form10Date` varchar(20) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustScheduleAI` Add COLUMN `OthThanCorpus100_R` numeric(18,0) NULL,Add COLUMN `OthThanCorpus100_C` numeric(18,0) NULL,Add COLUMN `OthThanCorpus100_T` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `Details80DD` Add COLUMN `DeductionAmount` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `Details80U` Add COLUMN `DeductionAmount` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `UnabsorbedDepreciation` Add COLUMN `AdjustAccTax115BACAmt` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' COLUMN is optional after ADD in MySQL, so this form adds a column exactly as the others
        ' do.
        StrSql = "Alter TABLE `AOPTrustSchIEIV` Add `GrossAnnualReceipt` numeric(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Each _C/_R pair is added in one statement, so from this step a table gets both columns
        ' of a pair or neither.
        StrSql = "Alter TABLE `AOPTrustScheduleAI` Add COLUMN `OthThanCorpusER85` numeric(18, 0) NULL, Add COLUMN `OthThanCorpusER85_C` numeric(18,0)NULL, Add COLUMN `OthThanCorpusER85_R` numeric(18,0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table `ScheduleVC` Add COLUMN `DonationOther` numeric(18,0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' 92EAckNo and 92EDate begin with digits. The backticks keep MySQL from reading the
        ' leading digits as a numeric literal.
        StrSql = "Alter TABLE `AssesseeInfo` Add COLUMN `92EAckNo` varchar(100) NULL,Add COLUMN `92EDate` varchar(20) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AssesseeInfo` Add COLUMN `LEINumber` varchar(100) NULL,Add COLUMN `LEIDate` varchar(20) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `CGInvestment` Add COLUMN `ASDepositDate` varchar(50) NULL, Add COLUMN `ASAccountNo` varchar(50) NULL, Add COLUMN `ASIFSCode` varchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `OtherAuditDetail` Add COLUMN `OtherAuditAckNo` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `OtherAuditReportDetail` Add COLUMN `OtherAuditReportAckNo` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' BussOtherInfo gets eight text columns in one statement. Sec44BBB and AudFrmAadhaar are
        ' added to the same table in separate steps and do not depend on this one.
        StrSql = "Alter TABLE `BussOtherInfo` Add COLUMN `TurnOver44AB` varchar(50) NULL, Add COLUMN `Sec44AD` varchar(50) NULL, Add COLUMN `Sec44ADA` varchar(50) NULL, Add COLUMN `Sec44AE` varchar(50) NULL, Add COLUMN `Sec44BB` varchar(50) NULL, Add COLUMN `OtherOption` varchar(50) NULL, Add COLUMN `AuditAckNo` varchar(50) NULL, Add COLUMN `UDINNo` varchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `BookAccountDetails` Add COLUMN `CashRecp44AD` numeric(18,0) NULL, Add COLUMN `CashRecp44ADA` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AssesseeInfo` Add COLUMN `txtTracePWD` NVARCHAR (100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `Form10IEDetls` Add COLUMN `OptoutnewtaxAy` varchar(50) NULL, Add COLUMN `OptoutnewtaxDate` varchar(50) NULL, Add COLUMN `OptoutnewtaxAck` varchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `Donation` Add COLUMN `ArnNbr` varchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustScheduleAI` Add COLUMN `SchRSpecify` NVARCHAR (100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `ScheduleVC` Add COLUMN `PurposeOfContribution` varchar(200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustOtherInvestment` Add COLUMN `IncomeFromInvestment` numeric(18,0)NULL, Add COLUMN `IsAmountExceed` varchar(10) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `ScheduleJ_A1`  Add COLUMN  `TotalAmtDepositedBack` numeric(18,0)NULL, Add COLUMN `AmtTaxed` numeric(18,0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustScheduleAI`  Add COLUMN  `CompensationER_C` numeric(18,0)NULL, Add COLUMN `CompensationER_R` numeric(18,0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustScheduleAI`  Add COLUMN `RepairER_C` numeric(18,0)NULL, Add COLUMN `RepairER_R` numeric(18,0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustScheduleAI` Add COLUMN `RentER_C` numeric(18,0)NULL, Add COLUMN `RentER_R` numeric(18,0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustDetails` Add COLUMN `Twentysecondprovision` varchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' This single statement adds a long list of _C/_R column pairs. A closing backtick ends
        ' the identifier, so `OthThanCorpusER_C`numeric parses without a space. Because it is one
        ' statement, a single pre-existing column in the list blocks every other addition in it.
        StrSql = "Alter TABLE `AOPTrustScheduleAI` Add COLUMN `OthThanCorpusER_C`numeric(18,0)NULL, Add COLUMN `OthThanCorpusER_R` numeric(18,0)NULL, Add COLUMN `RatesTaxPaidPayGovtER_C` numeric(18,0)NULL, Add COLUMN `RatesTaxPaidPayGovtER_R` numeric(18,0)NULL, Add COLUMN `AuditFeeER_C`numeric(18,0)NULL, Add COLUMN `AuditFeeER_R`numeric(18,0)NULL, Add COLUMN `TotothRevExpER_C`numeric(18,0)NULL, Add COLUMN `TotothRevExpER_R`numeric(18,0)NULL, Add COLUMN `ExpTotalER_C`numeric(18,0)NULL, Add COLUMN `ExpTotalER_R`numeric(18,0)NULL, Add COLUMN `BadDebtsER_C`numeric(18,0)NULL, Add COLUMN `BadDebtsER_R`numeric(18,0)NULL, Add COLUMN `ProvisionER_C`numeric(18,0)NULL, Add COLUMN `ProvisionER_R`numeric(18,0)NULL, Add COLUMN `InterestER_C`numeric(18,0)NULL, Add COLUMN `InterestER_R`numeric(18,0)NULL, Add COLUMN `ProvisionER2_C`numeric(18,0)NULL, Add COLUMN `ProvisionER2_R`numeric(18,0)NULL, Add COLUMN `InterestER2_C`numeric(18,0)NULL, Add COLUMN `InterestER2_R`numeric(18,0)NULL, Add COLUMN `RentER2_C`numeric(18,0)NULL, Add COLUMN `RentER2_R`numeric(18,0)NULL, Add COLUMN `RepairER2_C`numeric(18,0)NULL, Add COLUMN `RepairER2_R`numeric(18,0)NULL, Add COLUMN `CorpusER_C`numeric(18,0)NULL, Add COLUMN `CorpusER_R`numeric(18,0)NULL, Add COLUMN `CompensationER2_C`numeric(18,0)NULL, Add COLUMN `CompensationER2_R`numeric(18,0)NULL, Add COLUMN `ER111c_C`numeric(18,0)NULL, Add COLUMN `ER111c_R`numeric(18,0)NULL, Add COLUMN `ERTrust_C`numeric(18,0)NULL, Add COLUMN `ERTrust_R`numeric(18,0)NULL, Add COLUMN `EROthDis_C`numeric(18,0)NULL, Add COLUMN `EROthDis_R`numeric(18,0)NULL, Add COLUMN `InsuranceER2_C`numeric(18,0)NULL, Add COLUMN `InsuranceER2_R`numeric(18,0)NULL, Add COLUMN `WorkStafWelfareExpER2_C`numeric(18,0)NULL, Add COLUMN `WorkStafWelfareExpER2_R`numeric(18,0)NULL, Add COLUMN `EntertainHospitER2_C`numeric(18,0)NULL, Add COLUMN `EntertainHospitER2_R`numeric(18,0)NULL, Add COLUMN `AdvertisementER2_C`numeric(18,0)NULL, Add COLUMN `AdvertisementER2_R`numeric(18,0)NULL, Add COLUMN `AuditFeeER2_C`numeric(18,0)NULL, Add COLUMN `AuditFeeER2_R`numeric(18,0)NULL, Add COLUMN `BarrowedFund_C`numeric(18,0)NULL, Add COLUMN `BarrowedFund_R`numeric(18,0)NULL, Add COLUMN `F1_C`numeric(18,0)NULL, Add COLUMN `F1_R`numeric(18,0)NULL, Add COLUMN `F2_C`numeric(18,0)NULL, Add COLUMN `F2_R`numeric(18,0)NULL, Add COLUMN `F3_C`numeric(18,0)NULL, Add COLUMN `F3_R`numeric(18,0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "alter TABLE `AOPTrustScheduleAI` Add COLUMN `SpecifiedDate115TD` NVARCHAR (50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustDetails` Add COLUMN `Twentysecondprovision` varchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `ScheduleD` Add COLUMN `EarlieranyAYTaxAmt` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `ScheduleD` Add COLUMN `Amtreqrdtoapp` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `AOPTrustSchDesc` Add COLUMN `FYAccumulation` nvarchar(50) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustDetailsofAmountAccumulated` Add COLUMN `EarlierAYTaxAmt` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `AOPTrustDetailsofAmountAccumulated` Add COLUMN `BalanceAvailApp` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `AOPTrustSchDesc` Add COLUMN `FYAccumulation` nvarchar(50) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `SalaryForm16` Add COLUMN `Relief89AClaimed` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Five Form10IEDetls columns are added as a group and are refused together if any one
        ' already exists.
        StrSql = "ALTER TABLE `Form10IEDetls` Add COLUMN `OptedNewRegimeEarlierYear` nvarchar(100) NULL,Add COLUMN `OptedOutNewRegimeEarlierYear` nvarchar(100) NULL,Add COLUMN `exercised_OptedoutAY` nvarchar(100) NULL,Add COLUMN `exercised_OptedoutDate` nvarchar(100) NULL,Add COLUMN `exercised_OptedoutAck` nvarchar(100) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Changing col11 and col7 of AISReport to numeric(18,0) converts the values already
        ' stored. How values that are not numbers are handled depends on the server's SQL mode; if
        ' MySQL refuses the change, it is skipped and the old type stays.
        StrSql = "ALTER TABLE AISReport MODIFY col11 numeric(18,0) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE AISReport MODIFY col7 numeric(18,0) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Making RowId a primary key requires its existing values to be distinct and non-null.
        ' Otherwise the change fails and is skipped, and RowId stays as it was.
        StrSql = "ALTER TABLE tblProceedings MODIFY RowId INT NOT NULL AUTO_INCREMENT PRIMARY KEY;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `CGInstallmentBreakup` Add COLUMN `VDA` numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table `Schedule80M` Add COLUMN `AssesseeNo` bigint NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE ReturnInfo MODIFY COLUMN WithinDueDate longtext;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE ReturnInfo MODIFY COLUMN status longtext;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table `AOPTrustScheduleAI` Add COLUMN `ECCorpusFund` numeric(18,0)NULL, Add COLUMN `ECIncAccumulatedEarlierYr` numeric(18,0)NULL,Add COLUMN `AmountNotPaidPY` numeric(18,0)NULL,Add COLUMN `AmountPaidPY`  numeric(18,0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `TDSDetails` Add COLUMN `SpouseInc` numeric(18,0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' CHANGE COLUMN takes an old and a new name. Repeating EmpCat keeps the name and replaces
        ' only the definition, which is what MODIFY would do.
        StrSql = "ALTER TABLE `AssesseeInfo` CHANGE column `EmpCat` `EmpCat` nvarchar(200) NULL; "
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `SATax` Add COLUMN `UpdatedSec` nvarchar(50) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `BussYesNoDtls` Add COLUMN `PreAY` nvarchar(50) NULL,Add COLUMN `PreAYYN` nvarchar(50) NULL,Add COLUMN `Ackno` nvarchar(50) NULL, Add COLUMN `AckDate` nvarchar(50) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `ScheduleK` CHANGE column `AadharNo` `AadharNo` nvarchar(200) NULL; "
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' These identifiers are unquoted, which works because none of them is a MySQL reserved
        ' word. Apart from that, the statement behaves like the backtick-quoted ones.
        StrSql = "Alter Table AOPTrustDetailsofAmountAccumulated Add column BalanceAmount numeric(18,0)NULL,Add column AmountInvested numeric(18,0)NULL,Add column AmountInvestedInOtherMode numeric(18,0)NULL,Add column AmountNotUtilized numeric(18,0)NULL,Add column AmountDeemedUs11 numeric(18,0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' ER111c, ERTrust and the other names here have no _C/_R suffix. They are separate columns
        ' from those in the long AOPTrustScheduleAI statement above, so this step is not blocked
        ' by that one.
        StrSql = "Alter Table AOPTrustScheduleAI Add column ER111c numeric(18,0)NULL,Add column ERTrust numeric(18,0) NULL,Add column EROthDis numeric(18,0)NULL,Add column BarrowedFund numeric(18,0)NULL,Add column F1 numeric(18,0)NULL,Add column F2 numeric(18,0)NULL,Add column F3 numeric(18,0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `AOPTrustInvestmentSection11of5` CHANGE column `InvestmentDate` `InvestmentDate` nvarchar(200) NULL; "
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Two statements are joined into one command text. Each ends in a semicolon, so the string
        ' is sent as two separate ALTERs through the single ExecuteNonQuery.
        StrSql = "ALTER TABLE `ScheduleLA` CHANGE COLUMN `BooksMaintained` `BooksMaintained` nvarchar(200) NULL;"
        StrSql += "ALTER TABLE `ScheduleLA` CHANGE COLUMN `VoluntaryContribution` `VoluntaryContribution` nvarchar(200) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table `ScheduleVC` add column Foreign_corpusOth numeric(18,0)NULL, Add column TotForeign_corpus numeric(18,0)NULL, Add column Local_corpus80G2b numeric(18,0)NULL, Add column Local_corpusOth numeric(18,0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `BussYesNoDtls` CHANGE COLUMN `InvestmentDate` `InvestmentDate` nvarchar(200) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE AOPTrustUnderOthITADtls Add column AOPRegNo nvarchar(200) NULL,Add column AOPRegDate nvarchar(100) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE Form10BD Add column RevisedType nvarchar(100) NULL,Add column ReturnType nvarchar(50) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Three CHANGE statements are built onto StrSql with +=. The first line uses plain
        ' assignment, which resets the string; otherwise text from the previous step would be sent
        ' again.
        StrSql = "ALTER TABLE `BussYesNoDtls` CHANGE COLUMN `DeemedSecApp` `DeemedSecApp` nvarchar(100) NULL;"
        StrSql += "ALTER TABLE `BussYesNoDtls` CHANGE COLUMN `Exceed1Crore` `Exceed1Crore` nvarchar(100) NULL;"
        StrSql += "ALTER TABLE `BussYesNoDtls` CHANGE COLUMN `AgregateExp` `AgregateExp` nvarchar(100) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE DemadStatus Add column AccruedInt nvarchar(100) NULL,Add column PendingPayment nvarchar(50) NULL,Add column ResponceType nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE DemadStatus CHANGE COLUMN `DateofService` `DateofService` uploadBy nvarchar (200) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE DemadStatus CHANGE COLUMN `uploadBy` `uploadBy` uploadBy nvarchar (200) NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE Form10IEDetls Add column CurrentAYStatus nvarchar(100) NULL,Add column NewTaxRegimeAY2122 nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE SalMain add column EmpType nvarchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE Ass_ResidentStatus add column clauseiv7provisio139i nvarchar(10) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' SalaryForm16 gets two amount columns together. Relief89AClaimed was added to the same
        ' table in an earlier, separate step.
        StrSql = "Alter TABLE `SalaryForm16` add column IncomeNotified89A numeric(18, 0) NULL, Add column IncomeNotifiedOther89A numeric(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' DECIMAL(18,2) keeps two decimal places, so a ratio of 33.333 is stored as 33.33.
        StrSql = "ALTER TABLE `AOPIncomeAllocation` CHANGE COLUMN `profitRatio` `profitRatio` DECIMAL (18,2) Null;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "alter table FormNo3CANew add column Copyof nvarchar(50) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table AssesseeInfo Add column PAPostOffice NVARCHAR (100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Master gets col21 and col22 together. col20 is added on its own later, so whether it
        ' exists does not depend on this step.
        StrSql = "Alter TABLE Master Add column col21 nvarchar(100) NULL, Add column col22 nvarchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE CGInvestment Add COLUMN CapitalGain numeric(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE FinDepComAct Add COLUMN DepProfit numeric(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' This is the only data change in the method. With no WHERE clause, TRIM strips leading
        ' and trailing spaces from the AY value of every row, so ' ABC ' becomes 'ABC'. A second
        ' run finds nothing left to trim and changes no values.
        StrSql = "Update returnInfo set AY=TRIM(AY)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE HPStandard Add COLUMN ArrearsRent numeric(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE Donation80GGA Add COLUMN CashAmtDate nvarchar(20) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE CGBuyer Add COLUMN Buystate nvarchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE SMSMaster Add COLUMN TempletId nvarchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE SMSOption Add COLUMN TempletId nvarchar(100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE OSDividendIncDtls Add COLUMN DivDesc nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table OthIncome Add COLUMN SrNo bigInt NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = " Alter table HPStandard add COLUMN CapitalBorrowedNewRegime numeric(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE SalaryForm16 Add COLUMN EntAllowNewRegime numeric(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE SalaryForm16 Add COLUMN ProfTaxNewRegime numeric(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE capitalGain add COLUMN ISSTTPaid numeric(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' The two 115BAA columns on UnabsorbedDepreciation are added in separate statements, so
        ' each is added independently.
        StrSql = "ALTER TABLE UnabsorbedDepreciation add COLUMN DepAmt115BAA numeric(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE UnabsorbedDepreciation add COLUMN AllowAmtof115BAA numeric(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table OthPersonIncome add Column MinorAadhar NVARCHAR (50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE AssesseeInfo Add Column CompITR7 nvarchar(10) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Three CHANGE statements are sent as one batch. Each piece ends in a semicolon and the
        ' later ones begin with a space, so the joined text still splits into separate statements.
        ' DEFAULT NULL matches the implicit default of a nullable column.
        StrSql = "ALTER TABLE reporttable CHANGE COLUMN `Col1` `Col1` DECIMAL(18,0) NULL DEFAULT NULL;"
        StrSql += " ALTER TABLE reporttable CHANGE COLUMN `Col2` `Col2` DECIMAL(18,0) NULL DEFAULT NULL;"
        StrSql += " ALTER TABLE reporttable CHANGE COLUMN `Col3` `Col3` DECIMAL(18,0) NULL DEFAULT NULL;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' HPIncAftSetoff is added before RowId is modified. The same ADD appears again below, and
        ' whichever one runs second finds the column already there and is skipped.
        StrSql = "ALTER TABLE NewTaxRegimeInc Add Column HPIncAftSetoff decimal(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' MySQL allows AUTO_INCREMENT only on a column that is part of a key. This MODIFY carries
        ' no key clause, so it succeeds only where RowId is already indexed, for example as the
        ' primary key; otherwise it fails and is skipped.
        StrSql = "Alter Table NewTaxRegimeInc MODIFY RowId bigint NOT NULL AUTO_INCREMENT;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' Each *AftSetoff column is added in its own statement, so a subset that already exists
        ' does not block the rest.
        StrSql = "ALTER TABLE NewTaxRegimeInc Add SalaryIncAftSetoff decimal(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE NewTaxRegimeInc Add HPIncAftSetoff decimal(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE NewTaxRegimeInc Add BPIncAftSetoff decimal(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE NewTaxRegimeInc Add SpeculationAftSetOff decimal(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE NewTaxRegimeInc Add SpecifiedAftSetoff decimal(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE NewTaxRegimeInc Add STCGAppAfterSetoff decimal(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE NewTaxRegimeInc Add OSIncAftSetoff decimal(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' HPTenantDetails gets TANOfTenant here and AadharOfTenant in a later separate step.
        StrSql = "ALTER TABLE HPTenantDetails Add Column TANOfTenant nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table Challan MODIFY TypeOfPayment Nvarchar(500) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' The same AadharNo definition goes to three tables in three statements, so a table that
        ' does not exist affects only its own step.
        StrSql = "Alter TABLE ShareHolderDetails Add COLUMN AadharNo nvarchar(200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE OwnerInfo Add COLUMN AadharNo nvarchar(200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE KeyPersonsDetails Add COLUMN AadharNo nvarchar(200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' numeric(20,0) gives TaxableTurnover two more digits than the 18-digit amounts used
        ' elsewhere. The three text columns are added in the same statement.
        StrSql = "Alter TABLE GSTDetails Add COLUMN ARN nvarchar (20) NULL,Add COLUMN Dateoffiling  nvarchar (20) NULL,Add COLUMN ReturnPeriod  nvarchar (20) NULL,Add COLUMN TaxableTurnover  numeric (20,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE GSTDetails MODIFY GSTAmt decimal(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        ' numeric(18,4) allows 14 digits before the point and 4 after, so 1234.56789 is stored as
        ' 1234.5679. The price, quantity and total columns of capitalGain that follow all get this
        ' same precision.
        StrSql = "ALTER TABLE capitalGain MODIFY PurchasePrice numeric (18, 4) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE capitalGain MODIFY COA numeric (18, 4) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE capitalGain MODIFY NoofShare numeric (18, 4) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE capitalGain MODIFY SalePricePerShare numeric (18, 4) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE capitalGain MODIFY FMVPerShare numeric (18, 4) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE capitalGain MODIFY SalePrice  numeric (18, 4) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE capitalGain MODIFY FMV  numeric (18, 4) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE capitalGain MODIFY CapitalGain  numeric (18, 4) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE capitalGain MODIFY CapitalGainShares  numeric (18, 4) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE capitalGain MODIFY TotalLTCG  numeric (18, 4) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE capitalGain MODIFY TotalSTCG  numeric (18, 4) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table CGDeemed add COLUMN AmountUtilizedAftMarch20 numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table CGDeemed add COLUMN AmountUtilizedAftMarch20 numeric(18,0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table AOPCoTrustGenInfo Add COLUMN Deduction35AD bigint null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE Master Add COLUMN col20 nvarchar(200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter Table BussOtherInfo add COLUMN AudFrmAadhaar nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "ALTER TABLE `HPTenantDetails` Add COLUMN AadharOfTenant nvarchar(50) NULL"
        ' From here on, cmd is not set to Nothing. Each New MySqlCommand replaces the previous
        ' reference, and the last command is still referenced when the method ends.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        StrSql = "ALTER TABLE `HPCownerDetails` Add COLUMN AadharOfCowner nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        ' This is the last step. As with every other step, an error it raises is ignored, and End
        ' Sub returns normally to the caller.
        StrSql = "ALTER TABLE DDTDetails Add COLUMN SecUnderDividendDlrd nvarchar(50) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
    End Sub

End Class
