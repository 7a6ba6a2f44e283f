' Brings an existing MySQL database up to the column layout the rest of the program reads and
' writes. It runs a fixed sequence of ALTER TABLE statements and one data cleanup on the shared
' connection BriteRexMain.cnTPITMysql. Each statement is written into the shared
' BriteRexMain.StrSql field, wrapped in a new MySqlCommand and executed at once, so StrSql holds
' the last statement's text when the method returns. Errors are skipped statement by statement, so
' the same sequence can run against databases at different stages: statements whose columns
' already exist fail and are passed over while the remaining ones still apply. The connection is
' opened if needed and left open for the caller.
Partial Public Class ClsCreateTable

    ''' <summary>
    ''' Takes no input and returns nothing, so the caller cannot tell which statements applied.
    ''' Calling it again on an upgraded database mostly produces already-exists errors, which are
    ''' skipped; the TRIM update near the end runs again on every call.
    ''' </summary>
    Public Shared Sub AddColumnTableMySql()
        ' From here to End Sub, every runtime error jumps to the next statement instead of
        ' propagating. This covers a failed Open, a duplicate column, an unknown column and a type
        ' conversion the server rejects. Without it, the first column that already exists would
        ' stop the method and leave every later ALTER unapplied.
        On Error Resume Next

        ' Open is called only when the connection is not already Open. If Open fails, that error
        ' is skipped too, and each command below then fails against the unopened connection, so
        ' nothing is altered.
        If Not BriteRexMain.cnTPITMysql.State = ConnectionState.Open Then BriteRexMain.cnTPITMysql.Open()

        'Add Column OptoutnewtaxAy,OptoutnewtaxDate,OptoutnewtaxAck

        BriteRexMain.StrSql = "Alter TABLE `Form10IEDetls` Add COLUMN `OptoutnewtaxAy` varchar(50) NULL, Add COLUMN `OptoutnewtaxDate` varchar(50) NULL, Add COLUMN `OptoutnewtaxAck` varchar(50) NULL"
        ' All three columns are added in one ALTER. MySQL checks the whole statement before
        ' changing the table, so if any one of these columns already exists, the statement fails
        ' with a duplicate-column error and none of the three is added, even ones still missing.
        Dim cmda As New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        ' Runs synchronously. The affected-row count it returns is ignored, and only an exception
        ' would signal failure, which On Error Resume Next then skips.
        cmda.ExecuteNonQuery()
        ' This only drops the reference. The same variable is reassigned to a fresh command for
        ' each following statement.
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `Donation` Add COLUMN `ArnNbr` varchar(100) NULL"
        ' Same pattern for each step: overwrite the shared StrSql, build a new command on the
        ' shared connection, execute it, and release it. Code that reads BriteRexMain.StrSql after
        ' this method sees only the final statement.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `AOPTrustScheduleAI` Add COLUMN `SchRSpecify` NVARCHAR (100) NULL"
        ' In MySQL, NVARCHAR is VARCHAR with the national (utf8) character set, so this column's
        ' charset can differ from the plain varchar columns added elsewhere in the method.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `ScheduleVC` Add COLUMN `PurposeOfContribution` varchar(200) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `AOPTrustOtherInvestment` Add COLUMN `IncomeFromInvestment` numeric(18,0)NULL, Add COLUMN `IsAmountExceed` varchar(10) NULL"
        ' numeric(18,0) is DECIMAL(18,0) in MySQL and holds whole numbers only, up to 18 digits. A
        ' later write of 1250.6 is stored as 1251. The missing space before NULL still parses
        ' because the closing parenthesis ends the type.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `ScheduleJ_A1`  Add COLUMN  `TotalAmtDepositedBack` numeric(18,0)NULL, Add COLUMN `AmtTaxed` numeric(18,0)NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `AOPTrustScheduleAI`  Add COLUMN  `CompensationER_C` numeric(18,0)NULL, Add COLUMN `CompensationER_R` numeric(18,0)NULL"
        ' These _C/_R pairs go into AOPTrustScheduleAI one statement per pair, so a pair that
        ' already exists blocks only its own statement, not the neighbouring pairs.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `AOPTrustScheduleAI`  Add COLUMN `RepairER_C` numeric(18,0)NULL, Add COLUMN `RepairER_R` numeric(18,0)NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `AOPTrustScheduleAI` Add COLUMN `RentER_C` numeric(18,0)NULL, Add COLUMN `RentER_R` numeric(18,0)NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `AOPTrustDetails` Add COLUMN `Twentysecondprovision` varchar(50) NULL"
        ' Adds Twentysecondprovision as text of up to 50 characters. After the first successful
        ' run, repeats fail as duplicates and are skipped.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `AOPTrustScheduleAI` Add COLUMN `OthThanCorpusER_C`numeric(18,0)NULL, Add COLUMN `OthThanCorpusER_R` numeric(18,0)NULL, Add COLUMN `RatesTaxPaidPayGovtER_C` numeric(18,0)NULL, Add COLUMN `RatesTaxPaidPayGovtER_R` numeric(18,0)NULL, Add COLUMN `AuditFeeER_C`numeric(18,0)NULL, Add COLUMN `AuditFeeER_R`numeric(18,0)NULL, Add COLUMN `TotothRevExpER_C`numeric(18,0)NULL, Add COLUMN `TotothRevExpER_R`numeric(18,0)NULL, Add COLUMN `ExpTotalER_C`numeric(18,0)NULL, Add COLUMN `ExpTotalER_R`numeric(18,0)NULL, Add COLUMN `BadDebtsER_C`numeric(18,0)NULL, Add COLUMN `BadDebtsER_R`numeric(18,0)NULL, Add COLUMN `ProvisionER_C`numeric(18,0)NULL, Add COLUMN `ProvisionER_R`numeric(18,0)NULL, Add COLUMN `InterestER_C`numeric(18,0)NULL, Add COLUMN `InterestER_R`numeric(18,0)NULL, Add COLUMN `ProvisionER2_C`numeric(18,0)NULL, Add COLUMN `ProvisionER2_R`numeric(18,0)NULL, Add COLUMN `InterestER2_C`numeric(18,0)NULL, Add COLUMN `InterestER2_R`numeric(18,0)NULL, Add COLUMN `RentER2_C`numeric(18,0)NULL, Add COLUMN `RentER2_R`numeric(18,0)NULL, Add COLUMN `RepairER2_C`numeric(18,0)NULL, Add COLUMN `RepairER2_R`numeric(18,0)NULL, Add COLUMN `CorpusER_C`numeric(18,0)NULL, Add COLUMN `CorpusER_R`numeric(18,0)NULL, Add COLUMN `CompensationER2_C`numeric(18,0)NULL, Add COLUMN `CompensationER2_R`numeric(18,0)NULL, Add COLUMN `ER111c_C`numeric(18,0)NULL, Add COLUMN `ER111c_R`numeric(18,0)NULL, Add COLUMN `ERTrust_C`numeric(18,0)NULL, Add COLUMN `ERTrust_R`numeric(18,0)NULL, Add COLUMN `EROthDis_C`numeric(18,0)NULL, Add COLUMN `EROthDis_R`numeric(18,0)NULL, Add COLUMN `InsuranceER2_C`numeric(18,0)NULL, Add COLUMN `InsuranceER2_R`numeric(18,0)NULL, Add COLUMN `WorkStafWelfareExpER2_C`numeric(18,0)NULL, Add COLUMN `WorkStafWelfareExpER2_R`numeric(18,0)NULL, Add COLUMN `EntertainHospitER2_C`numeric(18,0)NULL, Add COLUMN `EntertainHospitER2_R`numeric(18,0)NULL, Add COLUMN `AdvertisementER2_C`numeric(18,0)NULL, Add COLUMN `AdvertisementER2_R`numeric(18,0)NULL, Add COLUMN `AuditFeeER2_C`numeric(18,0)NULL, Add COLUMN `AuditFeeER2_R`numeric(18,0)NULL, Add COLUMN `BarrowedFund_C`numeric(18,0)NULL, Add COLUMN `BarrowedFund_R`numeric(18,0)NULL, Add COLUMN `F1_C`numeric(18,0)NULL, Add COLUMN `F1_R`numeric(18,0)NULL, Add COLUMN `F2_C`numeric(18,0)NULL, Add COLUMN `F2_R`numeric(18,0)NULL, Add COLUMN `F3_C`numeric(18,0)NULL, Add COLUMN `F3_R`numeric(18,0)NULL"
        ' These 52 columns are added in a single ALTER, so if even one of the names already
        ' exists, none of the 52 is added. The backtick closing each identifier lets numeric
        ' follow with no space.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "alter TABLE `AOPTrustScheduleAI` Add COLUMN `SpecifiedDate115TD` NVARCHAR (50) NULL"
        ' SpecifiedDate115TD is stored as NVARCHAR(50), so the server accepts any text here and
        ' does not check it as a date.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `AOPTrustDetails` Add COLUMN `Twentysecondprovision` varchar(50) NULL"
        ' This is the same text as the earlier Twentysecondprovision statement. Where that column
        ' is present, it fails with a duplicate-column error, is skipped, and changes nothing.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `ScheduleD` Add COLUMN `EarlieranyAYTaxAmt` numeric(18,0) NULL"
        ' The two ScheduleD columns are added by separate statements, so each one can succeed even
        ' if the other already exists.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `ScheduleD` Add COLUMN `Amtreqrdtoapp` numeric(18,0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `AOPTrustSchDesc` Add COLUMN `FYAccumulation` nvarchar(50) NULL;"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        ' The trailing semicolon only ends this single statement and does not change its effect.
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `AOPTrustDetailsofAmountAccumulated` Add COLUMN `EarlierAYTaxAmt` numeric(18,0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `AOPTrustDetailsofAmountAccumulated` Add COLUMN `BalanceAvailApp` numeric(18,0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `AOPTrustSchDesc` Add COLUMN `FYAccumulation` nvarchar(50) NULL;"
        ' This repeats the FYAccumulation statement above. Once the column is present, it fails
        ' and is skipped.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `SalaryForm16` Add COLUMN `Relief89AClaimed` numeric(18,0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `Form10IEDetls` Add COLUMN `OptedNewRegimeEarlierYear` nvarchar(100) NULL,Add COLUMN `OptedOutNewRegimeEarlierYear` nvarchar(100) NULL,Add COLUMN `exercised_OptedoutAY` nvarchar(100) NULL,Add COLUMN `exercised_OptedoutDate` nvarchar(100) NULL,Add COLUMN `exercised_OptedoutAck` nvarchar(100) NULL;"
        ' Five nvarchar(100) columns are added as one unit. One existing name here makes all five
        ' be skipped together.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE AISReport MODIFY col11 numeric(18,0) NULL;"
        ' MODIFY redefines col11 as DECIMAL(18,0) and converts the stored values. Fractions are
        ' rounded, so 10.5 becomes 11. Depending on the server's SQL mode, text that is not
        ' numeric either makes the statement fail and be skipped or is turned into 0.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE AISReport MODIFY col7 numeric(18,0) NULL;"
        ' col7 gets its own statement, so a conversion failure on col11 above does not stop this
        ' one.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE tblProceedings MODIFY RowId INT NOT NULL AUTO_INCREMENT PRIMARY KEY;"
        ' Makes RowId an auto-numbered primary key. If the table already has a primary key,
        ' including on a run after this one succeeded, MySQL rejects a second primary key and the
        ' error is skipped. Duplicate RowId values already in the table also make it fail.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `CGInstallmentBreakup` Add COLUMN `VDA` numeric(18,0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table `Schedule80M` Add COLUMN `AssesseeNo` bigint NULL"
        ' bigint is a 64-bit signed integer, so AssesseeNo can hold values up to about 9.2
        ' quintillion.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE ReturnInfo MODIFY COLUMN WithinDueDate longtext;"
        BriteRexMain.StrSql = BriteRexMain.StrSql + "ALTER TABLE ReturnInfo MODIFY COLUMN status longtext;"
        ' The two ALTERs are joined into one command text and run as a batch in order, because
        ' each ends with a semicolon. If the first fails, MySQL stops the batch and the second
        ' does not run. Converting to longtext keeps the existing values as text.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table `AOPTrustScheduleAI` Add COLUMN `ECCorpusFund` numeric(18,0)NULL, Add COLUMN `ECIncAccumulatedEarlierYr` numeric(18,0)NULL,Add COLUMN `AmountNotPaidPY` numeric(18,0)NULL,Add COLUMN `AmountPaidPY`  numeric(18,0)NULL"
        ' These four AOPTrustScheduleAI columns form another all-or-nothing group, separate from
        ' the 52-column one above.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `TDSDetails` Add COLUMN `SpouseInc` numeric(18,0)NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `AssesseeInfo` CHANGE column `EmpCat` `EmpCat` nvarchar(200) NULL; "
        ' CHANGE with the same old and new name keeps the column name and only redefines the
        ' column, here as nvarchar(200) NULL. Stored values of up to 200 characters carry over
        ' unchanged.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `SATax` Add COLUMN `UpdatedSec` nvarchar(50) NULL;"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `BussYesNoDtls` Add COLUMN `PreAY` nvarchar(50) NULL,Add COLUMN `PreAYYN` nvarchar(50) NULL,Add COLUMN `Ackno` nvarchar(50) NULL, Add COLUMN `AckDate` nvarchar(50) NULL;"
        ' PreAY, PreAYYN, Ackno and AckDate are added together, and all are text, so dates and
        ' flags are not validated by the server.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `ScheduleK` CHANGE column `AadharNo` `AadharNo` nvarchar(200) NULL; "
        ' AadharNo in ScheduleK becomes nvarchar(200), so it holds the number as text, with
        ' leading zeros kept.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table AOPTrustDetailsofAmountAccumulated Add column BalanceAmount numeric(18,0)NULL,Add column AmountInvested numeric(18,0)NULL,Add column AmountInvestedInOtherMode numeric(18,0)NULL,Add column AmountNotUtilized numeric(18,0)NULL,Add column AmountDeemedUs11 numeric(18,0)NULL"
        ' The identifiers are unquoted here, which works because none of these names is a MySQL
        ' reserved word. The five columns still succeed or fail together.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table AOPTrustScheduleAI Add column ER111c numeric(18,0)NULL,Add column ERTrust numeric(18,0) NULL,Add column EROthDis numeric(18,0)NULL,Add column BarrowedFund numeric(18,0)NULL,Add column F1 numeric(18,0)NULL,Add column F2 numeric(18,0)NULL,Add column F3 numeric(18,0)NULL"
        ' These unsuffixed names (ER111c, ERTrust, EROthDis, BarrowedFund, F1, F2, F3) differ from
        ' the _C/_R columns added earlier, so the two statements do not block each other.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `AOPTrustInvestmentSection11of5` CHANGE column `InvestmentDate` `InvestmentDate` nvarchar(200) NULL; "
        ' InvestmentDate becomes free text of up to 200 characters. Existing date values are
        ' converted to their text form.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `ScheduleLA` CHANGE COLUMN `BooksMaintained` `BooksMaintained` nvarchar(200) NULL;"
        BriteRexMain.StrSql = BriteRexMain.StrSql + "ALTER TABLE `ScheduleLA` CHANGE COLUMN `VoluntaryContribution` `VoluntaryContribution` nvarchar(200) NULL;"
        ' Two CHANGE statements are sent as one batch. A failure on BooksMaintained stops the
        ' batch before VoluntaryContribution is redefined.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table `ScheduleVC` add column Foreign_corpusOth numeric(18,0)NULL, Add column TotForeign_corpus numeric(18,0)NULL, Add column Local_corpus80G2b numeric(18,0)NULL, Add column Local_corpusOth numeric(18,0)NULL"
        ' Four corpus amount columns are added to ScheduleVC as one unit.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `BussYesNoDtls` CHANGE COLUMN `InvestmentDate` `InvestmentDate` nvarchar(200) NULL;"
        ' If BussYesNoDtls has no InvestmentDate column, CHANGE fails with an unknown-column error
        ' and is skipped.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE AOPTrustUnderOthITADtls Add column AOPRegNo nvarchar(200) NULL,Add column AOPRegDate nvarchar(100) NULL;"
        ' AOPRegNo and AOPRegDate are added together. The trailing semicolon is harmless in a
        ' single-statement command.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE Form10BD Add column RevisedType nvarchar(100) NULL,Add column ReturnType nvarchar(50) NULL;"
        ' RevisedType and ReturnType are added to Form10BD in one statement.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `BussYesNoDtls` CHANGE COLUMN `DeemedSecApp` `DeemedSecApp` nvarchar(100) NULL;"
        BriteRexMain.StrSql = BriteRexMain.StrSql + "ALTER TABLE `BussYesNoDtls` CHANGE COLUMN `Exceed1Crore` `Exceed1Crore` nvarchar(100) NULL;"
        BriteRexMain.StrSql = BriteRexMain.StrSql + "ALTER TABLE `BussYesNoDtls` CHANGE COLUMN `AgregateExp` `AgregateExp` nvarchar(100) NULL;"
        ' This batch runs three CHANGE statements in order: DeemedSecApp, then Exceed1Crore, then
        ' AgregateExp. The first one that fails ends the batch, so the ones after it stay as they
        ' were.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE DemadStatus Add column AccruedInt nvarchar(100) NULL,Add column PendingPayment nvarchar(50) NULL,Add column ResponceType nvarchar(50) NULL"
        ' Three text columns are added to DemadStatus. AccruedInt and PendingPayment are text, so
        ' no numeric range applies.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE DemadStatus CHANGE COLUMN `DateofService` `DateofService` nvarchar (200) NULL;"
        ' A space between nvarchar and (200) is accepted by MySQL. DateofService and uploadBy are
        ' each redefined by their own statement.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE DemadStatus CHANGE COLUMN `uploadBy` `uploadBy` nvarchar (200) NULL;"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE Form10IEDetls Add column CurrentAYStatus nvarchar(100) NULL,Add column NewTaxRegimeAY2122 nvarchar(50) NULL"
        ' CurrentAYStatus and NewTaxRegimeAY2122 are added to Form10IEDetls, the same table that
        ' gained columns at the top of this method.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE SalMain add column EmpType nvarchar(100) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE Ass_ResidentStatus add column clauseiv7provisio139i nvarchar(10) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE `SalaryForm16` add column IncomeNotified89A numeric(18, 0) NULL, Add column IncomeNotifiedOther89A numeric(18, 0) NULL"
        ' numeric(18, 0) with a space is the same type as numeric(18,0). Both columns are added as
        ' one unit.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `AOPIncomeAllocation` CHANGE COLUMN `profitRatio` `profitRatio` DECIMAL (18,2) Null;"
        ' DECIMAL(18,2) keeps two decimal places, so a profitRatio of 0.125 is stored as 0.13.
        ' Values with more than 16 digits before the point are out of range.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "alter table FormNo3CANew add column Copyof nvarchar(50) Null"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table AssesseeInfo Add column PAPostOffice NVARCHAR (100) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE Master Add column col21 nvarchar(100) NULL, Add column col22 nvarchar(100) NULL"
        ' col21 and col22 are added to Master together. col20 is added near the end by a separate
        ' statement, so its success does not depend on these two.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE CGInvestment Add COLUMN CapitalGain numeric(18, 0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE FinDepComAct Add COLUMN DepProfit numeric(18, 0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Update returnInfo set AY=TRIM(AY)"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        ' This is a data change, not a schema change: it strips leading and trailing spaces from
        ' every AY value, so '  X1 ' becomes 'X1'. MySQL TRIM removes only spaces, leaving tabs
        ' and line breaks. NULL stays NULL. It runs on every call, and already-trimmed values are
        ' left as they are.
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE HPStandard Add COLUMN ArrearsRent numeric(18, 0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE Donation80GGA Add COLUMN CashAmtDate nvarchar(20) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        ' CashAmtDate is kept as nvarchar(20) text, so the server does not check date format or
        ' range.
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE CGBuyer Add COLUMN Buystate nvarchar(100) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE SMSMaster Add COLUMN TempletId nvarchar(100) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        ' TempletId is added to SMSMaster and SMSOption by separate statements, so either can
        ' succeed alone.
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE SMSOption Add COLUMN TempletId nvarchar(100) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE OSDividendIncDtls Add COLUMN DivDesc nvarchar(50) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table OthIncome Add COLUMN SrNo bigInt NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        ' SrNo in OthIncome is a nullable bigint with no auto-increment, so rows get no number
        ' unless code writes one.
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = " Alter table HPStandard add COLUMN CapitalBorrowedNewRegime numeric(18, 0) NULL"
        ' The leading space in the text is ignored by the parser.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE SalaryForm16 Add COLUMN EntAllowNewRegime numeric(18, 0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE SalaryForm16 Add COLUMN ProfTaxNewRegime numeric(18, 0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE capitalGain add COLUMN ISSTTPaid numeric(18, 0) NULL"
        ' ISSTTPaid is numeric(18,0), so any value written here is stored as a whole number.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE UnabsorbedDepreciation add COLUMN DepAmt115BAA numeric(18, 0) NULL"
        ' DepAmt115BAA and AllowAmtof115BAA are added by two statements, so each can be added
        ' independently.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE UnabsorbedDepreciation add COLUMN AllowAmtof115BAA numeric(18, 0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table OthPersonIncome add Column MinorAadhar NVARCHAR (50) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE AssesseeInfo Add Column CompITR7 nvarchar(10) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE reporttable CHANGE COLUMN `Col1` `Col1` DECIMAL(18,0) NULL DEFAULT NULL;"
        BriteRexMain.StrSql = BriteRexMain.StrSql + " ALTER TABLE reporttable CHANGE COLUMN `Col2` `Col2` DECIMAL(18,0) NULL DEFAULT NULL;"
        BriteRexMain.StrSql = BriteRexMain.StrSql + " ALTER TABLE reporttable CHANGE COLUMN `Col3` `Col3` DECIMAL(18,0) NULL DEFAULT NULL;"
        ' Three CHANGE statements on reporttable run as one batch, in order Col1, Col2, Col3.
        ' Existing values are converted to DECIMAL(18,0) and rounded, and a failure on one column
        ' stops the statements after it.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE NewTaxRegimeInc Add Column HPIncAftSetoff decimal(18,0) NULL"
        ' Adds HPIncAftSetoff to NewTaxRegimeInc. The RowId change and the remaining AftSetoff
        ' columns follow.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table NewTaxRegimeInc MODIFY RowId bigint NOT NULL AUTO_INCREMENT;"
        ' AUTO_INCREMENT is set here without PRIMARY KEY. MySQL accepts this only when RowId is
        ' already indexed; otherwise the statement fails and is skipped.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE NewTaxRegimeInc Add SalaryIncAftSetoff decimal(18,0) NULL"
        ' MySQL treats the COLUMN keyword as optional, so ADD followed directly by the name adds a
        ' column.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE NewTaxRegimeInc Add HPIncAftSetoff decimal(18,0) NULL"
        ' This adds HPIncAftSetoff again. Where the earlier statement already created it, this one
        ' fails as a duplicate and is skipped.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE NewTaxRegimeInc Add BPIncAftSetoff decimal(18,0) NULL"
        ' Each AftSetoff column has its own statement, so one that already exists does not stop
        ' the others from being added.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE NewTaxRegimeInc Add SpeculationAftSetOff decimal(18,0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE NewTaxRegimeInc Add SpecifiedAftSetoff decimal(18,0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE NewTaxRegimeInc Add STCGAppAfterSetoff decimal(18,0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE NewTaxRegimeInc Add OSIncAftSetoff decimal(18,0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE HPTenantDetails Add Column TANOfTenant nvarchar(50) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table Challan MODIFY TypeOfPayment Nvarchar(500) NULL"
        ' Redefines TypeOfPayment as Nvarchar(500). Stored values of up to 500 characters are kept
        ' as they are.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE ShareHolderDetails Add COLUMN AadharNo nvarchar(200) NULL"
        ' AadharNo is added to ShareHolderDetails, OwnerInfo and KeyPersonsDetails by three
        ' separate statements, each as text of up to 200 characters.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE OwnerInfo Add COLUMN AadharNo nvarchar(200) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE KeyPersonsDetails Add COLUMN AadharNo nvarchar(200) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE GSTDetails Add COLUMN ARN nvarchar (20) NULL,Add COLUMN Dateoffiling  nvarchar (20) NULL,Add COLUMN ReturnPeriod  nvarchar (20) NULL,Add COLUMN TaxableTurnover  numeric (20,0) NULL"
        ' TaxableTurnover is numeric(20,0) and holds up to 20 whole digits. ARN, Dateoffiling and
        ' ReturnPeriod are short text columns. All four are added together.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE GSTDetails MODIFY GSTAmt decimal(18, 0) NULL"
        ' Converting GSTAmt to DECIMAL(18,0) rounds any stored fractions, so 99.5 becomes 100.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE capitalGain MODIFY PurchasePrice numeric (18, 4) NULL"
        ' numeric(18,4) keeps four decimal places and up to 14 digits before the point, so
        ' 123.45678 is stored as 123.4568. Each capitalGain column gets its own MODIFY, so a
        ' failure on one does not block the rest.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE capitalGain MODIFY COA numeric (18, 4) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE capitalGain MODIFY NoofShare numeric (18, 4) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE capitalGain MODIFY SalePricePerShare numeric (18, 4) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE capitalGain MODIFY FMVPerShare numeric (18, 4) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE capitalGain MODIFY SalePrice  numeric (18, 4) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE capitalGain MODIFY FMV  numeric (18, 4) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE capitalGain MODIFY CapitalGain  numeric (18, 4) NULL"
        ' MySQL column names are not case-sensitive, so a CapitalGain column inside the
        ' capitalGain table resolves without clashing with the table name.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE capitalGain MODIFY CapitalGainShares  numeric (18, 4) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE capitalGain MODIFY TotalLTCG  numeric (18, 4) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE capitalGain MODIFY TotalSTCG  numeric (18, 4) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table CGDeemed add COLUMN AmountUtilizedAftMarch20 numeric(18,0) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table CGDeemed add COLUMN AmountUtilizedAftMarch20 numeric(18,0) NULL"
        ' This is the same text as the statement just above. Once AmountUtilizedAftMarch20 exists,
        ' it fails and is skipped.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing


        BriteRexMain.StrSql = "Alter Table AOPCoTrustGenInfo Add COLUMN Deduction35AD bigint null"
        ' Deduction35AD is a nullable 64-bit integer, so it holds whole amounts only.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter TABLE Master Add COLUMN col20 nvarchar(200) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "Alter Table BussOtherInfo add COLUMN AudFrmAadhaar nvarchar(50) NULL"
        ' AudFrmAadhaar is kept as text of up to 50 characters.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()
        cmda = Nothing

        BriteRexMain.StrSql = "ALTER TABLE `HPTenantDetails` Add COLUMN AadharOfTenant nvarchar(50) NULL"
        ' From here on, cmda is reassigned without being set to Nothing first. Each new command
        ' replaces the previous reference either way.
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()

        BriteRexMain.StrSql = "ALTER TABLE `HPCownerDetails` Add COLUMN AadharOfCowner nvarchar(50) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmda.ExecuteNonQuery()

        BriteRexMain.StrSql = "ALTER TABLE DDTDetails Add COLUMN SecUnderDividendDlrd nvarchar(50) NULL"
        cmda = New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        ' This is the final statement in the sequence. Afterwards StrSql still holds this text and
        ' the connection stays open for whatever the caller runs next.
        cmda.ExecuteNonQuery()

    End Sub

End Class
