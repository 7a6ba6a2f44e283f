' Applies a fixed list of schema changes to the MySQL database named by
' BriteRexMain.strRegConnectionString, over one connection that every command shares. Most
' statements redefine a table's key column as NOT NULL AUTO_INCREMENT, as BIGINT(20) or INT(11).
' Some also add a unique index in the same statement. The last group changes value columns to
' FLOAT or DECIMAL(18,0) that allow NULL. Errors are ignored statement by statement, so the
' routine can be called again and simply skips whatever fails.
Option Strict Off
Option Explicit On

Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports ElvaTec
Imports System.Drawing.Printing

Public Class clsMySqlDB
    ''' <summary>
    ''' The statements do not depend on each other. A failure touches only the table named in that
    ''' statement, and the order of the list matters only for readability.
    ''' </summary>
    Public Sub MySqlPatch()
        ' With Resume Next, a failing line is skipped and the next one runs. The caller gets no
        ' error and cannot tell which changes were applied.
        On Error Resume Next
        Dim cmd As New MySqlClient.MySqlCommand
        Dim SqlStr As String = ""
        Dim conn2 As New MySql.Data.MySqlClient.MySqlConnection(BriteRexMain.strRegConnectionString)
        ' If Open fails, every later ExecuteNonQuery also fails and is skipped, so the routine
        ' ends having changed nothing.
        conn2.Open()
        ' MySQL allows only one AUTO_INCREMENT column per table, and that column must be indexed.
        ' This plain form therefore succeeds only where RowId already carries an index; otherwise
        ' the statement fails and is skipped.
        SqlStr = "ALTER TABLE `aoptrust115tdbank` CHANGE COLUMN `RowId` `RowId` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        ' The affected-row count returned by ExecuteNonQuery is not used; DDL statements report no
        ' useful count here.
        cmd.ExecuteNonQuery()
        ' Clearing cmd only drops the reference. A fresh command is built for every statement on
        ' the same open connection.
        cmd = Nothing

        SqlStr = "ALTER TABLE `aoptrustschdesc` CHANGE COLUMN `RowId` `RowId` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `aoptrustscheduleai` CHANGE COLUMN `RowId` `RowId` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `aoptrustscheduleie` CHANGE COLUMN `RowId` `RowId` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Adding the unique index in the same ALTER gives IntiID the index that AUTO_INCREMENT
        ' needs. On a second run the index name already exists, so the whole statement fails and
        ' is skipped; the column is already in its new form by then.
        SqlStr = "ALTER TABLE `assesseedocumentmanager` CHANGE COLUMN `IntiID` `IntiID` BIGINT(20) NOT NULL AUTO_INCREMENT ,ADD UNIQUE INDEX `IntiID_UNIQUE` (`IntiID` ASC);"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The number in BIGINT(20) is only a display width. A signed BIGINT holds values up to
        ' 9223372036854775807.
        SqlStr = "ALTER TABLE `assesseeinfo` CHANGE COLUMN `AssesseeNo` `AssesseeNo` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' A signed INT(11) tops out at 2147483647, so ids in this table stay far below the BIGINT
        ' range used for most other tables.
        SqlStr = "ALTER TABLE `bank` CHANGE COLUMN `srNo` `srNo` INT(11) NOT NULL AUTO_INCREMENT ,ADD UNIQUE INDEX `srNo_UNIQUE` (`srNo` ASC);"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `bookaccountdetails` CHANGE COLUMN `BookAccountId` `BookAccountId` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `businessnaturecode` CHANGE COLUMN `RowId` `RowId` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `businessprofessiondetails` CHANGE COLUMN `BusinessProfessionId` `BusinessProfessionId` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `bussaddless` CHANGE COLUMN `AddLessID` `AddLessID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `bussadjdetails` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `bussfirmsalint` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `bussincomefromfirm` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `busslicagent` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `busspartner` CHANGE COLUMN `PartnerID` `PartnerID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Every key column keeps its own name, because CHANGE COLUMN names it twice, as the old
        ' name and then the new one. Only the type and attributes change.
        SqlStr = "ALTER TABLE `challan` CHANGE COLUMN `ChallanID` `ChallanID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `customworkstatus` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `deduction80d` CHANGE COLUMN `SrNo` `SrNo` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `deductionsec35` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Same pattern as the bank table: INT(11) plus a unique index on the key column.
        SqlStr = "ALTER TABLE `demadstatus` CHANGE COLUMN `RowId` `RowId` INT(11) NOT NULL AUTO_INCREMENT ,ADD UNIQUE INDEX `RowId_UNIQUE` (`RowId` ASC);;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `ditprofile` CHANGE COLUMN `DITId` `DITId` BIGINT(20) NOT NULL AUTO_INCREMENT ,ADD UNIQUE INDEX `DITId_UNIQUE` (`DITId` ASC);;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `employerdetails` CHANGE COLUMN `EmpId` `EmpId` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `filemanager` CHANGE COLUMN `RowID` `RowID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' finaccountnames keeps INT(11) rather than BIGINT(20), so its ids share the 2147483647
        ' ceiling.
        SqlStr = "ALTER TABLE `finaccountnames` CHANGE COLUMN `ID` `ID` INT(11) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `finassetcomact` CHANGE COLUMN `RowId` `RowId` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `finassetnames` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `fincushoritem` CHANGE COLUMN `SrNo` `SrNo` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `findepcomact` CHANGE COLUMN `RowId` `RowId` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `fintallytrialbalance` CHANGE COLUMN `TallyID` `TallyID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `form10e` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `form10eannexuretable` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' These three form tables also keep signed INT(11) keys.
        SqlStr = "ALTER TABLE `form3cdmain` CHANGE COLUMN `ID` `ID` INT(11) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `formno3canew` CHANGE COLUMN `ID` `ID` INT(11) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `formno3cbnew` CHANGE COLUMN `ID` `ID` INT(11) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `itoptions` CHANGE COLUMN `RowId` `RowId` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' kisanvp gets the BIGINT change and its unique index in one statement, so both succeed or
        ' fail together.
        SqlStr = "ALTER TABLE `kisanvp` CHANGE COLUMN `KVPId` `KVPId` BIGINT(20) NOT NULL AUTO_INCREMENT ,ADD UNIQUE INDEX `KVPId_UNIQUE` (`KVPId` ASC);"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `licensedetails` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `licenseproducts` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `master` CHANGE COLUMN `RowID` `RowID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `notificationsdetails` CHANGE COLUMN `RowID` `RowID` INT(11) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `panregquestion` CHANGE COLUMN `RowID` `RowID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `reminderdetails` CHANGE COLUMN `ReminderID` `ReminderID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The index name RowId_UNIQUE repeats the one used for demadstatus. Index names only need
        ' to be unique within a table, so the two do not clash.
        SqlStr = "ALTER TABLE `savedemadstatus` CHANGE COLUMN `RowId` `RowId` INT(11) NOT NULL AUTO_INCREMENT ,ADD UNIQUE INDEX `RowId_UNIQUE` (`RowId` ASC);"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `sendmaillog` CHANGE COLUMN `SrNo` `SrNo` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `smsmaster` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `smsoption` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `taxdetails` CHANGE COLUMN `TaxRowId` `TaxRowId` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' udingeninfo follows the same INT(11) plus unique index pattern. A repeat run fails on
        ' the existing index name and is skipped.
        SqlStr = "ALTER TABLE `udingeninfo` CHANGE COLUMN `RowId` `RowId` INT(11) NOT NULL AUTO_INCREMENT ,ADD UNIQUE INDEX `RowId_UNIQUE` (`RowId` ASC);"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `userpermission` CHANGE COLUMN `RowID` `RowID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' From here on the statements stop touching keys and retype value columns. NULL DEFAULT
        ' NULL lets the column stay empty, and a new row that gives no value gets NULL.
        SqlStr = "ALTER TABLE `aopcotrustgeninfo` CHANGE COLUMN `CoMat` `CoMat` FLOAT NULL DEFAULT NULL ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' FLOAT is single precision and keeps roughly seven significant digits. A value such as
        ' 1234567.89 is therefore stored approximately, not exactly.
        SqlStr = "ALTER TABLE `deduction` CHANGE COLUMN `DeductionFlag` `DeductionFlag` FLOAT NULL DEFAULT NULL ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `findepreciationsheet` CHANGE COLUMN `DepRate` `DepRate` FLOAT NULL DEFAULT NULL ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' This table name is mixed case. On servers where table names are case-sensitive, it must
        ' match the stored name exactly, or the statement fails and is skipped.
        SqlStr = "ALTER TABLE `ShareHolderDetails` CHANGE COLUMN `PercentageOfShare` `PercentageOfShare` FLOAT NULL DEFAULT NULL ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The three CHANGE COLUMN clauses form one statement, so they are applied together or not
        ' at all. DECIMAL(18,0) has scale 0: a value of 12.6 is rounded to 13, and at most 18
        ' digits fit.
        SqlStr = "ALTER TABLE `reporttable` CHANGE COLUMN `Col1` `Col1` DECIMAL(18,0) NULL DEFAULT NULL ,CHANGE COLUMN `Col2` `Col2` DECIMAL(18,0) NULL DEFAULT NULL ,CHANGE COLUMN `Col3` `Col3` DECIMAL(18,0) NULL DEFAULT NULL ;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Back to key columns. NewTaxRegimeInc and Form10IEDetls are also mixed-case names, with
        ' the same case-sensitivity condition as ShareHolderDetails.
        SqlStr = "ALTER TABLE `NewTaxRegimeInc` CHANGE COLUMN `RowID` `RowID` BIGINT(20) NOT NULL AUTO_INCREMENT;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        SqlStr = "ALTER TABLE `Form10IEDetls` CHANGE COLUMN `RowId` `RowId` BIGINT(20) NOT NULL AUTO_INCREMENT;"
        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The last change uses the same BIGINT AUTO_INCREMENT form. Nothing runs after it, so the
        ' routine returns whether or not this statement succeeded.
        SqlStr = "ALTER TABLE `ReportTable2022` CHANGE COLUMN `ID` `ID` BIGINT(20) NOT NULL AUTO_INCREMENT ;"

        cmd = New MySqlClient.MySqlCommand(SqlStr, conn2)
        cmd.ExecuteNonQuery()
        cmd = Nothing

    End Sub

End Class
