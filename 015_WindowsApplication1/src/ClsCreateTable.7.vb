' Creates on the MySQL connection cnTPITMysql the tables the application reads and writes. It then
' seeds or refreshes the 'DueDate' rows in Master and finally calls TaxRateTable. CreateTableMySql
' opens the connection if needed, then runs each statement in turn: StrSql (not declared in this
' method) holds the SQL, a fresh MySqlCommand executes it, and cmd is cleared before the next
' block. Most statements use IF NOT EXISTS, so the routine can run on every start. An existing
' table is left exactly as it is, so editing a column list here does not change a database that
' already has that table. Errors are skipped statement by statement by On Error Resume Next.
Imports MySql.Data.MySqlClient

Partial Public Class ClsCreateTable
    ''' <summary>
    ''' Shared and parameterless, so it is called on the class itself. Its only effects are the
    ''' schema and the Master rows written on the server, and it returns no success or failure
    ''' signal to the caller.
    ''' </summary>
    Public Shared Sub CreateTableMySql()
        ' Any statement that raises is skipped and execution continues on the next line, so one
        ' failing CREATE never stops the later ones. This covers an existing table without IF NOT
        ' EXISTS, bad SQL or a closed connection. If the Open call below fails, each later
        ' ExecuteNonQuery raises too and is skipped the same way.
        On Error Resume Next
        ' One command variable is reused by every block: each assigns a new MySqlCommand built
        ' from the current StrSql, executes it, then sets cmd to Nothing before the next block.
        Dim cmd As MySqlCommand
        ' VB evaluates the two comparisons left to right, so this reads as (State = Open) = False
        ' and is True whenever the connection is not open. For example, a Closed state gives False
        ' = False, which is True, so Open runs. An already open connection is not opened again.
        If cnTPITMysql.State = ConnectionState.Open = False Then
            cnTPITMysql.Open()
        End If
        ' Contribution80GGB holds rows per AssesseeNo and AY with no primary key, so several rows
        ' for the same assessee and year are allowed. numeric(18,0) holds whole numbers of up to
        ' 18 digits, so a fractional part of an amount does not survive storage. ContributionDate
        ' is plain text.
        StrSql = "CREATE TABLE IF NOT EXISTS Contribution80GGB(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,ContributionDate nvarchar(20) Null,CashContribution numeric(18,0) Null,OthContribution numeric(18,0) Null,Totalcontribution numeric (18,0) Null,Eligiblecontribution numeric(18,0) Null,TransactionRefr nvarchar(200) Null,IFSCCode nvarchar(200) Null,Name nvarchar(200) Null,PAN nvarchar(200) Null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Every TaxRate threshold and rate is NVARCHAR(10) text, so readers convert before
        ' arithmetic, and a value longer than ten characters does not fit. The columns come as
        ' Income/Rate pairs: three pairs each for the plain and CoOp sets, two for the Surcharge
        ' set, plus LTCGRate and FirmRate.
        StrSql = "CREATE TABLE IF NOT EXISTS TaxRate (AY NVARCHAR (10) NULL,Slab3Income NVARCHAR (10) NULL,Slab3Rate NVARCHAR (10) NULL,Slab2Income NVARCHAR (10) NULL,Slab2Rate NVARCHAR (10) NULL,Slab1Income NVARCHAR (10) NULL,Slab1Rate NVARCHAR (10) NULL,LTCGRate NVARCHAR (10) NULL,FirmRate NVARCHAR (10) NULL,CoOpSlab3Income NVARCHAR (10) NULL,CoOpSlab3Rate NVARCHAR (10) NULL,CoOpSlab2Income NVARCHAR (10) NULL,CoOpSlab2Rate NVARCHAR (10) NULL,CoOpSlab1Income NVARCHAR (10) NULL,CoOpSlab1Rate NVARCHAR (10) NULL,SurchargeSlab2Income NVARCHAR (10) NULL,SurchargeSlab2Rate NVARCHAR (10) NULL,SurchargeSlab1Income NVARCHAR (10) NULL,SurchargeSlab1Rate NVARCHAR (10) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' UserManagement declares no key, so the schema itself does not stop two rows with the
        ' same UserName; any uniqueness has to be checked by the code that inserts.
        StrSql = "CREATE TABLE IF NOT EXISTS UserManagement(UserName nvarchar(200) NULL,Password nvarchar(50) NULL,UserLevel nvarchar(200) NULL,UserStatus nvarchar(50) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' One row per UserLevel and ModuleName with a Permission of up to ten characters. MySQL
        ' requires an AUTO_INCREMENT column to be part of a key, hence PRIMARY KEY (RowID). The
        ' table-level utf8mb4 charset overrides the server default for its text columns.
        StrSql = "CREATE TABLE IF NOT EXISTS UserPermission (RowID BIGINT NOT NULL AUTO_INCREMENT, UserLevel VARCHAR(50), ModuleName VARCHAR(100),Permission VARCHAR(10),PRIMARY KEY (RowID)) DEFAULT CHARSET=utf8mb4"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' One row per user-to-group link; with no key, the same UserName may appear in several
        ' groups or repeat in the same one.
        StrSql = "CREATE TABLE IF NOT EXISTS UserGroup(UserName nvarchar(50) NULL,GroupName nvarchar(100) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' UpdateDate is nvarchar(100) text, so ordering by this column sorts strings, not dates.
        ' AssesseeNo is the only NOT NULL column.
        StrSql = "CREATE TABLE IF NOT EXISTS UpdateReturnStatus(AssesseeNo bigint Not NULL,CheckSatus nvarchar(50) NULL,Name nvarchar(500) NULL,PAN nvarchar(50) NULL,PWD nvarchar(50) NULL,UpdateDate nvarchar(100) NULL,GroupName nvarchar(100) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' One row of whole-number figures per AssesseeNo and FY. Every item column appears twice,
        ' once plain and once with a trailing 1 (PatCont and PatCont1, for example), giving two
        ' parallel sets of the same items in a row. A new item therefore means two columns.
        StrSql = "CREATE TABLE IF NOT EXISTS FinStatementLLPBS(AssesseeNo bigint Not NULL,FY nvarchar(20) NULL,PatCont numeric(18,0) NULL,PatAcc numeric(18,0) NULL,ResAndSur numeric(18,0) NULL,LTborrow numeric(18,0) NULL,DefTaxLib numeric(18,0) NULL,OthLTlib numeric(18,0) NULL,LTProvision numeric(18,0) NULL,STborrow numeric(18,0) NULL,TradePay numeric(18,0) NULL,OtherCurLib numeric(18,0) NULL,STProvision numeric(18,0) NULL,PropPlantEquip numeric(18,0) NULL,IntanAsset numeric(18,0) NULL,Capitalwork numeric(18,0) NULL,IntTanDevlop numeric(18,0) NULL,NonCurInvest numeric(18,0) NULL,DepTaxAsset numeric(18,0) NULL,LTLoanAdv numeric(18,0) NULL,OthNoncurAsset numeric(18,0) NULL,CurInvet numeric(18,0) NULL,Inventories numeric(18,0) NULL,Traderecive numeric(18,0) NULL,CashBankBal numeric(18,0) NULL,STLoanAdv numeric(18,0) NULL,OthCurAsset numeric(18,0) NULL,PatCont1 numeric(18,0) NULL,PatAcc1 numeric(18,0) NULL,ResAndSur1 numeric(18,0) NULL,LTborrow1 numeric(18,0) NULL,DefTaxLib1 numeric(18,0) NULL,OthLTlib1 numeric(18,0) NULL,LTProvision1 numeric(18,0) NULL,STborrow1 numeric(18,0) NULL,TradePay1 numeric(18,0) NULL,OtherCurLib1 numeric(18,0) NULL,STProvision1 numeric(18,0) NULL,PropPlantEquip1 numeric(18,0) NULL,IntanAsset1 numeric(18,0) NULL,Capitalwork1 numeric(18,0) NULL,IntTanDevlop1 numeric(18,0) NULL,NonCurInvest1 numeric(18,0) NULL,DepTaxAsset1 numeric(18,0) NULL,LTLoanAdv1 numeric(18,0) NULL,OthNoncurAsset1 numeric(18,0) NULL,CurInvet1 numeric(18,0) NULL,Inventories1 numeric(18,0) NULL,Traderecive1 numeric(18,0) NULL,CashBankBal1 numeric(18,0) NULL,STLoanAdv1 numeric(18,0) NULL,OthCurAsset1 numeric(18,0) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Follows the same doubled pattern with 15 items and their 1-suffixed copies. Its column
        ' list is identical to FinStatementNCEPL created below.
        StrSql = "CREATE TABLE IF NOT EXISTS FinStatementLLPPL(AssesseeNo bigint Not NULL,FY nvarchar(20) NULL,RevenueOpp numeric(18,0) NULL,OthIncome numeric(18,0) NULL,CostGold numeric(18,0) NULL,EmpExp numeric(18,0) NULL,FinCost numeric(18,0) NULL,Depreciation numeric(18,0) NULL,OthExp numeric(18,0) NULL,ExcepItems numeric(18,0) NULL,ExtraItems numeric(18,0) NULL,PartnerRenum numeric(18,0) NULL,CurTax numeric(18,0) NULL,ExShortProv numeric(18,0) NULL,DefTax numeric(18,0) NULL,PLDisc numeric(18,0) NULL,TaxExpn numeric(18,0) NULL,RevenueOpp1 numeric(18,0) NULL,OthIncome1 numeric(18,0) NULL,CostGold1 numeric(18,0) NULL,EmpExp1 numeric(18,0) NULL,FinCost1 numeric(18,0) NULL,Depreciation1 numeric(18,0) NULL,OthExp1 numeric(18,0) NULL,ExcepItems1 numeric(18,0) NULL,ExtraItems1 numeric(18,0) NULL,PartnerRenum1 numeric(18,0) NULL,CurTax1 numeric(18,0) NULL,ExShortProv1 numeric(18,0) NULL,DefTax1 numeric(18,0) NULL,PLDisc1 numeric(18,0) NULL,TaxExpn1 numeric(18,0) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Same layout as FinStatementLLPBS except that the single OwnCapAcc column (and
        ' OwnCapAcc1) takes the place of PatCont and PatAcc (and their copies).
        StrSql = "CREATE TABLE IF NOT EXISTS FinStatementNCEBS(AssesseeNo bigint Not NULL,FY nvarchar(20) NULL,OwnCapAcc numeric(18,0) NULL,ResAndSur numeric(18,0) NULL,LTborrow numeric(18,0) NULL,DefTaxLib numeric(18,0) NULL,OthLTlib numeric(18,0) NULL,LTProvision numeric(18,0) NULL,STborrow numeric(18,0) NULL,TradePay numeric(18,0) NULL,OtherCurLib numeric(18,0) NULL,STProvision numeric(18,0) NULL,PropPlantEquip numeric(18,0) NULL,IntanAsset numeric(18,0) NULL,Capitalwork numeric(18,0) NULL,IntTanDevlop numeric(18,0) NULL,NonCurInvest numeric(18,0) NULL,DepTaxAsset numeric(18,0) NULL,LTLoanAdv numeric(18,0) NULL,OthNoncurAsset numeric(18,0) NULL,CurInvet numeric(18,0) NULL,Inventories numeric(18,0) NULL,Traderecive numeric(18,0) NULL,CashBankBal numeric(18,0) NULL,STLoanAdv numeric(18,0) NULL,OthCurAsset numeric(18,0) NULL,OwnCapAcc1 numeric(18,0) NULL,ResAndSur1 numeric(18,0) NULL,LTborrow1 numeric(18,0) NULL,DefTaxLib1 numeric(18,0) NULL,OthLTlib1 numeric(18,0) NULL,LTProvision1 numeric(18,0) NULL,STborrow1 numeric(18,0) NULL,TradePay1 numeric(18,0) NULL,OtherCurLib1 numeric(18,0) NULL,STProvision1 numeric(18,0) NULL,PropPlantEquip1 numeric(18,0) NULL,IntanAsset1 numeric(18,0) NULL,Capitalwork1 numeric(18,0) NULL,IntTanDevlop1 numeric(18,0) NULL,NonCurInvest1 numeric(18,0) NULL,DepTaxAsset1 numeric(18,0) NULL,LTLoanAdv1 numeric(18,0) NULL,OthNoncurAsset1 numeric(18,0) NULL,CurInvet1 numeric(18,0) NULL,Inventories1 numeric(18,0) NULL,Traderecive1 numeric(18,0) NULL,CashBankBal1 numeric(18,0) NULL,STLoanAdv1 numeric(18,0) NULL,OthCurAsset1 numeric(18,0) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Column for column the same as FinStatementLLPPL; the two are separate tables, so their
        ' rows are stored and queried apart.
        StrSql = "CREATE TABLE IF NOT EXISTS FinStatementNCEPL(AssesseeNo bigint Not NULL,FY nvarchar(20) NULL,RevenueOpp numeric(18,0) NULL,OthIncome numeric(18,0) NULL,CostGold numeric(18,0) NULL,EmpExp numeric(18,0) NULL,FinCost numeric(18,0) NULL,Depreciation numeric(18,0) NULL,OthExp numeric(18,0) NULL,ExcepItems numeric(18,0) NULL,ExtraItems numeric(18,0) NULL,PartnerRenum numeric(18,0) NULL,CurTax numeric(18,0) NULL,ExShortProv numeric(18,0) NULL,DefTax numeric(18,0) NULL,PLDisc numeric(18,0) NULL,TaxExpn numeric(18,0) NULL,RevenueOpp1 numeric(18,0) NULL,OthIncome1 numeric(18,0) NULL,CostGold1 numeric(18,0) NULL,EmpExp1 numeric(18,0) NULL,FinCost1 numeric(18,0) NULL,Depreciation1 numeric(18,0) NULL,OthExp1 numeric(18,0) NULL,ExcepItems1 numeric(18,0) NULL,ExtraItems1 numeric(18,0) NULL,PartnerRenum1 numeric(18,0) NULL,CurTax1 numeric(18,0) NULL,ExShortProv1 numeric(18,0) NULL,DefTax1 numeric(18,0) NULL,PLDisc1 numeric(18,0) NULL,TaxExpn1 numeric(18,0) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Names here are backtick-quoted, which lets a type follow a name with no space, as in
        ' `InstallmentNo`nvarchar. ChallanAmt is text, unlike the numeric amount columns
        ' elsewhere, so totals need conversion. SrNo is NOT NULL but neither a key nor
        ' AUTO_INCREMENT, so the writer must supply it and repeats are not rejected.
        StrSql = "CREATE TABLE IF NOT EXISTS `DITPaidchallanRegistered` (`SrNo` BIGINT Not NULL,`AY` nvarchar(10) NULL,`AssesseeName` nvarchar(100) NULL,`PANNo`  nvarchar(50) NULL,`PaymentType` nvarchar(50) NULL,`InstallmentNo`nvarchar(50) NULL,`ChallanAmt` nvarchar(100) NULL,`DateOfPayment` nvarchar(20) NULL,`BankName` NVARCHAR (100) NULL,`BRRCode` NVARCHAR (50) NULL,`ChallanSrNo` NVARCHAR (100) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Every figure in HRACalculation2025, including the salary parts and EligibleHRA, is
        ' nvarchar text of 20 or 50 characters, so callers convert values before comparing or
        ' adding them.
        StrSql = "CREATE TABLE IF NOT EXISTS `HRACalculation2025`(`AssesseeNo` bigint Not NULL,`AY` nvarchar(10) NULL,`HRAWorkPlace` nvarchar(20) NULL,`ActualHRA` nvarchar(50) NULL,`ActualRent` nvarchar(20) NULL,`Salary17` nvarchar(20) NULL,`BasicSalaly` nvarchar(20) NULL, `DearnessAllowance` nvarchar(20) NULL,`Salary10` nvarchar(20) NULL,`Salary4050` nvarchar(20) NULL,`EligibleHRA` nvarchar(20) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' Loan details per assessee and AY. LoanSanctionDate is nvarchar(15) and the loan amounts
        ' are nvarchar(20), so the database treats all of them as free text.
        StrSql = "CREATE TABLE IF NOT EXISTS `Deduction80EDetails`(`AssesseeNo` bigint Not NULL,`AY` nvarchar(10) NULL,`Section` nvarchar(200) NULL,`PropertyStampValue` nvarchar(100) NULL,`LoanTakenFrom` nvarchar(50) NULL,`BankName` nvarchar(100) NULL,`LoanACNo` nvarchar(50) NULL,`LoanSanctionDate` nvarchar(15) NULL,`LoanTotAmt` nvarchar(20) NULL,`LoanOutSandingAmt` nvarchar(20) NULL,`LoanIntAmt` nvarchar(20) NULL,`VehicleRegNo` nvarchar(150) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' TaxCalender keeps Month and Date as text. SrNo is NOT NULL but not generated, so its
        ' order is whatever the inserting code writes.
        StrSql = "CREATE TABLE IF NOT EXISTS `TaxCalender`(`SrNo` BIGINT Not NULL,`AY` nvarchar(10) NULL,`Month` nvarchar(100) NULL,`Date`  nvarchar(100) NULL,`Description` nvarchar(500) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Unlike the IF NOT EXISTS blocks, this CREATE has no existence check. The first run
        ' creates duedateremindermain, and on each later run MySQL reports that the table exists
        ' and On Error Resume Next skips the error. The VB multi-line string carries its line
        ' breaks into the SQL, where MySQL treats them as whitespace. NotificationId is the
        ' AUTO_INCREMENT primary key, and the two tinyint flags default to 0.
        StrSql = "CREATE TABLE `duedateremindermain` (
  `NotificationId` int(11) NOT NULL AUTO_INCREMENT,
  `Category` varchar(50) DEFAULT NULL,
  `CheckAlertOnSoftwareOpen` tinyint(2) DEFAULT '0',
  `ShowNotificationInMsgBox` tinyint(2) DEFAULT '0',
  PRIMARY KEY (`NotificationId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Also created without IF NOT EXISTS, so reruns depend on the same skipped error.
        ' NotificationId and ClientId are required ints that point to other rows only by value. No
        ' FOREIGN KEY is declared, so deleting a row from duedateremindermain leaves its details
        ' in place. DueDate is an int while ReminderDate is a real datetime, and the flag columns
        ' default to 0 when an insert omits them.
        StrSql = "CREATE TABLE `duedatereminderdetails` (
  `ReminderId` int(11) NOT NULL AUTO_INCREMENT,
  `NotificationId` int(11) NOT NULL,
  `ClientId` int(11) NOT NULL,
  `IsEnable` tinyint(2) DEFAULT '0',
  `Title` varchar(255) DEFAULT NULL,
  `Category` varchar(255) DEFAULT NULL,
  `Description` varchar(255) DEFAULT NULL,
  `AYFY` varchar(50) DEFAULT NULL,
  `ReturnFrequency` varchar(50) DEFAULT NULL,
  `ReturnPeriod` varchar(50) DEFAULT NULL,
  `DueMonth` varchar(50) DEFAULT NULL,
  `DueDate` int(11) DEFAULT NULL,
  `Message` text,
  `ReminderStartBeforeNoOfDays` int(11) DEFAULT NULL,
  `ReminderDate` datetime DEFAULT NULL,
`ShowNotificationInMsgBox` tinyint(2) DEFAULT '0',
`ShowNotificationAlert` tinyint(2) DEFAULT '0',
  PRIMARY KEY (`ReminderId`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8;
"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' The third reminder table, again without an existence check. Each row has an
        ' AUTO_INCREMENT Id and a required ReminderId that, as above, is not enforced against
        ' duedatereminderdetails. LogDate is a real datetime.
        StrSql = "CREATE TABLE `duedatereminderlog` (
  `Id` int(11) NOT NULL AUTO_INCREMENT,
  `ReminderId` int(11) NOT NULL,
  `Category` varchar(50) DEFAULT NULL,
  `LogDate` datetime DEFAULT NULL,
  `ClientId` int(11) DEFAULT NULL,
  `Message` text,
  PRIMARY KEY (`Id`)
) ENGINE=InnoDB DEFAULT CHARSET=utf8;"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' FilledOn and ReceiptDate are NVARCHAR(10), long enough for ten-character date texts like
        ' those written to Master below. WithinDueDate, Audited and AssesseeLock are text rather
        ' than boolean columns.
        StrSql = "CREATE TABLE IF NOT EXISTS `ReturnInfo25` (`AssesseeNo` BIGINT Not NULL,`AY` nvarchar(10) NULL,`FilledOn` nvarchar(10) NULL,`ITR`  nvarchar(10) NULL,`Type` nvarchar(50) NULL,`AckNo`nvarchar(50) NULL,`status` nvarchar(100) NULL,`ReceiptNo` nvarchar(20) NULL,`ReceiptDate` NVARCHAR (10) NULL,`AssesseeLock` NVARCHAR (50) NULL,`WithinDueDate` NVARCHAR (10) NULL,`Audited` NVARCHAR (10) NULL,`RetFileSec` nvarchar(100) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Only the table and AssesseeNo are backtick-quoted here. Quoting is optional for names
        ' that are not reserved words, so the mixed style does not change the result.
        ' OS_ExmptUS10Income is the single numeric column.
        StrSql = "CREATE TABLE IF NOT EXISTS `OS_ExemptUS10`(`AssesseeNo` bigint Not NULL,AY nvarchar(10) NULL,OS_ExmptUS10Nature nvarchar(200) NULL,OS_ExmptUS10Oth nvarchar(200) NULL,OS_ExmptUS10Income numeric(18,0) NULL,OS_ExmptUS10AckNo nvarchar(200) NULL,OS_ExmptUS10FormFiled nvarchar(200) NULL,OS_ExmptUS10FormFiledDate nvarchar(200) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' One amount, OSExmptIncomeDTAA, is numeric(18,0). The country name and code, article,
        ' income head and TRC answer are all text.
        StrSql = "CREATE TABLE IF NOT EXISTS `OS_ExemptDTAA`(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,OSExmptIncomeDTAA numeric(18,0) null,ExmptDTAAIncType nvarchar(200) NULL,OS_ExmptDTAACountryName nvarchar(200) NULL,OS_ExmptDTAACountryCode nvarchar(200) NULL,OS_ExmptDTAAArticle nvarchar(200) NULL,ExmptDTAAIncomeHead nvarchar(200) NULL,ExmptDTAATRCobtained nvarchar(50) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' No key, so several Details80U rows per assessee and AY are possible. The filing date and
        ' acknowledgement number are text.
        StrSql = "CREATE TABLE IF NOT EXISTS Details80U(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,DisableNature nvarchar(200) Null,FrmFilingDate nvarchar(200) Null,frmAckNo nvarchar(200) Null,UDIDNo nvarchar(200) Null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The SQL is split into two literals joined with &. The first ends in "AY " with a
        ' trailing space, so the join yields "AY NVARCHAR" and not "AYNVARCHAR", which would name
        ' a different column and leave it without a type. Any change to the split point must keep
        ' that space.
        StrSql = "CREATE TABLE IF NOT EXISTS Form10IEADetls ( RowId bigint NOT NULL AUTO_INCREMENT, AssesseeNo BIGINT NULL, AY " &
            "NVARCHAR (10) NULL, Form10IEAAckDate NVARCHAR (50) NULL, Form10IEAAckno NVARCHAR (50) NULL,OutnewtaxRegime115BAC NVARCHAR (50) NULL,PRIMARY KEY (`RowId`));"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Same shape as Form10IEADetls, with the 10IFA and 115BAE column names, and the same
        ' trailing space before the join.
        StrSql = "CREATE TABLE IF NOT EXISTS Form10IFADetls ( RowId bigint NOT NULL AUTO_INCREMENT, AssesseeNo BIGINT NULL, AY " &
            "NVARCHAR (10) NULL, Form10IFAAckDate NVARCHAR (50) NULL, Form10IFAAckno NVARCHAR (50) NULL,OptednewtaxRegime115BAE NVARCHAR (50) NULL,PRIMARY KEY (`RowId`));"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' One row of whole-number amounts per assessee and AY. SpecifyDate115TD is the only text
        ' column besides AY.
        StrSql = "CREATE TABLE IF NOT EXISTS Schedule115TD(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,AggregateFMV numeric(18,0) NULL,LessTotLiable numeric(18,0) NULL,AssetsNetValue numeric(18,0) NULL,FMVSec10 numeric(18,0) NULL,FMV12AB numeric(18,0) NULL,FMV115TD numeric(18,0) NULL,FMVTot numeric(18,0) NULL,AssestLiable numeric(18,0) NULL,AccretedIncome numeric(18,0) NULL,AdditionalIncome numeric(18,0) NULL,Interest115TE numeric(18,0) NULL,SpecifyDate115TD nvarchar(200) NULL,AdditionalTAXandINT numeric(18,0) NULL,PaidTAXandINT numeric(18,0) NULL,NetPayable numeric(18,0) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Payment rows that relate to Schedule115TD only through matching AssesseeNo and AY
        ' values. paidAmount is the single numeric column, and DateofDeposit is text.
        StrSql = "CREATE TABLE IF NOT EXISTS Schedule115TDPaymentDetails(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,BSRCode nvarchar(200) NULL,BankName nvarchar(200) NULL,DateofDeposit nvarchar(200) NULL,ChallanSrNo nvarchar(200) NULL,paidAmount numeric(18,0) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' All descriptive fields in Details80LA are text of up to 100 characters, and DeductionAmt
        ' is the only whole-number column.
        StrSql = "CREATE TABLE IF NOT EXISTS Details80LA(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,Typeofentity nvarchar(100) Null,TypeofIncome nvarchar(100) Null,AuthoReigistration nvarchar(100) Null,DateofRegist nvarchar(100) Null,RegistrationNo nvarchar(100) Null,FirstAY nvarchar(100) Null,DeductionAmt numeric (18,0) Null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Same pattern as Details80LA with fewer fields: DeductionAmt is numeric and
        ' DateIncorporation is text.
        StrSql = "CREATE TABLE IF NOT EXISTS Details80IAC(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,DateIncorporation nvarchar(100) Null,NatureofBuss nvarchar(100) Null,CertificateNo nvarchar(100) Null,FirstAY nvarchar(100) Null,DeductionAmt numeric (18,0) Null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Dependant identifiers, the filing date and the acknowledgement number are all text of up
        ' to 100 characters. There is no amount column.
        StrSql = "CREATE TABLE IF NOT EXISTS Details80DD(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,DisableNature nvarchar(100) Null,DependType nvarchar(100) Null,DependPAN nvarchar(100) Null,DependAadhaar nvarchar(100) Null,FrmFilingDate nvarchar(100) Null,frmAckNo nvarchar(100) Null,UDIDNo nvarchar(100) Null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' Matches Contribution80GGB column for column except that the trailing Name and PAN
        ' columns are absent.
        StrSql = "CREATE TABLE IF NOT EXISTS Contribution80GGC(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,ContributionDate nvarchar(20) Null,CashContribution numeric(18,0) Null,OthContribution numeric(18,0) Null,Totalcontribution numeric (18,0) Null,Eligiblecontribution numeric(18,0) Null,TransactionRefr nvarchar(200) Null,IFSCCode nvarchar(200) Null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' PartB3Ia to PartB3Id are text and the rest are whole-number amounts. The database
        ' computes none of them, so totalPartB33x, totalPartB34vi and SumPartB36 hold whatever the
        ' writing code stores.
        StrSql = "CREATE TABLE IF NOT EXISTS AOPTrustSchPartB3(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,PartB3Ia nvarchar(20) Null,PartB3Ib nvarchar(20) NULL,PartB3Ic nvarchar(20) NULL,PartB3Id nvarchar(20) NULL,PartB31 numeric(18,0) Null,PartB32 numeric(18,0) Null,PartB33i numeric (18,0) Null,PartB33ii numeric(18,0) Null,PartB33iii numeric(18,0) Null,PartB33iv numeric(18,0) Null,PartB33v numeric(18,0) Null,PartB33vi numeric(18,0) Null,PartB33vii numeric(18,0) Null,PartB33viii numeric(18,0) Null,PartB33ix numeric(18,0) Null,totalPartB33x numeric(18,0) Null,PartB34i numeric(18,0) Null,PartB34ii numeric(18,0) Null,PartB34iii numeric(18,0) Null,PartB34iv numeric(18,0) Null,PartB34v numeric(18,0) Null,totalPartB34vi numeric(18,0) Null,PartB35 numeric(18,0) Null,SumPartB36 numeric(18,0) Null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' Schedule115BBI has neither AssesseeNo nor AY, unlike the tables around it, so its own
        ' columns cannot tie a row to an assessee or year.
        StrSql = "CREATE TABLE IF NOT EXISTS Schedule115BBI(DeemedincomeExpl4 numeric(18,0) Null,Deemedincome111B numeric(18,0) Null,IncomeDeemedTwentyFirst numeric(18,0) Null,IncomeNotExmpt numeric(18,0) Null,IncomeNotExld111c numeric(18,0) Null,IncomeAccumulated numeric(18,0) Null,TotalIncome numeric(18,0) Null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Uses generic numbered columns. col7 is the only numeric one, col15 is varchar(20) and
        ' the rest are nvarchar(200). AY is NOT NULL here and nvarchar(50). MySQL column names are
        ' case-insensitive, so Col1 beside col2 has no effect.
        StrSql = "create table IF NOT EXISTS AISReport( AssesseeNo bigint NOT NULL,AY nvarchar(50) NOT NULL,HeadName nvarchar(50) NULL,Col1 nvarchar(200) NULL,col2 nvarchar(200) NULL,col3 nvarchar(200) NULL,col4 nvarchar(200) NULL,col5 nvarchar(200) NULL,col6 nvarchar(200) NULL,col7 numeric(18,0) NULL,col8 nvarchar(200) NULL,col9 nvarchar(200) NULL,col10 nvarchar(200) NULL,col11 nvarchar(200) NULL,col12 nvarchar(200) NULL,col13 nvarchar(200) NULL,col14  nvarchar(200) NULL,col15 varchar(20) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' A text-only table per assessee and AY: DepYear, RevRet and UpdRet are nvarchar(20).
        StrSql = "create table IF NOT EXISTS ITRUDep( AssesseeNo bigint Not NULL,AY nvarchar (10) NULL,DepYear nvarchar (20) Null,RevRet nvarchar (20) NULL,UpdRet nvarchar (20) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' UdinDetails carries no AssesseeNo or AY, only an AUTO_INCREMENT RowID primary key and
        ' eleven text columns, col1 to col11.
        StrSql = "create table IF NOT EXISTS  UdinDetails (RowID bigint Not Null AUTO_INCREMENT, col1 nvarchar (200) Null, col2 nvarchar (200) NULL, col3 nvarchar (200) NULL, col4 nvarchar (200) NULL , col5  nvarchar (200) NULL , col6  nvarchar (200) NULL, col7   nvarchar (200) NULL, col8 nvarchar (200) NULL,col9 nvarchar (200) NULL, col10 nvarchar (200) NULL,col11 nvarchar (200) NULL ,PRIMARY KEY (`RowID`))"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The key clause names `RowId` while the column is declared RowID. MySQL column names are
        ' case-insensitive, so both refer to the same column. Amount and Balance are whole
        ' numbers, and Balance is stored, not computed.
        StrSql = "create table IF NOT EXISTS FinTrans ( RowID  bigint Not Null AUTO_INCREMENT, AssesseeNo  bigint Not Null, ReceiptNo nvarchar (100) NULL, BDate nvarchar (50) NULL, Amount  numeric(18,0) Null, Balance  numeric(18,0) Null, Remark nvarchar (200) NULL,PRIMARY KEY (`RowId`))"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' AY is NOT NULL here, unlike most tables, so every row must supply both AssesseeNo and
        ' AY. FileDate is text of ten characters.
        StrSql = "create table IF NOT EXISTS  File154( FileDesc nvarchar(200) NULL, FileDate  nvarchar(10) NULL, FileName  nvarchar(200) NULL, AssesseeNo  bigint Not NULL, AY  nvarchar(20) Not NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Same RowId key pattern as the Form10 tables. PreAYYN and PreAY are text.
        StrSql = "create table IF NOT EXISTS Form80IFile(RowId bigint NOT NULL AUTO_INCREMENT, AssesseeNo  BIGINT NULL, AY  NVARCHAR (10) NULL,  AckDate  NVARCHAR (50) NULL, Ackno NVARCHAR (50) NULL,PreAYYN NVARCHAR (100) NULL, PreAY  NVARCHAR (50) NULL,PRIMARY KEY (`RowId`));"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' One row per description and amount pair, so a statement is stored as many rows instead
        ' of fixed columns, and adding a line item needs no schema change.
        StrSql = "create table IF NOT EXISTS FinITR7BS( AssesseeNo bigint  Not NULL, AY nvarchar (10) NULL, BSDesc nvarchar (200) null, BSAmount numeric (18,0) null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The amounts are whole numbers. AppliedYear and the two reason columns are text, and
        ' BalanceAmount is stored, not derived by the database.
        StrSql = "create table IF NOT EXISTS ScheduleD( AssesseeNo bigint  Not NULL, AY nvarchar (10) NULL, AppliedYear nvarchar (200) null, AmountAppliedPY numeric (18,0) null, DeemedApplicationReason nvarchar (200) null, AmountToBeApplied numeric (18,0) null, AmountAppliedCurrAY numeric (18,0) null, ReasonDesc nvarchar (200) null, AmountNotAppliedCurrAY numeric (18,0) null, BalanceAmount numeric (18,0) null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' AssesseeNo is nullable here, unlike most tables. Income and tax figures are whole
        ' numbers, while AssName and the verification fields are varchar, and the columns from
        ' Upto12 to PreFiledRet are nvarchar(50) text.
        StrSql = "create table IF NOT EXISTS ITRU(AssesseeNo bigint NULL,AY nvarchar(50) NULL,AssName varchar(500) NULL,PAN nvarchar(20) NULL,AdhaarNo nvarchar(20) NULL,AadharId nvarchar(100) NULL,Wfield nvarchar(500) NULL,Ackno nvarchar(100) NULL,OriginalDate nvarchar(100) NULL,secthprov nvarchar(200) NULL,Itr nvarchar(200) NULL,Taxcre nvarchar(200) NULL,Revretu nvarchar(200) NULL,Updretu nvarchar(200) NULL,Incsal numeric(18, 0) NULL,Inchp numeric(18, 0) NULL,IncBp numeric(18, 0) NULL,Inccg numeric(18, 0) NULL,Incothe numeric(18, 0) NULL,TotaddInc numeric(18, 0) NULL,Totinc numeric(18, 0) NULL,TotBTI numeric(18, 0) NULL,Amtpay numeric(18, 0) NULL, Amtref numeric(18, 0) NULL,Amtvalidret numeric(18, 0) NULL,Refuclaime numeric(18, 0) NULL,Totrefissue numeric(18, 0) NULL,Retofinc numeric(18, 0) NULL,Regasstax numeric(18, 0) NULL,Refuissue numeric(18, 0) NULL,Refunotissue numeric(18, 0) NULL,Addinc numeric(18, 0) NULL,Netmt numeric(18, 0) NULL,Taxpaid numeric(18, 0) NULL,Taxdue numeric(18, 0) NULL,Relief89 numeric(18, 0) NULL,Namever varchar(200) NULL,Verperpan varchar(100) NULL,Capacity varchar(100) NULL,Place varchar(100) NULL,FatherName varchar(200) NULL,Upto12 nvarchar(50) NULL,Between12to24 nvarchar(50) NULL,Retpreviously nvarchar(50) NULL,IncnotRep nvarchar(50) NULL,wrongHeadInc nvarchar(50) NULL,Reducarfwd nvarchar(50) NULL,ReduunabsDepr nvarchar(50) NULL,RedTaxcredit nvarchar(50) NULL,wrongRateTax nvarchar(50) NULL,OtherRate nvarchar(50) NULL,PreFiledRet nvarchar(50) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' ScheduleJ_A1 and ScheduleJ_A2 share OpeningBlc, AppliedPY, FinacialYr, ClosingBlc and
        ' both Investment_11_5 columns. This one adds CorpusDonation, ReceivedCorpus and
        ' AmtDepositedBack, and ClosingBlc is stored as written.
        StrSql = "CREATE TABLE IF NOT EXISTS ScheduleJ_A1(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,CorpusDonation nvarchar(200) null,OpeningBlc numeric(18,0) null,ReceivedCorpus numeric(18,0) null,AppliedPY numeric(18,0) null,AmtDepositedBack numeric(18,0) null,FinacialYr nvarchar(200) null,ClosingBlc numeric(18,0) null,Investment_11_5 numeric(18,0) null,Investment_11_5_Other numeric(18,0) null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The loan counterpart of ScheduleJ_A1: LoanBorrow and Repayment take the place of the
        ' corpus columns, and the other columns keep the same names and types.
        StrSql = "CREATE TABLE IF NOT EXISTS ScheduleJ_A2(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,OpeningBlc numeric(18,0) null,LoanBorrow numeric(18,0) null,AppliedPY numeric(18,0) null,Repayment numeric(18,0) null,FinacialYr nvarchar(200) null,ClosingBlc numeric(18,0) null,Investment_11_5 numeric(18,0) null,Investment_11_5_Other numeric(18,0) null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' PAN and PinCode are capped at ten characters. The three donation amounts and
        ' DonationEligible are whole numbers, stored rather than derived.
        StrSql = "CREATE TABLE IF NOT EXISTS Schedule80RA(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,strDonation nvarchar(200) NULL,DonationFor nvarchar(200) NULL, CashDonation numeric(18, 0) NULL,DonationAmt numeric(18, 0) NULL,DonationTotal numeric(18, 0) NULL,DonationEligible numeric(18, 0) NULL,PAN nvarchar(10) NULL,Address1 nvarchar(200) NULL,City nvarchar(100) NULL,State nvarchar(100) NULL,PinCode nvarchar(10) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' AssesseeNo is nvarchar(50) text here, while most tables use bigint, so matching rows
        ' against those tables compares text with numbers and MySQL converts types to do it.
        StrSql = "create table IF NOT EXISTS ITRUTaxDetails(AssesseeNo nvarchar(50) NULL,AY varchar(50) NULL,PaymentType varchar(200) NULL,Bsrcode nvarchar(50) NULL,Paymdate nvarchar(50) NULL,Challanno nvarchar(50) NULL,Amt numeric(18, 0) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' One row per donation entry for an assessee and AY. DonationAmt is the only numeric
        ' column, and DateIssuance is text.
        StrSql = "create table IF NOT EXISTS Form10BD(AssesseeNo bigint not null,AY nvarchar (10) null,preAck nvarchar(200) null,IDCode nvarchar(200) null,UINumber nvarchar(200) null,SectionCode nvarchar(200) null,URN nvarchar(200) null,DateIssuance nvarchar(50) null,DonerName nvarchar(200) null,DonerAdd nvarchar(500) null,DonationType nvarchar(200) null,ModeOfReceipt nvarchar(200) null,DonationAmt numeric(18,0) null,RevisedType nvarchar(200) null,ReturnType nvarchar(200) null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Each row pairs a Nature text of up to 500 characters with one whole-number clauseamt.
        StrSql = "create table IF NOT EXISTS ClauseivSeventhProviso(AssesseeNo bigint not null,AY nvarchar(10) null,Nature nvarchar(500) null,clauseamt numeric(18,0) null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' One row per income item, with IncAmount numeric and IncDate text of 20 characters.
        StrSql = "CREATE TABLE IF NOT EXISTS Retirementbenefit89A(AssesseeNo bigint not null,AY nvarchar(10) null,IncDesc nvarchar(100) null,IncAmount numeric(18,0) null,IncDate nvarchar(20) null)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Records a work description and a date as text per assessee and AY; there is no key, so
        ' repeats are kept.
        StrSql = "CREATE TABLE IF NOT EXISTS WorkDoneOn(AssesseeNo bigint not NULL,AY nvarchar(10) NULL,WorkDesc nvarchar(100) NULL,WorkDate nvarchar(100) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' RegistrationDetails has no assessee columns. BlockLicense and IsMultiuser are tinyint(3)
        ' flags, and the remaining fields are text of up to 200 characters.
        StrSql = "CREATE TABLE IF NOT EXISTS RegistrationDetails(UserID nvarchar(200) NULL,Location nvarchar(200) NULL,TPCRN nvarchar(200) NULL,Password nvarchar(200) NULL,LicenseComputerName nvarchar(200) NULL,SiteKeyComputerName nvarchar(200) NULL,SiteKey nvarchar(200) NULL,LicenseKey nvarchar(200) NULL,BlockLicense tinyint(3) NULL,IsMultiuser tinyint(3) NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' ID is the AUTO_INCREMENT primary key. Col1 to Col3 are Decimal(18,0), each followed by
        ' an nvarchar(50) Und column, and Description and Encloser are longtext with no practical
        ' length limit.
        StrSql = "CREATE TABLE IF NOT EXISTS ReportTable2022(ID bigint NOT NULL AUTO_INCREMENT,Sec smallint(6) NULL,Description longText NULL,Encloser longText NULL,Col1 Decimal(18, 0) NULL,Und1 nvarchar(50) NULL,Col2 Decimal(18, 0) NULL,Und2 nvarchar(50) NULL,Col3 Decimal(18, 0) NULL,Und3 nvarchar(50) NULL,DescUnd nvarchar(50) NULL,AssesseeNo bigint NULL,AY nvarchar(10) NULL, PRIMARY KEY (`ID`));"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Three literals are joined with &. Each break falls right after a comma, so no space is
        ' needed at the joins.
        StrSql = "CREATE TABLE IF NOT EXISTS OS_SPI ( AssesseeNo BIGINT NULL,AY NVARCHAR (10) NULL, OSIncome decimal(18,0) NULL," &
            "IncType NVARCHAR (100) NULL,TotTax decimal(18,0) NULL, OS_CountryName NVARCHAR (100) NULL, OS_CountryCode NVARCHAR (100) NULL, OS_Article NVARCHAR (100) NULL, RateperTreaty NVARCHAR (100) NULL, TRCobtained NVARCHAR (100) NULL,SecITAct NVARCHAR (100) NULL," &
            "RateITAct NVARCHAR (100) NULL,AppRate NVARCHAR (100) NULL);"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' Same RowId key pattern as the other Form10 tables, with only AckDate and Ackno as data.
        StrSql = "CREATE TABLE IF NOT EXISTS Form10IEDetls ( RowId bigint NOT NULL AUTO_INCREMENT, AssesseeNo BIGINT NULL, AY " &
            "NVARCHAR (10) NULL, AckDate NVARCHAR (50) NULL, Ackno NVARCHAR (50) NULL,PRIMARY KEY (`RowId`));"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' One row per deduction with DedType and DedDate as text and DedAmount as a whole number.
        StrSql = "CREATE TABLE IF NOT EXISTS Schedule80M ( AssesseeNo BIGINT NULL,AY NVARCHAR (10) NULL, DedType NVARCHAR (200) NULL, DedDate NVARCHAR (50) NULL, DedAmount decimal(18,0) NULL);"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' CGDesc labels each row, and the five decimal(18,0) columns UptoJune to UptoApr hold one
        ' amount each.
        StrSql = "CREATE TABLE IF NOT EXISTS CG111A97A ( AssesseeNo BIGINT NULL,CGDesc NVARCHAR (50) NULL,AY NVARCHAR (10) NULL,UptoJune decimal(18,0) NULL, UptoSep decimal(18,0) NULL, UptoDec decimal(18,0) NULL, UptoMar decimal(18,0) NULL, UptoApr decimal(18,0) NULL);"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' SId is a plain int with no key or AUTO_INCREMENT, so the writer assigns it. The spouse
        ' identifiers are text and SpouseAmt is a whole number.
        StrSql = "CREATE TABLE IF NOT EXISTS SpouseDtls (AssesseeNo BIGINT NULL,AY NVARCHAR (10) NULL, SId INT NULL,IncFor NVARCHAR (50) NULL, SpouseName NVARCHAR (200) NULL, SpousePAN NVARCHAR (50) NULL, SpouseAadhar nvarchar (50) NULL, SpouseRelation nvarchar (50) NULL, SpouseNatureInc nvarchar (50) NULL, SpouseAmt decimal(18,0) NULL);"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' RowId is declared third, not first; column position does not matter to MySQL as long as
        ' the AUTO_INCREMENT column is the primary key. TaxRegimeApp is the only text field after
        ' AY.
        StrSql = "CREATE TABLE IF NOT EXISTS NewTaxRegimeInc (AssesseeNo BIGINT NULL, AY NVARCHAR (10) NULL,RowId bigint NOT NULL AUTO_INCREMENT,SalaryInc decimal(18,0) NULL,SalaryIncAftSetoff decimal(18,0) NULL,HPInc decimal(18,0) NULL,HPIncAftSetoff decimal(18,0) NULL,BPInc decimal(18,0) NULL,BPIncAftSetoff decimal(18,0) NULL,OSInc decimal(18,0) NULL,OSIncAftSetoff decimal(18,0) NULL,ChaptVIADed decimal(18,0) NULL,TaxRegimeApp Nvarchar (50) null,SpeculationAftSetOff decimal(18,0) NULL, SpecifiedAftSetoff decimal(18,0) NULL,STCGAppAfterSetoff decimal(18,0) NULL,PRIMARY KEY (`RowId`));"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        StrSql = "CREATE TABLE IF NOT EXISTS Form16Receipt(AY nvarchar(20) NULL,DeductorName nvarchar(200) NULL,DedAddress nvarchar(200) NULL,PAN nvarchar(200) NULL,TAN nvarchar(200) NULL,ReceiptNo1 nvarchar(50) NULL,ReceiptNo2 nvarchar(50) NULL,ReceiptNo3 nvarchar(50) NULL,ReceiptNo4 nvarchar(50) NULL) ON PRIMARY "
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Name/value rows: DescDtls names an item and DescValue (longtext) holds its value, so a
        ' new item needs a new row, not a new column.
        StrSql = "CREATE TABLE IF NOT EXISTS ITRGenInfo (AssesseeNo bigint NOT NULL,AY nvarchar(10) NULL,DescDtls nvarchar(100) NULL,DescValue longtext NULL)"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The backtick-quoted name follows IF NOT EXISTS with no space, and MySQL still parses it
        ' because the backtick ends the keyword. AssignedDate and CompletionDate are text.
        StrSql = "CREATE TABLE IF NOT EXISTS`customworkstatus` (`id` BIGINT(20) NOT NULL AUTO_INCREMENT,`AssesseeNo` BIGINT(20) NULL,`AY` NVARCHAR(10) NULL,`AssesseeName` NVARCHAR(200) NULL,`PersonMonitoring` NVARCHAR(200) NULL,`PersonAssigned` NVARCHAR(200) NULL,`AssignedDate` NVARCHAR(200) NULL,`WorkStatus` NVARCHAR(200) NULL,`CompletionDate` NVARCHAR(200) NULL,`Remarks` NVARCHAR(200) NULL,PRIMARY KEY (`id`));"
        cmd = New MySqlCommand(StrSql, cnTPITMysql)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' A 'DueDate' row in Master for the newest year in the insert list below works as a
        ' marker. If it exists, the seed list has already been written and only the years named in
        ' the UPDATEs are rewritten. If not, all DueDate rows are replaced. Col1 holds the year
        ' label, and Col2 to Col4 hold date texts.
        StrSql = "Select * from Master where Description='DueDate' and col1='2026-27'"
        ' GetReaderMysql returns an open reader; HasRows reports whether any row matched without
        ' reading one.
        Dim drMysql As MySqlDataReader = Connect.GetReaderMysql(StrSql)
        If drMysql.HasRows = True Then
            ' The reader is closed in both branches before RunSql runs. Connector/NET allows one
            ' open reader per connection, so an open reader on the same connection would block
            ' further commands.
            drMysql.Close()
            ' The UPDATEs are joined into one string, separated by semicolons, and sent in one
            ' RunSql call. Each touches only the row whose Description is 'DueDate' and whose Col1
            ' matches. For example, with the marker present, only the three year labels named here
            ' are rewritten and every other DueDate row keeps its values.
            StrSql = "Update Master set Col2='31/07/2024',Col3='15/11/2024',Col4='30/11/2024' where Description= 'DueDate' and Col1= '2024-25';"
            StrSql = StrSql & "Update Master set Col2='31/07/2023',Col3='31/10/2023',Col4='30/11/2023' where Description= 'DueDate' and Col1= '2023-24';"
            StrSql = StrSql & "Update Master set Col2='16/09/2025',Col3='31/10/2025',Col4='30/11/2025' where Description= 'DueDate' and Col1= '2025-26';"
            StrSql = StrSql & "Update Master set Col2='16/09/2025',Col3='10/12/2025',Col4='30/11/2025' where Description= 'DueDate' and Col1= '2025-26';"
            Call Connect.RunSql(StrSql)
        Else
            drMysql.Close()
            ' Deleting every DueDate row first means the inserts below cannot add duplicates,
            ' whatever years were there before. Master rows with any other Description are
            ' untouched.
            StrSql = "Delete from Master where Description='DueDate'"
            Call Connect.RunSql(StrSql)
            ' Twenty-three INSERTs are built into one string, newest year first. A database
            ' without the marker ends with exactly 23 DueDate rows, one per year label. The next
            ' run then finds the marker and takes the update branch instead.
            StrSql = "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2026-27','31/07/2026','21/11/2026','30/11/2026');"
            StrSql = StrSql & "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2025-26','31/07/2025','31/10/2025','30/11/2025');"
            StrSql = StrSql & "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2024-25','31/07/2024','15/11/2024','30/11/2024');"
            StrSql = StrSql & "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2023-24','31/07/2023','31/10/2023','30/11/2023');"
            StrSql = StrSql & "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2022-23','31/07/2022','07/11/2022','30/11/2022');"
            StrSql = StrSql & "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2021-22','31/12/2021','15/03/2022','15/03/2022');"
            StrSql = StrSql & "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2020-21','10/01/2021','15/02/2021','15/02/2021');"
            StrSql = StrSql & "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2019-20','31/08/2019','30/09/2019','30/11/2019');"
            StrSql = StrSql & "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2018-19','31/08/2018','30/09/2018','30/11/2018');"
            StrSql = StrSql & "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2017-18','05/08/2017','07/11/2017','30/11/2017');"
            StrSql = StrSql & "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2016-17','05/08/2016','17/10/2016','30/11/2016');"
            StrSql = StrSql & "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2015-16','07/09/2015','31/10/2015','30/11/2015');"
            ' From this year label back, the inserts list only Col2 and Col3, so Col4 is left to
            ' the column's default value for these older years.
            StrSql = StrSql & "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2014-15','31/07/2014','30/09/2014');"
            StrSql = StrSql & "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2013-14','05/08/2013','30/09/2013');"
            StrSql = StrSql & "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2012-13','31/08/2012','30/09/2012');"
            StrSql = StrSql & "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2011-12','31/07/2011','30/09/2011');"
            StrSql = StrSql & "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2010-11','04/08/2010','15/10/2010');"
            StrSql = StrSql & "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2009-10','31/07/2009','30/09/2009');"
            StrSql = StrSql & "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2008-09','30/09/2008','30/09/2008');"
            StrSql = StrSql & "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2007-08','02/11/2007','15/11/2007');"
            StrSql = StrSql & "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2006-07','31/10/2006','31/12/2006');"
            StrSql = StrSql & "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2005-06','31/07/2005','31/10/2005');"
            StrSql = StrSql & "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2004-05','31/10/2004','31/10/2004');"
            Call Connect.RunSql(StrSql)
        End If

        ' TaxRateTable runs last, after the TaxRate CREATE above, and it is reached even when
        ' earlier statements failed, because their errors were skipped.
        TaxRateTable()

    End Sub


End Class
