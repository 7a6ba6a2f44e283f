' Brings an existing MySQL database up to the column layout the program expects. It runs a fixed
' list of ALTER TABLE statements, plus one CREATE TABLE IF NOT EXISTS, one after another over the
' shared cnTPITMysql connection. Each step writes its SQL into the shared StrSql field, then runs
' it through a fresh MySqlCommand held in a single reused variable. No step checks the current
' schema first; On Error Resume Next skips any statement that fails, such as adding a column that
' already exists, and moves to the next. So the method can be called repeatedly: on an up-to-date
' database every ADD fails and is skipped, while the MODIFY statements run again. A separate
' private routine hands one task to a clsListItem instance.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Partial Public Class ClsCreateTable

    ' --------------  UpdateNewTaxRegimeTable  --------------------
    Private Shared Sub UpdateNewTaxRegimeTable()
        ' The work is handed entirely to a new clsListItem instance. Nothing is checked or
        ' returned here, so the outcome depends on SetNewTaxRegimeIfCheckBlank alone.
        Dim objListItem As New clsListItem
        objListItem.SetNewTaxRegimeIfCheckBlank()
    End Sub

    Public Shared Sub CreateTableFinancialDesktopMySql()
        ' This makes every runtime error in the sub, including a failed Open, go unreported, and
        ' control moves to the next line. The caller gets no sign of which statements took effect.
        ' If the connection cannot open, every later ExecuteNonQuery fails in turn and the method
        ' returns having changed nothing.
        On Error Resume Next
        ' Open is called only when the connection is not already open. Nothing in this method
        ' closes it, so it stays open for whatever code uses cnTPITMysql next.
        If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()

        ' Several ADD COLUMN clauses in one ALTER form a single MySQL statement. If any one of
        ' these four columns already exists, the whole statement fails and none of the others is
        ' added. NUMERIC(18,0) keeps whole numbers only, so a value of 1234.56 is stored as 1235.
        StrSql = "Alter TABLE `FinPLIndOrHUF` Add COLUMN `NRITurnover` numeric(18, 0) NULL, Add COLUMN `NRINetProfit` numeric(18, 0) NULL,Add COLUMN `FNOTurnover` numeric(18, 0) NULL, Add COLUMN `FNOIncome` numeric(18, 0) NULL"

        ' Every step below follows this same pattern: build a command on the shared connection,
        ' execute it, then clear the variable so the next step can reuse it.
        Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        ' Clearing the variable only drops the reference; the next step creates a new command
        ' object.
        cmd = Nothing

        StrSql = "Alter TABLE `FinPLFirm` Add COLUMN `NRITurnover`numeric(18, 0) Null, Add COLUMN `NRINetProfit` numeric(18, 0) Null, Add COLUMN `FNOTurnover`numeric(18, 0) Null, Add COLUMN `FNOIncome` numeric(18, 0) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' FinPLCompany gets only the two FNO columns, while FinPLIndOrHUF and FinPLFirm also get
        ' the NRI pair.
        StrSql = "Alter TABLE `FinPLCompany` Add COLUMN `FNOTurnover`numeric(18, 0) Null, Add COLUMN `FNOIncome` numeric(18, 0) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' 24-09-2024

        StrSql = "ALTER TABLE FinDepreciationSheet
MODIFY OpeningBal DOUBLE,
MODIFY AddBef30Sep DOUBLE,
MODIFY AddAft30Sep DOUBLE,
MODIFY Sale DOUBLE,
MODIFY WDV DOUBLE,
MODIFY Depreciation DOUBLE,
MODIFY ClosingBal DOUBLE,
MODIFY SaleBef30Sep DOUBLE,
MODIFY SaleAft30Sep DOUBLE,
MODIFY WDVOn30Sep DOUBLE,
MODIFY WDVOn31Mar DOUBLE,
MODIFY DeprOn30Sep DOUBLE,
MODIFY DeprOn31Mar DOUBLE,
MODIFY DeprOnBefore30Sep DOUBLE,
MODIFY DeprOnAfter30Sep DOUBLE,
MODIFY CapitalGainOrLoss DOUBLE,
MODIFY AdditionalDep180Days DOUBLE,
MODIFY TotDepreciation DOUBLE,
MODIFY Expenditure DOUBLE,
MODIFY DepDisallow DOUBLE,
MODIFY NetDepreciation DOUBLE,
MODIFY PropAggDep DOUBLE"
        ' MODIFY restates each column's full definition, so all 22 columns become nullable DOUBLE,
        ' and any NOT NULL or DEFAULT they had is dropped. Unlike ADD, it does not fail when
        ' already applied, so it runs again on every call. It takes effect only when every listed
        ' column exists, PropAggDep included. On a database without PropAggDep the statement fails
        ' as a whole, and nothing changes until a later call after that column has been added
        ' below.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' 16-09-2024
        StrSql = "Alter TABLE `FinDepreciationSheet` Add COLUMN `ChkRoundoff` varchar(10) NULL"
        ' A single-column ADD: it succeeds once, then fails and is skipped on every later call.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        '7-9-2024
        StrSql = "ALTER TABLE `Form3CDPoint31a` DROP COLUMN `PleaseSpecify`"
        ' Dropping PleaseSpecify discards whatever data it held the first time this succeeds.
        ' After that the column is gone, so later calls fail here and move on.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        '4-9-2024
        StrSql = "alter table `Form3CDProfitSection41` Add COLUMN `Amount1` nvarchar(500) NULL"
        ' Amount1 and Amount2 use separate statements, so an existing Amount1 does not stop
        ' Amount2 from being added.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table `Form3CDProfitSection41` Add COLUMN `Amount2` nvarchar(500) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "CREATE TABLE IF NOT EXISTS `Form3CDClause36B` (`AssesseeNo` BIGINT Not NULL,`AY` nvarchar(10) NULL, `AmountRecieved` nvarchar(500) NULL, `ShareBoughtBack` nvarchar(500) NULL)"
        ' IF NOT EXISTS turns this into a no-op when the table is already there, so an existing
        ' table keeps its old definition even if it differs from this one. No key or index is
        ' declared; NOT NULL on AssesseeNo is the only constraint.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE `Form3CDPoint31a` Add COLUMN `NatureOfAmt` nvarchar(500) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE `Form3CDPoint31a` Add COLUMN `PleaseSpecifyA` nvarchar(500) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE `Form3CDPoint31bNew` Add COLUMN `NatureOfAmt` nvarchar(500) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE `Form3CDPoint31bNew` Add COLUMN `PleaseSpecifyB` nvarchar(500) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE `Form3CDPoint31b` Add COLUMN `NatureOfAmt` nvarchar(500) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE `Form3CDPoint31b` Add COLUMN `PleaseSpecifyC` nvarchar(500) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        'Point No. 21:
        '(iiia) Whether any money or property was received by the assessee as mentioned in clause (viia) of sub-section (2) of section 56 or computation of income under clause (x) of sub-section (2) of section 56 was incorrect [if yes, the correct amount of income to be indicated in the manner been brought to the notice of the assessee]
        '(iiib) Whether any sum was deemed to be income of the assessee under sub-section (2) of section 51 or computation of income under sub-section (2) of section 51 was incorrect.

        StrSql = "Alter TABLE `Form3CDMain` Add COLUMN `txt22aii` nvarchar(500) NULL"
        ' Each of these Form3CDMain columns is added in its own statement, so they succeed or fail
        ' independently of one another.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE `Form3CDMain` Add COLUMN `txt22aiiia` nvarchar(500) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "Alter TABLE `Form3CDMain` Add COLUMN `txt22aiiib` nvarchar(500) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE `Form3CDMain` Add COLUMN `txt3CD22b` nvarchar(500) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' In MySQL, NVARCHAR is VARCHAR with the national (utf8) character set, and its length
        ' counts characters, not bytes.
        StrSql = "alter table Form3CDAmountAdmissible Add COLUMN Others nvarchar (500) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDPoint32a Add COLUMN DateOfOrder nvarchar (100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' This is a separate statement from the NRI/FNO group on the same table, so these four
        ' columns are still added even if that earlier group failed because one of its columns
        ' already existed.
        StrSql = "Alter TABLE `FinPLIndOrHUF` Add COLUMN `PL_44ADA_acgr` numeric(18, 0) NULL, Add COLUMN `PL_44ADA_Cash` numeric(18, 0) NULL,Add COLUMN `PL_44ADA_othgr` numeric(18, 0) NULL, Add COLUMN `PL_44AD_Cash` numeric(18, 0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE `FinPLFirm` Add COLUMN `PL_44ADA_acgr` numeric(18, 0) NULL, Add COLUMN `PL_44ADA_Cash` numeric(18, 0) NULL,Add COLUMN `PL_44ADA_othgr` numeric(18, 0) NULL, Add COLUMN `PL_44AD_Cash` numeric(18, 0)NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table `FormNo3CANew` Add COLUMN `txtCAPAN3CA` nvarchar (100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table `FormNo3CBNew` Add COLUMN `txtCAPAN3CB` nvarchar (100) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "Alter TABLE `FinPLIndOrHUF` Add COLUMN `IntraDayTurnover` numeric(18, 0) NULL, Add COLUMN `IntraDayIncome` numeric(18, 0) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE `FinPLFirm` Add COLUMN `IntraDayTurnover`numeric(18, 0) Null, Add COLUMN `IntraDayIncome` numeric(18, 0) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "Alter TABLE `FinBSIndOrHUF` Add COLUMN `AdvITAct` numeric(18, 0) Null,Add COLUMN `AdvOther` numeric(18, 0) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The COLUMN keyword is optional in MySQL, so "add clause44" behaves the same as ADD
        ' COLUMN.
        StrSql = "alter table Form3CDMain add clause44 nvarchar(100) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' PropAggDep is created here as NUMERIC(18,0). On a database where it was missing, it
        ' stays that type after the first call. The DOUBLE conversion earlier in this method
        ' covers it, and its companions, only on the next call.
        StrSql = "alter table FinDepreciationSheet add  PropAggDep numeric(18, 0) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table FormNo3CANew add Other_Act nvarchar(500) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table FormNo3CBNew add CB3Aadhar nvarchar(100) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "alter table Form3CDMain add CD3Aadhar nvarchar(100) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        '------------------------------------------------Instruction no 010-------------------------------------------------------------

        ''7-9-2024
        StrSql = "alter table FormNo3CANew add CA3DateofSigning nvarchar(100) Null"
        ' Only the first call adds CA3DateofSigning as a text column; later calls fail here and
        ' continue.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        '----------------------------------------------------------------------------------------------------------------------------------


        StrSql = "alter table Form3CDPoint31a Add COLUMN Aadhar nvarchar (200) NULL"
        ' Aadhar is added to the 31a and 31bNew tables as separate statements, so an existing
        ' column in one table does not block the other.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDPoint31bNew Add COLUMN Aadhar nvarchar (200) NULL"

        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        '-----------------------------------------------Instruction no 3351--------------------------------------------------------------

        StrSql = "alter table Form3CDPoint31d Add COLUMN Aadhar nvarchar (200) NULL"
        ' Same single-column Aadhar addition, for the 31d and 31e tables.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        StrSql = "alter table Form3CDPoint31e Add COLUMN Aadhar nvarchar (200) NULL"

        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        '-----------------------------------------------------------------------------------------------------------------------------------

        '-----------------------------------------------Instruction no 3393--------------------------------------------------------------

        StrSql = "alter table Form3CDPoint31Bc add NameOfPayee nvarchar(200) Null"

        ' NameOfPayee and DeletionChk on Form3CDPoint31Bc are added separately. Form3CDPoint31Bc
        ' also gets Aadhar further down, again in its own statement.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        '10-09-2024 

        StrSql = "alter table Form3CDPoint31Bc add DeletionChk nvarchar(200) Null"

        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        '-----------------------------------------------------------------------------------------------------------------------------------

        '-----------------------------------------------Instruction no 3369--------------------------------------------------------------

        StrSql = "alter table Form3CDLandBuildingTransfer add AssessedAmt nvarchar(100) Null"
        ' The ADD is skipped when AssessedAmt already exists. The MODIFY that follows then brings
        ' an existing column to nvarchar(100) NULL whatever its earlier type, and it runs again on
        ' every call.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "ALTER TABLE Form3CDLandBuildingTransfer modify AssessedAmt nvarchar(100) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        '-----------------------------------------------------------------------------------------------------------------------------------


        '-----------------------------------------------Instruction no 3375--------------------------------------------------------------

        StrSql = "alter table Form3CDMain add Country nvarchar (200) Null"
        ' Form3CDMain gets Country, PostOffice and AddArea as three separate statements, unlike
        ' the combined address statements used for other tables below.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "alter table Form3CDMain add PostOffice nvarchar (100) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDMain add AddArea nvarchar (200) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        '-----------------------------------------------------------------------------------------------------------------------------------

        '------------------------------------------------------ Instruction no 3276 -------------------------------------------------------------

        StrSql = "alter table Form3CDDepreciationMain add AddPutToUseLess180Day decimal(18, 0) Null,Add AddPutToUseMore180Day decimal(18, 0) Null,Add Deletionmore180day decimal(18, 0) Null,Add Deletionless180day decimal(18, 0) Null,Add OthAdjust decimal(18, 0) Null"
        ' These five columns are one statement: all are added, or none is added if any already
        ' exists. adjustmentWDVIntan is kept separate, so it does not depend on this group.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDDepreciationMain add adjustmentWDVIntan decimal(18, 0) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' DeletionChk goes into both the Form3CD and the Fin depreciation deduction tables, each
        ' in its own statement.
        StrSql = "alter table Form3CDDepreciationDeduction add DeletionChk nvarchar(10) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table FinDepreciationDeduction add DeletionChk nvarchar(10) Null"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        '-----------------------------------------------------------------------------------------------------------------------------------

        '-----------------------------------------------Instruction no 3533--------------------------------------------------------------

        StrSql = "alter table FormNo3CANew Add COLUMN CA3District nvarchar (200) NULL, Add COLUMN CA3Postoffice nvarchar (200) NULL,Add COLUMN CA3Country nvarchar (200) NULL,Add COLUMN CA3VerDistrict nvarchar (200) NULL,Add COLUMN CA3VerPostoffice nvarchar (200) NULL,Add COLUMN CA3VerCountry nvarchar (200) NULL"
        ' All six address columns per table go in one statement, so a single existing column
        ' blocks the rest. The FormNo3CBNew statement mirrors this with the CB3 prefix.
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "alter table FormNo3CBNew Add COLUMN CB3District nvarchar (200) NULL,Add COLUMN CB3Postoffice nvarchar (200) NULL,Add COLUMN CB3Country nvarchar (200) NULL,Add COLUMN CB3VerDistrict nvarchar (200) NULL,Add COLUMN CB3VerPostoffice nvarchar (200) NULL,Add COLUMN CB3VerCountry nvarchar (200) NULL"

        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' For the 40a and 21iii tables, Aadhar is added alone here. Their Country, PostOffice,
        ' AddArea and State columns come in a combined statement further down, so the two groups
        ' succeed or fail independently.
        StrSql = "alter table Form3CD40aiDetailsTaxNotDeducted Add COLUMN Aadhar nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing
        StrSql = "alter table Form3CD40aiDetailsTaxDeductedNotPaid Add COLUMN Aadhar nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CD40aiiDetailsTaxNotDeducted Add COLUMN Aadhar nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CD40aiiDetailsTaxDeductedNotPaid Add COLUMN Aadhar nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CD21iiiA Add COLUMN Aadhar nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CD21iiib Add COLUMN Aadhar nvarchar (200) NULL"

        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDDisallowance40A3_A Add COLUMN Aadhar nvarchar (200) NULL"

        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDDisallowance40A3_B Add COLUMN Aadhar nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDRelatedPartyTransaction Add COLUMN Aadhar nvarchar (200) NULL"

        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDPoint28 Add COLUMN Aadhar nvarchar (200) NULL"

        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDPoint29 Add COLUMN Aadhar nvarchar (200) NULL"

        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Form3CDPoint30 follows the same split: Aadhar here, and its three address columns
        ' (without State) in the last step.
        StrSql = "alter table Form3CDPoint30 Add COLUMN Aadhar nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDPoint31Ba Add COLUMN Aadhar nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDPoint31Bb Add COLUMN Aadhar nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' This is the third separate column added to Form3CDPoint31Bc in this method, after
        ' NameOfPayee and DeletionChk.
        StrSql = "alter table Form3CDPoint31Bc Add COLUMN Aadhar nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDPoint31Bd Add COLUMN Aadhar nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CDPoint31b Add COLUMN Aadhar nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Aadhar is combined here with the three address columns, so if any of the four already
        ' exists on Form3CDBooksMaintained, none of them is added.
        StrSql = "alter table Form3CDBooksMaintained Add COLUMN Aadhar nvarchar (200) NULL, Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Form3CDLandBuildingTransfer gets Country, PostOffice and AddArea but no State, unlike
        ' the 40a and 21iii tables that follow.
        StrSql = "alter table Form3CDLandBuildingTransfer Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' These four-column address statements all behave the same way: an existing State, for
        ' example, stops Country, PostOffice and AddArea from being added to that table too.
        StrSql = "alter table Form3CD40aiDetailsTaxNotDeducted Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL, Add COLUMN State nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CD40aiDetailsTaxDeductedNotPaid Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL ,Add COLUMN State nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CD40aiiDetailsTaxNotDeducted Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL, Add COLUMN State nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CD40aiiDetailsTaxDeductedNotPaid Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL, Add COLUMN State nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CD21iiiA Add COLUMN  Country nvarchar (200) NULL, Add COLUMN PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL, Add COLUMN State nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "alter table Form3CD21iiib Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL ,Add COLUMN State nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Aadhar is in the combined statement here, so an existing Aadhar on
        ' Form3CDAmountInadmissible40a blocks all five columns.
        StrSql = "alter table Form3CDAmountInadmissible40a Add COLUMN Aadhar nvarchar (200) NULL, Add COLUMN   Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL ,Add COLUMN State nvarchar (200) NULL"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' This is the last step. Afterwards StrSql still holds this statement's text, and
        ' cnTPITMysql remains open.
        StrSql = "alter table Form3CDPoint30 Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL "
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


    End Sub

End Class
