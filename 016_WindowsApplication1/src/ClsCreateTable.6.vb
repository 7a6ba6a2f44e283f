' Keeps the application's database schema current, either by reshaping one existing table or by
' creating a fixed set of tables on the MySQL connection. ChangeGSTColumn copies every GSTDetails
' row into memory, empties the table, changes the GSTAmt column type in the dialect chosen by
' BriteRexMain.blnIsMySql, and then writes the saved rows back through a table that already has
' the new schema. CreateTableMySql opens the shared MySQL connection if needed and runs a series
' of CREATE TABLE IF NOT EXISTS statements, so calling it again leaves existing tables alone. It
' then seeds or refreshes the 'DueDate' rows in Master and calls TaxRateTable last. Both methods
' keep their SQL in the shared BriteRexMain.StrSql text and run it through the Connect helpers, so
' each statement replaces the previous one before it runs.
Partial Public Class ClsCreateTable

    ''' <summary>
    ''' Reshapes GSTAmt without losing rows: read everything, delete everything, alter the column,
    ''' then re-add each saved row. The order matters, because the copy taken before the delete is
    ''' the only place the data lives until the final update runs.
    ''' </summary>
    Public Shared Sub ChangeGSTColumn()
        Dim Dt As DataTable

        ' This snapshot, Dt, supplies every value the loop below writes back after the table has
        ' been emptied.
        BriteRexMain.StrSql = "Select * from GSTDetails"
        Dt = Connect.GetTable(BriteRexMain.StrSql)

        ' The delete means the ALTER runs on an empty table, so no stored GSTAmt value has to be
        ' converted in place.
        BriteRexMain.StrSql = "Delete from GSTDetails"
        Connect.GetSqlvalue(BriteRexMain.StrSql, Nothing)

        ' blnIsMySql picks the dialect: bracket-quoted names and ALTER COLUMN for the non-MySQL
        ' database, MODIFY for MySQL. Both give a precision-18, scale-0 column, which holds whole
        ' numbers only.
        If BriteRexMain.blnIsMySql = False Then
            BriteRexMain.StrSql = "ALTER TABLE [GSTDetails] ALTER COLUMN [GSTAmt] [numeric](18, 0) NULL"
        Else
            BriteRexMain.StrSql = "ALTER TABLE GSTDetails modify GSTAmt decimal(18, 0) NULL"
        End If
        Connect.GetSqlvalue(BriteRexMain.StrSql, Nothing)

        ' The table is read again after the ALTER so that DtNew carries the new column types, and
        ' rows built from it match the changed schema.
        BriteRexMain.StrSql = "Select * from GSTDetails"
        Dim DtNew As DataTable = Connect.GetTable(BriteRexMain.StrSql)
        Dim DR As DataRow

        ' Each saved row becomes a new row in DtNew, in the same order as the snapshot. If the
        ' table was empty, the loop body never runs and nothing is added.
        For i As Short = 0 To Dt.Rows.Count - 1
            DR = DtNew.NewRow
            ' Going through ToString turns a DBNull cell into an empty string, so null text
            ' columns such as AY or ARN come back as empty strings rather than nulls.
            DR("AssesseeNo") = Dt.Rows(i)("AssesseeNo").ToString
            DR("AY") = Dt.Rows(i)("AY").ToString
            DR("GSTINNo") = Dt.Rows(i)("GSTINNo").ToString
            ' Val reads the leading number in the text and yields 0 when there is none. For
            ' example, "1500" gives 1500, "12abc" gives 12, and an empty string (a former null)
            ' gives 0. The numeric columns therefore never receive DBNull.
            DR("GSTAmt") = Val(Dt.Rows(i)("GSTAmt").ToString)
            DR("TaxableTurnover") = Val(Dt.Rows(i)("TaxableTurnover").ToString)
            DR("ARN") = Dt.Rows(i)("ARN").ToString
            DR("Dateoffiling") = Dt.Rows(i)("Dateoffiling").ToString
            DR("ReturnPeriod") = Dt.Rows(i)("ReturnPeriod").ToString
            ' RowNo is copied as text like the other identifying columns; the receiving column's
            ' type decides how it is stored.
            DR("RowNo") = Dt.Rows(i)("RowNo").ToString
            DtNew.Rows.Add(DR)
        Next
        ' Every row in DtNew is in the Added state, having come from NewRow and Rows.Add, and it
        ' is passed to UpdateDataSet together with the same select text used to build the table.
        Connect.UpdateDataSet(BriteRexMain.StrSql, DtNew)
    End Sub
    ''' <summary>
    ''' Creates every table this file lists on the MySQL connection, then sets up the due-date
    ''' master rows, then calls TaxRateTable. Every CREATE uses IF NOT EXISTS, so a table that
    ''' already exists is left unchanged, including its columns. Any later column change needs a
    ''' separate ALTER such as the one in ChangeGSTColumn.
    ''' </summary>
    Private Shared Sub CreateTableMySql()
        ' With On Error Resume Next, a statement that raises an error is skipped and execution
        ' carries on with the next line. So one CREATE that fails does not stop the tables after
        ' it, or the due-date step, from being attempted.
        On Error Resume Next
        ' The connection is opened only when it is not already open, and this method never closes
        ' it. It stays available to the rest of the program.
        If BriteRexMain.cnTPITMysql.State <> ConnectionState.Open Then
            BriteRexMain.cnTPITMysql.Open()
        End If

        ' The same three-step pattern repeats for each table: put the DDL in StrSql, run it with a
        ' MySqlCommand on cnTPITMysql via ExecuteNonQuery, and clear the command variable before
        ' it is reused.
        BriteRexMain.StrSql = "CREATE TABLE IF NOT EXISTS AOPTrustSchPartB3(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,PartB3Ia nvarchar(20) Null,PartB3Ib nvarchar(20) NULL,PartB3Ic nvarchar(20) NULL,PartB3Id nvarchar(20) NULL,PartB31 numeric(18,0) Null,PartB32 numeric(18,0) Null,PartB33i numeric (18,0) Null,PartB33ii numeric(18,0) Null,PartB33iii numeric(18,0) Null,PartB33iv numeric(18,0) Null,PartB33v numeric(18,0) Null,PartB33vi numeric(18,0) Null,PartB33vii numeric(18,0) Null,PartB33viii numeric(18,0) Null,PartB33ix numeric(18,0) Null,totalPartB33x numeric(18,0) Null,PartB34i numeric(18,0) Null,PartB34ii numeric(18,0) Null,PartB34iii numeric(18,0) Null,PartB34iv numeric(18,0) Null,PartB34v numeric(18,0) Null,totalPartB34vi numeric(18,0) Null,PartB35 numeric(18,0) Null,SumPartB36 numeric(18,0) Null)"
        Dim cmdOnline As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' Unlike most tables here, Schedule115BBI has no AssesseeNo or AY column; its rows carry
        ' only the amount columns.
        StrSql = "CREATE TABLE IF NOT EXISTS Schedule115BBI(DeemedincomeExpl4 numeric(18,0) Null,Deemedincome111B numeric(18,0) Null,IncomeDeemedTwentyFirst numeric(18,0) Null,IncomeNotExmpt numeric(18,0) Null,IncomeNotExld111c numeric(18,0) Null,IncomeAccumulated numeric(18,0) Null,TotalIncome numeric(18,0) Null)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' In AISReport both AssesseeNo and AY are NOT NULL. Col7 is the only numeric column; the
        ' others hold text up to 200 characters, and col15 is varchar(20).
        StrSql = "create table IF NOT EXISTS AISReport( AssesseeNo bigint NOT NULL,AY nvarchar(50) NOT NULL,HeadName nvarchar(50) NULL,Col1 nvarchar(200) NULL,col2 nvarchar(200) NULL,col3 nvarchar(200) NULL,col4 nvarchar(200) NULL,col5 nvarchar(200) NULL,col6 nvarchar(200) NULL,col7 numeric(18,0) NULL,col8 nvarchar(200) NULL,col9 nvarchar(200) NULL,col10 nvarchar(200) NULL,col11 nvarchar(200) NULL,col12 nvarchar(200) NULL,col13 nvarchar(200) NULL,col14  nvarchar(200) NULL,col15 varchar(20) NULL)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "create table IF NOT EXISTS ITRUDep( AssesseeNo bigint Not NULL,AY nvarchar (10) NULL,DepYear nvarchar (20) Null,RevRet nvarchar (20) NULL,UpdRet nvarchar (20) NULL)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' UdinDetails has no assessee or year columns. Its rows are told apart only by the
        ' auto-increment RowID, which MySQL requires to be a key, hence the PRIMARY KEY clause.
        StrSql = "create table IF NOT EXISTS  UdinDetails (RowID bigint Not Null AUTO_INCREMENT, col1 nvarchar (200) Null, col2 nvarchar (200) NULL, col3 nvarchar (200) NULL, col4 nvarchar (200) NULL , col5  nvarchar (200) NULL , col6  nvarchar (200) NULL, col7   nvarchar (200) NULL, col8 nvarchar (200) NULL,col9 nvarchar (200) NULL, col10 nvarchar (200) NULL,col11 nvarchar (200) NULL ,PRIMARY KEY (`RowID`))"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' In FinTrans, RowID is the auto-increment key, so many receipts can share one AssesseeNo.
        ' Amount and Balance are whole-number decimals.
        StrSql = "create table IF NOT EXISTS FinTrans ( RowID  bigint Not Null AUTO_INCREMENT, AssesseeNo  bigint Not Null, ReceiptNo nvarchar (100) NULL, BDate nvarchar (50) NULL, Amount  numeric(18,0) Null, Balance  numeric(18,0) Null, Remark nvarchar (200) NULL,PRIMARY KEY (`RowId`))"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' File154 requires both AssesseeNo and AY (NOT NULL), while its descriptive columns may be
        ' null.
        StrSql = "create table IF NOT EXISTS  File154( FileDesc nvarchar(200) NULL, FileDate  nvarchar(10) NULL, FileName  nvarchar(200) NULL, AssesseeNo  bigint Not NULL, AY  nvarchar(20) Not NULL)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' In Form80IFile the surrogate key is RowId, and AssesseeNo and AY are nullable, so a row
        ' can be stored before it is tied to an assessee.
        StrSql = "create table IF NOT EXISTS Form80IFile(RowId bigint NOT NULL AUTO_INCREMENT, AssesseeNo  BIGINT NULL, AY  NVARCHAR (10) NULL,  AckDate  NVARCHAR (50) NULL, Ackno NVARCHAR (50) NULL,PreAYYN NVARCHAR (100) NULL, PreAY  NVARCHAR (50) NULL,PRIMARY KEY (`RowId`));"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "create table IF NOT EXISTS FinITR7BS( AssesseeNo bigint  Not NULL, AY nvarchar (10) NULL, BSDesc nvarchar (200) null, BSAmount numeric (18,0) null)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "create table IF NOT EXISTS ScheduleD( AssesseeNo bigint  Not NULL, AY nvarchar (10) NULL, AppliedYear nvarchar (200) null, AmountAppliedPY numeric (18,0) null, DeemedApplicationReason nvarchar (200) null, AmountToBeApplied numeric (18,0) null, AmountAppliedCurrAY numeric (18,0) null, ReasonDesc nvarchar (200) null, AmountNotAppliedCurrAY numeric (18,0) null, BalanceAmount numeric (18,0) null)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' ITRU is one wide row per assessee and year. Amounts are numeric(18,0), while flags and
        ' answers such as Upto12 or PreFiledRet are stored as short text.
        StrSql = "create table IF NOT EXISTS ITRU(AssesseeNo bigint NULL,AY nvarchar(50) NULL,AssName varchar(500) NULL,PAN nvarchar(20) NULL,AdhaarNo nvarchar(20) NULL,AadharId nvarchar(100) NULL,Wfield nvarchar(500) NULL,Ackno nvarchar(100) NULL,OriginalDate nvarchar(100) NULL,secthprov nvarchar(200) NULL,Itr nvarchar(200) NULL,Taxcre nvarchar(200) NULL,Revretu nvarchar(200) NULL,Updretu nvarchar(200) NULL,Incsal numeric(18, 0) NULL,Inchp numeric(18, 0) NULL,IncBp numeric(18, 0) NULL,Inccg numeric(18, 0) NULL,Incothe numeric(18, 0) NULL,TotaddInc numeric(18, 0) NULL,Totinc numeric(18, 0) NULL,TotBTI numeric(18, 0) NULL,Amtpay numeric(18, 0) NULL, Amtref numeric(18, 0) NULL,Amtvalidret numeric(18, 0) NULL,Refuclaime numeric(18, 0) NULL,Totrefissue numeric(18, 0) NULL,Retofinc numeric(18, 0) NULL,Regasstax numeric(18, 0) NULL,Refuissue numeric(18, 0) NULL,Refunotissue numeric(18, 0) NULL,Addinc numeric(18, 0) NULL,Netmt numeric(18, 0) NULL,Taxpaid numeric(18, 0) NULL,Taxdue numeric(18, 0) NULL,Relief89 numeric(18, 0) NULL,Namever varchar(200) NULL,Verperpan varchar(100) NULL,Capacity varchar(100) NULL,Place varchar(100) NULL,FatherName varchar(200) NULL,Upto12 nvarchar(50) NULL,Between12to24 nvarchar(50) NULL,Retpreviously nvarchar(50) NULL,IncnotRep nvarchar(50) NULL,wrongHeadInc nvarchar(50) NULL,Reducarfwd nvarchar(50) NULL,ReduunabsDepr nvarchar(50) NULL,RedTaxcredit nvarchar(50) NULL,wrongRateTax nvarchar(50) NULL,OtherRate nvarchar(50) NULL,PreFiledRet nvarchar(50) NULL)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "CREATE TABLE IF NOT EXISTS ScheduleJ_A1(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,CorpusDonation nvarchar(200) null,OpeningBlc numeric(18,0) null,ReceivedCorpus numeric(18,0) null,AppliedPY numeric(18,0) null,AmtDepositedBack numeric(18,0) null,FinacialYr nvarchar(200) null,ClosingBlc numeric(18,0) null,Investment_11_5 numeric(18,0) null,Investment_11_5_Other numeric(18,0) null)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "CREATE TABLE IF NOT EXISTS ScheduleJ_A2(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,OpeningBlc numeric(18,0) null,LoanBorrow numeric(18,0) null,AppliedPY numeric(18,0) null,Repayment numeric(18,0) null,FinacialYr nvarchar(200) null,ClosingBlc numeric(18,0) null,Investment_11_5 numeric(18,0) null,Investment_11_5_Other numeric(18,0) null)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "CREATE TABLE IF NOT EXISTS Schedule80RA(AssesseeNo bigint Not NULL,AY nvarchar(10) NULL,strDonation nvarchar(200) NULL,DonationFor nvarchar(200) NULL, CashDonation numeric(18, 0) NULL,DonationAmt numeric(18, 0) NULL,DonationTotal numeric(18, 0) NULL,DonationEligible numeric(18, 0) NULL,PAN nvarchar(10) NULL,Address1 nvarchar(200) NULL,City nvarchar(100) NULL,State nvarchar(100) NULL,PinCode nvarchar(10) NULL)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' ITRUTaxDetails holds AssesseeNo as nvarchar rather than bigint as in the other tables,
        ' so comparisons against those tables mix text and numbers.
        StrSql = "create table IF NOT EXISTS ITRUTaxDetails(AssesseeNo nvarchar(50) NULL,AY varchar(50) NULL,PaymentType varchar(200) NULL,Bsrcode nvarchar(50) NULL,Paymdate nvarchar(50) NULL,Challanno nvarchar(50) NULL,Amt numeric(18, 0) NULL)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "create table IF NOT EXISTS Form10BD(AssesseeNo bigint not null,AY nvarchar (10) null,preAck nvarchar(200) null,IDCode nvarchar(200) null,UINumber nvarchar(200) null,SectionCode nvarchar(200) null,URN nvarchar(200) null,DateIssuance nvarchar(50) null,DonerName nvarchar(200) null,DonerAdd nvarchar(500) null,DonationType nvarchar(200) null,ModeOfReceipt nvarchar(200) null,DonationAmt numeric(18,0) null,RevisedType nvarchar(200) null,ReturnType nvarchar(200) null)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "create table IF NOT EXISTS ClauseivSeventhProviso(AssesseeNo bigint not null,AY nvarchar(10) null,Nature nvarchar(500) null,clauseamt numeric(18,0) null)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "CREATE TABLE IF NOT EXISTS Retirementbenefit89A(AssesseeNo bigint not null,AY nvarchar(10) null,IncDesc nvarchar(100) null,IncAmount numeric(18,0) null,IncDate nvarchar(20) null)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "CREATE TABLE IF NOT EXISTS WorkDoneOn(AssesseeNo bigint not NULL,AY nvarchar(10) NULL,WorkDesc nvarchar(100) NULL,WorkDate nvarchar(100) NULL)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' In RegistrationDetails, BlockLicense and IsMultiuser are tinyint columns, and the
        ' remaining settings are stored as text. There is no key column.
        StrSql = "CREATE TABLE IF NOT EXISTS RegistrationDetails(UserID nvarchar(200) NULL,Location nvarchar(200) NULL,TPCRN nvarchar(200) NULL,Password nvarchar(200) NULL,LicenseComputerName nvarchar(200) NULL,SiteKeyComputerName nvarchar(200) NULL,SiteKey nvarchar(200) NULL,LicenseKey nvarchar(200) NULL,BlockLicense tinyint(3) NULL,IsMultiuser tinyint(3) NULL)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' ReportTable2022 keys on an auto-increment ID. Description and Encloser are longtext, so
        ' they are not bound by the 200-character limit used elsewhere.
        StrSql = "CREATE TABLE IF NOT EXISTS ReportTable2022(ID bigint NOT NULL AUTO_INCREMENT,Sec smallint(6) NULL,Description longText NULL,Encloser longText NULL,Col1 Decimal(18, 0) NULL,Und1 nvarchar(50) NULL,Col2 Decimal(18, 0) NULL,Und2 nvarchar(50) NULL,Col3 Decimal(18, 0) NULL,Und3 nvarchar(50) NULL,DescUnd nvarchar(50) NULL,AssesseeNo bigint NULL,AY nvarchar(10) NULL, PRIMARY KEY (`ID`));"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "CREATE TABLE IF NOT EXISTS OS_SPI ( AssesseeNo BIGINT NULL,AY NVARCHAR (10) NULL, OSIncome decimal(18,0) NULL,IncType NVARCHAR (100) NULL,TotTax decimal(18,0) NULL, OS_CountryName NVARCHAR (100) NULL, OS_CountryCode NVARCHAR (100) NULL, OS_Article NVARCHAR (100) NULL, RateperTreaty NVARCHAR (100) NULL, TRCobtained NVARCHAR (100) NULL,SecITAct NVARCHAR (100) NULL,RateITAct NVARCHAR (100) NULL,AppRate NVARCHAR (100) NULL);"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "CREATE TABLE IF NOT EXISTS Form10IEDetls ( RowId bigint NOT NULL AUTO_INCREMENT, AssesseeNo BIGINT NULL, AY NVARCHAR (10) NULL, AckDate NVARCHAR (50) NULL, Ackno NVARCHAR (50) NULL,PRIMARY KEY (`RowId`));"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "CREATE TABLE IF NOT EXISTS Schedule80M ( AssesseeNo BIGINT NULL,AY NVARCHAR (10) NULL, DedType NVARCHAR (200) NULL, DedDate NVARCHAR (50) NULL, DedAmount decimal(18,0) NULL);"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "CREATE TABLE IF NOT EXISTS CG111A97A ( AssesseeNo BIGINT NULL,CGDesc NVARCHAR (50) NULL,AY NVARCHAR (10) NULL,UptoJune decimal(18,0) NULL, UptoSep decimal(18,0) NULL, UptoDec decimal(18,0) NULL, UptoMar decimal(18,0) NULL, UptoApr decimal(18,0) NULL);"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        StrSql = "CREATE TABLE IF NOT EXISTS SpouseDtls (AssesseeNo BIGINT NULL,AY NVARCHAR (10) NULL, SId INT NULL,IncFor NVARCHAR (50) NULL, SpouseName NVARCHAR (200) NULL, SpousePAN NVARCHAR (50) NULL, SpouseAadhar nvarchar (50) NULL, SpouseRelation nvarchar (50) NULL, SpouseNatureInc nvarchar (50) NULL, SpouseAmt decimal(18,0) NULL);"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' In NewTaxRegimeInc the auto-increment RowId is the third column but is still the primary
        ' key. Each income head has a before-setoff and an after-setoff amount.
        StrSql = "CREATE TABLE IF NOT EXISTS NewTaxRegimeInc (AssesseeNo BIGINT NULL, AY NVARCHAR (10) NULL,RowId bigint NOT NULL AUTO_INCREMENT,SalaryInc decimal(18,0) NULL,SalaryIncAftSetoff decimal(18,0) NULL,HPInc decimal(18,0) NULL,HPIncAftSetoff decimal(18,0) NULL,BPInc decimal(18,0) NULL,BPIncAftSetoff decimal(18,0) NULL,OSInc decimal(18,0) NULL,OSIncAftSetoff decimal(18,0) NULL,ChaptVIADed decimal(18,0) NULL,TaxRegimeApp Nvarchar (50) null,SpeculationAftSetOff decimal(18,0) NULL, SpecifiedAftSetoff decimal(18,0) NULL,STCGAppAfterSetoff decimal(18,0) NULL,PRIMARY KEY (`RowId`));"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' Form16Receipt has no AssesseeNo column; its rows carry AY and deductor details only.
        StrSql = "CREATE TABLE IF NOT EXISTS Form16Receipt(AY nvarchar(20) NULL,DeductorName nvarchar(200) NULL,DedAddress nvarchar(200) NULL,PAN nvarchar(200) NULL,TAN nvarchar(200) NULL,ReceiptNo1 nvarchar(50) NULL,ReceiptNo2 nvarchar(50) NULL,ReceiptNo3 nvarchar(50) NULL,ReceiptNo4 nvarchar(50) NULL) ON PRIMARY "
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' ITRGenInfo stores general return information as description/value pairs, with the value
        ' in longtext, rather than as one column per field.
        StrSql = "CREATE TABLE IF NOT EXISTS ITRGenInfo (AssesseeNo bigint NOT NULL,AY nvarchar(10) NULL,DescDtls nvarchar(100) NULL,DescValue longtext NULL)"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        ' Every identifier here is backtick-quoted, and id is BIGINT(20) with AUTO_INCREMENT as
        ' the primary key.
        StrSql = "CREATE TABLE IF NOT EXISTS`customworkstatus` (`id` BIGINT(20) NOT NULL AUTO_INCREMENT,`AssesseeNo` BIGINT(20) NULL,`AY` NVARCHAR(10) NULL,`AssesseeName` NVARCHAR(200) NULL,`PersonMonitoring` NVARCHAR(200) NULL,`PersonAssigned` NVARCHAR(200) NULL,`AssignedDate` NVARCHAR(200) NULL,`WorkStatus` NVARCHAR(200) NULL,`CompletionDate` NVARCHAR(200) NULL,`Remarks` NVARCHAR(200) NULL,PRIMARY KEY (`id`));"
        cmdOnline = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
        cmdOnline.ExecuteNonQuery()
        cmdOnline = Nothing

        'duedate imp 
        StrSql = "Select * from Master where Description='DueDate' and col1='2024-25'"
        ' The reader only answers whether a 'DueDate' row exists for the newest year label checked
        ' here. That single check decides between refreshing two rows and rebuilding the whole
        ' list.
        Dim drmaster As MySql.Data.MySqlClient.MySqlDataReader = Connect.GetReaderMysql(StrSql)
        If drmaster.HasRows = True Then
            ' The reader is closed in both branches before any further SQL is sent.
            drmaster.Close()
            ' When the newest year is present, the older rows are assumed to be there too, and
            ' only the two most recent years are updated. The two UPDATE statements are joined
            ' with a semicolon and sent in one RunSql call.
            StrSql = "Update Master set Col2='31/07/2024',Col3='31/10/2024',Col4='30/11/2024' where Description= 'DueDate' and Col1= '2024-25';"
            StrSql += "Update Master set Col2='31/07/2023',Col3='31/10/2023',Col4='30/11/2023' where Description= 'DueDate' and Col1= '2023-24';"
            Connect.RunSql(StrSql)
        Else
            drmaster.Close()
            ' When the newest year is missing, every 'DueDate' row is removed first so that the
            ' inserts below cannot add duplicates of years already stored.
            StrSql = "Delete from Master where Description='DueDate'"
            Connect.RunSql(StrSql)
            ' Each row holds the year label in Col1 and up to three due dates in Col2 to Col4,
            ' written as day/month/year text. All inserts are joined into one string and run
            ' together.
            StrSql = "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2024-25','31/07/2024','31/10/2024','30/11/2024');"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2023-24','31/07/2023','31/10/2023','30/11/2023');"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2022-23','31/07/2022','07/11/2022','30/11/2022');"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2021-22','31/12/2021','15/03/2022','15/03/2022');"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2020-21','10/01/2021','15/02/2021','15/02/2021');"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2019-20','31/08/2019','30/09/2019','30/11/2019');"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2018-19','31/08/2018','30/09/2018','30/11/2018');"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2017-18','05/08/2017','07/11/2017','30/11/2017');"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2016-17','05/08/2016','17/10/2016','30/11/2016');"
            StrSql += "insert into Master(Description,Col1,Col2,Col3,Col4)values('DueDate','2015-16','07/09/2015','31/10/2015','30/11/2015');"
            ' From this year back, only Col2 and Col3 are supplied, so Col4 is not set for these
            ' older years.
            StrSql += "insert into Master(Description,Col1,Col2,Col3)values('DueDate','2014-15','31/07/2014','30/09/2014');"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2013-14','05/08/2013','30/09/2013');"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2012-13','31/08/2012','30/09/2012');"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2011-12','31/07/2011','30/09/2011');"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2010-11','04/08/2010','15/10/2010');"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2009-10','31/07/2009','30/09/2009');"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2008-09','30/09/2008','30/09/2008');"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2007-08','02/11/2007','15/11/2007');"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2006-07','31/10/2006','31/12/2006');"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2005-06','31/07/2005','31/10/2005');"
            StrSql += "insert into  Master(Description,Col1,Col2,Col3)values('DueDate','2004-05','31/10/2004','31/10/2004');"
            Connect.RunSql(StrSql)
        End If

        ' TaxRateTable runs only after the tables and the due-date rows above have been attempted,
        ' and under the same On Error Resume Next setting.
        TaxRateTable()

    End Sub


End Class
