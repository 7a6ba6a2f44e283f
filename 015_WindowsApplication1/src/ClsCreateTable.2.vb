' Brings the program's SQL Server database to its expected shape. CreateTableFinancialDesktop
' opens the shared cnTPIT if needed. It then runs a fixed list of ALTER TABLE, CREATE TABLE and
' batched ALTER COLUMN statements, each through the shared StrSql and a fresh SqlCommand. Last, it
' seeds or back-fills the rate rows of FinAssetNames. On Error Resume Next turns each failing
' statement into a silent skip: an existing column, a table not yet created, or data that cannot
' take a new type leaves that spot unchanged. Most ALTERs come before the CREATEs, so a new
' database gets its tables on the first call and many columns only on later calls.
Partial Public Class ClsCreateTable

    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole effect lands in the database behind
    ''' cnTPIT. Nothing here checks whether a table or column already exists. The server's error is
    ''' the check and the handler discards it, so the list relies on its order, not on guards. A
    ''' repeat call mostly re-sends statements that now fail and are skipped. Two steps change data
    ''' again on every call: the drop and re-add of PleaseSpecify and, while the count allows it,
    ''' the single rate-row insert at the end.
    ''' </summary>
    Public Shared Sub CreateTableFinancialDesktop()

        ' From here on, any exception sends execution to the next statement with no log and no
        ' return value. That covers a SqlException from the server as well as a failed Open. A
        ' statement added to this routine therefore fails invisibly. To see why one did not apply,
        ' check Err.Number straight after its ExecuteNonQuery, or run its SQL by hand against the
        ' database.
        On Error Resume Next

        ' Only the Open state is accepted. Closed, Broken or Connecting all lead to a new
        ' SqlConnection built from strSqlConnection and stored back into the shared cnTPIT, so
        ' other code sees the same object. If Open throws, the handler carries on and every
        ' command below fails on the unopened connection, leaving the schema as it was.
        If cnTPIT.State <> ConnectionState.Open Then
            cnTPIT = New SqlClient.SqlConnection(strSqlConnection)
            cnTPIT.Open()
        End If

        ' Adds four whole-number columns to FinPLIndOrHUF in one statement, which is all or
        ' nothing: if any one of the four names already exists, none are added. The FinPLIndOrHUF
        ' CREATE lower down does not list these four. On a new database this therefore fails on
        ' the first call (no table yet) and succeeds on the second. numeric(18,0) keeps up to 18
        ' digits and no fraction, so 1234.56 is stored as 1235.
        StrSql = "Alter TABLE [FinPLIndOrHUF] Add [NRITurnover] [numeric](18, 0) NULL,[NRINetProfit] [numeric](18, 0) NULL,[FNOTurnover] [numeric](18, 0) NULL,[FNOIncome] [numeric](18, 0) NULL"

        ' One command variable serves the whole routine. Each step builds a new SqlCommand from
        ' the current StrSql rather than changing CommandText on an existing command.
        Dim cmd1 As SqlClient.SqlCommand

        ' No transaction is attached, so each command commits by itself. A failure part-way
        ' through leaves every earlier change in place, and nothing is rolled back.
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        ' The return value is ignored because DDL gives no useful row count. A failure shows up
        ' only as an exception, which the handler swallows.
        cmd1.ExecuteNonQuery()

        ' Setting cmd1 to Nothing only drops the reference; the command is not disposed here, and
        ' cnTPIT stays open for the next statement.
        cmd1 = Nothing

        ' The same four columns for FinPLFirm, again all or nothing. The FinPLFirm CREATE further
        ' down lists CGST, SGST, IGST and UGST but none of these four, so a newly created firm
        ' table gets them on the following call.
        StrSql = "Alter TABLE [FinPLFirm] Add [NRITurnover] [numeric](18, 0) NULL,[NRINetProfit] [numeric](18, 0) NULL,  [FNOTurnover] [numeric](18, 0) NULL, [FNOIncome] [numeric](18, 0) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Only the FNO pair goes to FinPLCompany; the NRI pair that the other two P&L tables
        ' receive is not part of this statement. With two names in one ADD, one existing name
        ' blocks both.
        StrSql = "Alter TABLE [FinPLCompany] Add [FNOTurnover] [numeric](18, 0) NULL,[FNOIncome] [numeric](18, 0) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Begins a run of one-column type changes on FinDepreciationSheet, from numeric(18,0) (the
        ' type its CREATE below gives these columns) to FLOAT. Each change is its own command, so
        ' a column missing on an older table fails alone and the rest still convert. New values
        ' then keep their fractions: 1234.56 is stored as written, where numeric(18,0) would have
        ' stored 1235. Whole amounts of up to 15 digits convert exactly.
        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN OpeningBal FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' No NULL or NOT NULL is written, so nullability after the change follows the session's
        ' ANSI null default setting, not the CREATE statement.
        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN AddBef30Sep FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN AddAft30Sep FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Sale and the two split sale columns further on are converted alongside the additions, so
        ' once every call has applied they all read back as float.
        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN Sale FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' On a new database the table does not exist yet at this point on the first call. It is
        ' created later in this routine with these columns as numeric(18,0), and the conversions
        ' take effect on the second call.
        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN WDV FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN Depreciation FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The leading space in this string is ignored by the SQL parser and has no effect on the
        ' statement.
        StrSql = " ALTER TABLE FinDepreciationSheet ALTER COLUMN ClosingBal FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' SaleBef30Sep and SaleAft30Sep are both in the CREATE below, so on any table built by it
        ' these conversions succeed on the call after creation.
        StrSql = " ALTER TABLE FinDepreciationSheet ALTER COLUMN SaleBef30Sep FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN SaleAft30Sep FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN WDVOn30Sep FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = " ALTER TABLE FinDepreciationSheet ALTER COLUMN WDVOn31Mar FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN DeprOn30Sep FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN DeprOn31Mar FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN DeprOnBefore30Sep FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN DeprOnAfter30Sep FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Signed values convert unchanged: a loss held as -5000 is still -5000 as FLOAT.
        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN CapitalGainOrLoss FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' AdditionalDep180Days appears in none of this routine's CREATE or ADD statements. This
        ' conversion therefore applies only where that column already exists; elsewhere it fails
        ' and is skipped.
        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN AdditionalDep180Days FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' TotDepreciation is in the CREATE below and is also added lower down, for older tables,
        ' as numeric(18,0). Where that add runs, this conversion finds the column on the next
        ' call, not this one.
        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN TotDepreciation FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = " ALTER TABLE FinDepreciationSheet ALTER COLUMN Expenditure FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' DepDisallow and NetDepreciation are added together further down as numeric(18,0). On an
        ' older table lacking both, this call adds them and the next call converts them here.
        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN DepDisallow FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN NetDepreciation FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' PropAggDep is not in the CREATE; it is added lower down as numeric(18,0). Trace on a new
        ' database: call one creates the table, and the add fails because it runs before the
        ' CREATE. Call two adds PropAggDep, since this conversion runs before the add and fails.
        ' Call three converts it to FLOAT.
        StrSql = "ALTER TABLE FinDepreciationSheet ALTER COLUMN PropAggDep FLOAT"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' ChkRoundoff is text of at most ten characters and is not in the CREATE, so a new table
        ' gets it on the second call.
        StrSql = "alter table FinDepreciationSheet Add [ChkRoundoff] nvarchar(10) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Removes PleaseSpecify so the next statement can bring it back as nvarchar(500), whatever
        ' type it had before. Where the column exists, this pair runs on every call and its stored
        ' values do not survive the drop. Where it does not exist, the drop fails and only the add
        ' applies.
        StrSql = "ALTER TABLE [Form3CDPoint31a] DROP COLUMN [PleaseSpecify]"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Re-adds the column just dropped, so every existing row holds NULL in it afterward.
        ' Form3CDPoint31a's CREATE lower down has no PleaseSpecify, so this add is how the column
        ' reaches that table.
        StrSql = "alter table [Form3CDPoint31a] Add [PleaseSpecify] nvarchar(500) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' PleaseSpecifyA is added once and never dropped, so its values persist across calls,
        ' unlike PleaseSpecify above.
        StrSql = "alter table [Form3CDPoint31a] Add [PleaseSpecifyA] nvarchar(500) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Amount1 is text (nvarchar(500)), not a number type; the missing space before NULL is
        ' accepted by the parser. Form3CDProfitSection41 is created below without it, so it
        ' arrives on a later call.
        StrSql = "alter table [Form3CDProfitSection41] Add [Amount1] nvarchar(500)NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Amount2 is a separate statement, so it is added even when Amount1 already exists and
        ' that add is rejected.
        StrSql = "alter table [Form3CDProfitSection41] Add [Amount2] nvarchar(500) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing
        ' AssesseeNo and ay must be set on every row, but no key is declared, so two rows may
        ' share the same pair. On every later call this CREATE fails because the table exists, and
        ' it is skipped. Editing the column list here therefore never changes an existing table;
        ' that needs its own ALTER.
        StrSql = "CREATE TABLE [dbo].[Form3CDClause36B]([AssesseeNo] [bigint] Not NULL, [ay] [nvarchar](10) Not NULL,[AmountRecieved] [nvarchar](max) NULL,[ShareBoughtBack] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' NatureOfAmt goes to three tables in turn (the plain 31a, 31bNew and 31b), each in its
        ' own command so that one missing table does not stop the others.
        StrSql = "alter table [Form3CDPoint31a] Add [NatureOfAmt] nvarchar(500) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Form3CDPoint31bNew is created only further down, so on a new database this add and the
        ' PleaseSpecifyB add below fail on the first call and apply on the second.
        StrSql = "alter table Form3CDPoint31bNew Add [NatureOfAmt] nvarchar(500) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDPoint31bNew Add [PleaseSpecifyB] nvarchar(500) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDPoint31b Add [NatureOfAmt] nvarchar(500) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' PleaseSpecifyA, B and C each live in a different table (31a, 31bNew and 31b), so the
        ' suffixes keep the names apart without clashing.
        StrSql = "alter table Form3CDPoint31b Add [PleaseSpecifyC] nvarchar(500) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The four txt columns for Form3CDMain are added one per statement, so an existing one
        ' blocks only itself. Form3CDMain's CREATE lower down lists none of them.
        StrSql = "alter table Form3CDMain Add [txt22aii] nvarchar(500) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDMain Add [txt22aiiia] nvarchar(500) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDMain Add [txt22aiiib] nvarchar(500) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing
        StrSql = "alter table Form3CDMain Add [txt3CD22b] nvarchar(500) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Others is text on Form3CDAmountAdmissible; that table is created lower down with only
        ' SectionName, AmountDebited and AmountAdmissible.
        StrSql = "alter table Form3CDAmountAdmissible add [Others] nvarchar(500) Null"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' DateOfOrder holds a date as text of up to 50 characters; the column enforces no date
        ' type or format.
        StrSql = "alter table Form3CDPoint32a add [DateOfOrder] nvarchar(50) Null"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The PL_44ADA and PL_44AD columns are numeric(18,0), so fractional amounts are rounded to
        ' whole numbers on the way in. Four names in one ADD means one existing name blocks all
        ' four.
        StrSql = "Alter TABLE [FinPLIndOrHUF] Add [PL_44ADA_acgr] [numeric](18, 0) NULL,[PL_44ADA_Cash] [numeric](18, 0) NULL,[PL_44ADA_othgr] [numeric](18, 0) NULL,[PL_44AD_Cash] [numeric](18, 0) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The identical column set for FinPLFirm, so both P&L tables carry the same names.
        StrSql = "Alter TABLE [FinPLFirm] Add [PL_44ADA_acgr] [numeric](18, 0) NULL,[PL_44ADA_Cash] [numeric](18, 0) NULL,[PL_44ADA_othgr] [numeric](18, 0) NULL,[PL_44AD_Cash] [numeric](18, 0) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' txtCAPAN3CA and txtCAPAN3CB below are separate statements because they target different
        ' tables, FormNo3CANew and FormNo3CBNew.
        StrSql = "alter table FormNo3CANew add [txtCAPAN3CA] nvarchar(50) Null"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table FormNo3CBNew add [txtCAPAN3CB] nvarchar(50) Null"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The IntraDay pair goes to FinPLIndOrHUF here and FinPLFirm next; FinPLCompany gets no
        ' such columns in this routine.
        StrSql = "Alter TABLE [FinPLIndOrHUF] Add [IntraDayTurnover] [numeric](18, 0) NULL,[IntraDayIncome] [numeric](18, 0) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "Alter TABLE [FinPLFirm] Add [IntraDayTurnover] [numeric](18, 0) NULL,[IntraDayIncome] [numeric](18, 0) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Converts AdvOther to numeric(18,0), but the add that creates AdvOther and AdvITAct as
        ' nvarchar(100) comes two statements later. On a table lacking them, the first call skips
        ' both conversions and adds them as text; the next call converts them. Text that is not a
        ' number, such as 'n/a', makes the conversion fail, and that column stays nvarchar(100).
        StrSql = "Alter Table [FinBSIndOrHUF] alter Column [AdvOther] numeric(18,0)NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The same conversion for AdvITAct, in its own command so that a failed AdvOther
        ' conversion does not block it.
        StrSql = "Alter Table [FinBSIndOrHUF] alter Column [AdvITAct] numeric(18,0)NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' A multi-column add, all or nothing. Once either column exists this fails on every call,
        ' leaving the two conversions above as the only statements still acting on these columns.
        StrSql = "alter TABLE [FinBSIndOrHUF] Add [AdvITAct] NVARCHAR (100) NULL,[AdvOther] NVARCHAR (100) NULL"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' clause44 on Form3CDMain allows up to 200 characters; longer text raises a truncation
        ' error on insert or update.
        StrSql = "alter table Form3CDMain add [clause44] nvarchar (200) Null"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Adds PropAggDep as numeric(18,0); the FLOAT conversion near the top of the routine acts
        ' on it from the next call onward.
        StrSql = "alter table FinDepreciationSheet add [PropAggDep] [numeric](18, 0) Null"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The Aadhar columns for FormNo3CBNew and Form3CDMain get distinct prefixes (CB3 and CD3),
        ' each up to 100 characters.
        StrSql = "alter table FormNo3CBNew add [CB3Aadhar] nvarchar(100) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDMain add [CD3Aadhar] nvarchar(100) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Copyof, Other_Act and CA3DateofSigning each go on FormNo3CANew in their own statement.
        ' Other_Act is nvarchar(max); the other two are capped at 50 and 100 characters.
        StrSql = "alter table FormNo3CANew add [Copyof] nvarchar(50) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table FormNo3CANew add [Other_Act] nvarchar(max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table FormNo3CANew add [CA3DateofSigning] nvarchar(100) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Adds Aadhar as nvarchar(100) to Form3CDPoint31a. A later statement in this routine adds
        ' the same name to the same table as nvarchar(max). Whichever runs first defines the
        ' column and the other fails; in this order it is nvarchar(100).
        StrSql = "alter table Form3CDPoint31a add [Aadhar] nvarchar(100) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDPoint31bNew add [Aadhar] nvarchar(100) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Form3CDPoint31d and 31e are created only lower down, so their Aadhar columns arrive on
        ' the call after creation.
        StrSql = "alter table Form3CDPoint31d add [Aadhar] nvarchar(100) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDPoint31e add [Aadhar] nvarchar(100) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' NameOfPayee is already in the CREATE for Form3CDPoint31Bc, so this add only changes an
        ' older table built without it.
        StrSql = "alter table Form3CDPoint31Bc add [NameOfPayee] nvarchar(max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' AssessedAmt is text of up to 100 characters. A batch lower down re-declares the same
        ' type, which leaves it unchanged.
        StrSql = "alter table Form3CDLandBuildingTransfer add [AssessedAmt] [nvarchar](100) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Five whole-number columns on Form3CDDepreciationMain in one statement; the missing space
        ' between AddPutToUseMore180Day and its type is accepted. Any one existing name blocks all
        ' five, while adjustmentWDVIntan below, being separate, is not blocked by them.
        StrSql = "alter table Form3CDDepreciationMain add [AddPutToUseLess180Day] [numeric](18, 0) Null,[AddPutToUseMore180Day][numeric](18, 0) Null,[Deletionmore180day] [numeric](18, 0) Null,[Deletionless180day] [numeric](18, 0) Null,[OthAdjust] [numeric](18, 0) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Separate from the five above, so it is added even when those already exist.
        StrSql = "alter table Form3CDDepreciationMain add [adjustmentWDVIntan] [numeric](18, 0) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' DeletionChk goes to both the Form3CD and the Fin depreciation deduction tables. Each is
        ' created lower down without it, so both get it on a later call.
        StrSql = "alter table Form3CDDepreciationDeduction add [DeletionChk] nvarchar(10) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table FinDepreciationDeduction add [DeletionChk] nvarchar(10) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Six address columns for FormNo3CANew in one all-or-nothing add. The CA3 prefix keeps
        ' them apart from the CB3 set added to FormNo3CBNew next.
        StrSql = "alter table FormNo3CANew add CA3District [nvarchar] (max) Null,CA3Postoffice [nvarchar] (Max) NULL,[CA3Country][nvarchar] (Max) NULL,[CA3VerDistrict] [nvarchar] (Max) NULL,[CA3VerPostoffice] [nvarchar] (Max) NULL,[CA3VerCountry] [nvarchar] (Max) NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table FormNo3CBNew add CB3District [nvarchar] (max) Null,CB3Postoffice [nvarchar] (Max) NULL,[CB3Country] [nvarchar] (Max) NULL,[CB3VerDistrict] [nvarchar] (Max) NULL,[CB3VerPostoffice] [nvarchar] (Max) NULL,[CB3VerCountry] [nvarchar] (Max) NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Starts a run that adds Aadhar as nvarchar(max) to each detail table, one statement per
        ' table. A table that already has the column, or does not exist yet, fails on its own.
        StrSql = "alter table Form3CD40aiDetailsTaxNotDeducted add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CD40aiDetailsTaxDeductedNotPaid add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CD40aiiDetailsTaxNotDeducted add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CD40aiiDetailsTaxDeductedNotPaid add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CD21iiiA add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Form3CD21iiib here is spelled Form3CD21iiiB in its CREATE lower down; the two names meet
        ' only when the database collation compares identifiers without regard to case.
        StrSql = "alter table Form3CD21iiib add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' A second Aadhar add for Form3CDPoint31a, this time nvarchar(max). Where the earlier
        ' nvarchar(100) add already ran, this one fails and the column stays nvarchar(100).
        StrSql = "alter table Form3CDPoint31a add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Both 40A3 disallowance tables get Aadhar. Each is created lower down, so the column
        ' appears on the call after creation.
        StrSql = "alter table Form3CDDisallowance40A3_A add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDDisallowance40A3_B add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDRelatedPartyTransaction add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDPoint28 add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDPoint29 add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDPoint30 add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Form3CDPoint31Ba through 31Bd are all created near the end of this routine, so these
        ' Aadhar adds apply from the second call on a new database.
        StrSql = "alter table Form3CDPoint31Ba add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDPoint31Bb add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDPoint31Bc add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDPoint31Bd add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The plain Form3CDPoint31b receives Aadhar separately from 31bNew above; they are
        ' different tables.
        StrSql = "alter table Form3CDPoint31b add Aadhar [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Four columns in one add on Form3CDBooksMaintained. State is not among them because that
        ' table's CREATE already has State; including it would make the whole add fail on tables
        ' built by that CREATE.
        StrSql = "alter table Form3CDBooksMaintained add Aadhar [nvarchar] (max) Null, [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Form3CDMain gets Country, PostOffice and AddArea. Its CREATE carries CompanyState rather
        ' than State, and no State is added here.
        StrSql = "alter table Form3CDMain add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Form3CDLandBuildingTransfer already has State in its CREATE, so only the three other
        ' address columns are listed.
        StrSql = "alter table Form3CDLandBuildingTransfer add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The 40a and 40aii detail tables are created with City and Pin but no State, so State is
        ' added along with the other three; four names, all or nothing.
        StrSql = "alter table Form3CD40aiDetailsTaxNotDeducted add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null,State [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CD40aiDetailsTaxDeductedNotPaid add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null ,State [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CD40aiiDetailsTaxNotDeducted add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null,State [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CD40aiiDetailsTaxDeductedNotPaid add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null,State [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CD21iiiA add  [Country] [nvarchar] (max) Null,PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null,State [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CD21iiib add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null ,State [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Five columns at once, including Aadhar, for Form3CDAmountInadmissible40a. That table has
        ' no separate Aadhar add, so this statement is its only route to that column.
        StrSql = "alter table Form3CDAmountInadmissible40a add [Aadhar] [nvarchar] (max) Null,  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null ,State [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' As with BooksMaintained, State is left out because Form3CDPoint30's CREATE already lists
        ' it.
        StrSql = "alter table Form3CDPoint30 add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' SrNo must be set on every row but is not a key; Particulars and Disclosure are unbounded
        ' text.
        StrSql = "CREATE TABLE [dbo].[FinICDSMaster] ([SrNo] [bigint] Not NULL,[Particulars] [nvarchar](max) NULL,[Disclosure] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Two more whole-number columns on Form3CDDepreciationMain, separate from the five-column
        ' add and the adjustmentWDVIntan add above.
        StrSql = "alter table Form3CDDepreciationMain add adjustment [numeric](18, 0) Null,adjustmentWrittenDown [numeric](18, 0) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' assignFlag and assignFlagType hold up to 20 characters each.
        StrSql = "alter table Form3CDMain add assignFlag [nvarchar] (20) Null,assignFlagType [nvarchar] (20) NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Whole-number columns. Form3CDPoint32a's CREATE stores its other amounts as float, so
        ' these two round to whole numbers where the others keep fractions.
        StrSql = "alter table Form3CDPoint32a add allnotSection115baa [numeric](18, 0) Null,amtAdjusted [numeric](18, 0) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' AssesseeNo and FY are required on each row, but no key is declared, so duplicate pairs
        ' are possible; AutoDepPL holds up to ten characters.
        StrSql = "CREATE TABLE [dbo].[FinDeskOption] ([AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](10) Not NULL,[AutoDepPL] [nvarchar](10) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Both columns already appear in the CREATE for FinDepreciationSheet, so this changes only
        ' older tables. The FLOAT conversions near the top then act on them from the next call.
        StrSql = "Alter Table FinDepreciationSheet add [DepDisallow] [numeric](18, 0) Null,[NetDepreciation] [numeric](18, 0) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' MoreThan50 is text of up to 50 characters and is not in the CREATE, so a new table gets
        ' it on the second call.
        StrSql = "Alter Table FinDepreciationSheet add [MoreThan50] [nvarchar] (50) NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' RowId is an identity that starts at 1 and steps by 1, and the clustered primary key on
        ' it orders rows by RowId. UseFullLife is text of up to four characters here, unlike the
        ' int column of the same name in FinDepComAct below.
        StrSql = "CREATE TABLE [dbo].[FinAssetComAct]([RowId] [bigint] IDENTITY(1,1) Not NULL,[AssetName] [nvarchar](Max) NULL,[Assetcategory] [nvarchar](Max) NULL,[UseFullLife][nvarchar](4) Null, CONSTRAINT [PK_FinAssetComAct] PRIMARY KEY CLUSTERED ([RowId]Asc ))"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' FillDepListComAct runs right after FinAssetComAct's CREATE, so the table exists by now,
        ' whether it was just created or already there. The handler means it is called on every
        ' invocation, not only when the CREATE succeeds.
        FillDepListComAct()

        ' RowId is again an identity primary key. The money fields and DepRate are numeric(18,0),
        ' so a rate of 6.33 is stored as 6 and 9.5 as 10. PurchaseDate and SaleDate are
        ' ten-character text, not date columns.
        StrSql = "CREATE TABLE [dbo].[FinDepComAct]([RowId] [bigint] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](10) Not NULL,[AssetType] [nvarchar](max) NULL,[AssetName] [nvarchar](max) NULL,[PurchaseDate] [nvarchar](10) NULL,[OriginalCost] [numeric](18, 0) NULL,[WDV] [numeric](18, 0) NULL,[AdditionAmount] [numeric](18, 0) NULL,[UseFullLife] [int] NULL,[SalvageValue] [numeric](18, 0) NULL,[DepreciableValue] [numeric](18, 0) NULL,[SaleAmount] [numeric](18, 0) NULL,[SaleDate] [nvarchar](10) NULL,[BalanceDays] [bigint] NULL,[DayUsed] [bigint] NULL,[DepRate] [numeric](18, 0) NULL,[DepAmount] [numeric](18, 0) NULL,[NetBlock] [numeric](18, 0) NULL,CONSTRAINT [PK_FinDepComAct] PRIMARY KEY CLUSTERED ([RowId]Asc ))"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Expenditure and TotDepreciation are separate adds, so one existing column does not block
        ' the other.
        StrSql = "Alter Table FinDepreciationSheet add Expenditure [numeric](18, 0) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "Alter Table FinDepreciationSheet add TotDepreciation [numeric](18, 0) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' 31e and 31d share the same layout: DepositorPanNo is capped at ten characters and
        ' AmtDeposit is float.
        StrSql = "CREATE TABLE [dbo].[Form3CDPoint31e]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DepositorName] [nvarchar](max) NULL,[DepositorAddress] [nvarchar](max) NULL,[DepositorPanNo] [nvarchar](10) NULL,[AmtDeposit] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint31d]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DepositorName] [nvarchar](max) NULL,[DepositorAddress] [nvarchar](max) NULL,[DepositorPanNo] [nvarchar](10) NULL,[AmtDeposit] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' 31bNew is created here, below the alters that add NatureOfAmt, PleaseSpecifyB and Aadhar
        ' to it. That is why those columns appear only on the call after this one.
        StrSql = "CREATE TABLE [dbo].[Form3CDPoint31bNew]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[ReceiverName] [nvarchar](max) NULL,[ReceiverAddress] [nvarchar](max) NULL,[ReceiverPanNo] [nvarchar](10) NULL,[AmtAccepted] [float] NULL,[OsAccPy] [nvarchar](max) NULL,[LoanDepChqDrftType] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' LoanDepChqDrftType for 31a and RepaymentChqDraftType for 31b are text of up to 200
        ' characters; both tables are created lower down.
        StrSql = "Alter Table Form3CDPoint31a add LoanDepChqDrftType nvarchar(200) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "Alter Table Form3CDPoint31b add RepaymentChqDraftType nvarchar(200) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' This CREATE has no SrNo; the next statement adds it. Because the add comes after the
        ' create, a new database gets SrNo in the same call.
        StrSql = "CREATE TABLE [dbo].[Form3CDDetailsOfDeviation13F]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Particulars] [nvarchar](500) NULL,[Disclosure] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "Alter Table Form3CDDetailsOfDeviation13F add SrNo [bigint] Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' NetEffect is float on Form3CDDetailsOfDeviation, a different table from the 13F one just
        ' created. Form3CDDetailsOfDeviation itself is created lower down.
        StrSql = "alter table Form3CDDetailsOfDeviation add NetEffect float Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "alter table Form3CDProfitIncluded add Description nvarchar(max) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' ProfitRatio is int in the CREATE below. Converting it to nvarchar(20) keeps every
        ' existing value as text, so 25 becomes '25'.
        StrSql = "alter table Form3CDFirmProfitRatio alter column ProfitRatio nvarchar(20) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' FinPLCompany's CREATE already contains ProfitAfterTax, so this only affects older
        ' company tables.
        StrSql = "alter table FinPLCompany add ProfitAfterTax [numeric](18, 0) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Asset is already nvarchar(Max) in the CREATE. On an older table lacking the column this
        ' fails, and the add of Asset lower down supplies it.
        StrSql = "alter table FinDepreciationSheet alter column Asset nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Three whole-number columns for FinPLFirm; the missing spaces before the types are
        ' accepted. They reach a new firm table on the second call.
        StrSql = "Alter Table [FinPLFirm] Add [SalaryRenumeration][numeric](18, 0) NULL,[InterestAmountInindia][numeric](18, 0) NULL,[InterestOthersInIndia][numeric](18, 0) NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Form3CDGoodsTraded's CREATE already holds both columns as float, so on tables built by
        ' it this add fails and is skipped.
        StrSql = "alter table Form3CDGoodsTraded add  PurchasePreviousYr float Null,SalesPreviousYr float Null "
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CD40aiDetailsTaxDeductedNotPaid
        StrSql = "alter table Form3CD40aiDetailsTaxDeductedNotPaid alter column DateOfPayment nvarchar(max)"
        ' Each string is appended with no space, semicolon or GO between statements. T-SQL still
        ' splits them, because the closing parenthesis ends one statement and the next keyword
        ' starts another. The whole string goes to the server as one batch.
        StrSql = StrSql + "alter table Form3CD40aiDetailsTaxDeductedNotPaid alter column NatureOfPayment nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiDetailsTaxDeductedNotPaid alter column NameOfPayee nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiDetailsTaxDeductedNotPaid alter column Address1 nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiDetailsTaxDeductedNotPaid alter column Address2 nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiDetailsTaxDeductedNotPaid alter column City nvarchar(max)"
        ' One command carries all six widenings. If the server raises an error, the handler treats
        ' it as a single failure. Which statements in the batch had already run, or still run
        ' afterward, is decided by how SQL Server treats that error, not by this code.
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CD40aiDetailsTaxNotDeducted
        StrSql = "alter table Form3CD40aiDetailsTaxNotDeducted alter column DateOfPayment nvarchar(max)"
        ' The same six widenings for the not-deducted table. DateOfPayment grows from nvarchar(10)
        ' and City from nvarchar(250) to max. Columns that are already max are re-declared with
        ' the same type, which changes nothing.
        StrSql = StrSql + "alter table Form3CD40aiDetailsTaxNotDeducted alter column NatureOfPayment nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiDetailsTaxNotDeducted alter column NameOfPayee nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiDetailsTaxNotDeducted alter column Address1 nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiDetailsTaxNotDeducted alter column Address2 nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiDetailsTaxNotDeducted alter column City nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CD40aiiDetailsTaxDeductedNotPaid
        StrSql = "alter table Form3CD40aiiDetailsTaxDeductedNotPaid alter column DateOfPayment nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiiDetailsTaxDeductedNotPaid alter column NatureOfPayment nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiiDetailsTaxDeductedNotPaid alter column NameOfPayee nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiiDetailsTaxDeductedNotPaid alter column Address1 nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiiDetailsTaxDeductedNotPaid alter column Address2 nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiiDetailsTaxDeductedNotPaid alter column City nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CD40aiiDetailsTaxNotDeducted
        StrSql = "alter table Form3CD40aiiDetailsTaxNotDeducted alter column DateOfPayment nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiiDetailsTaxNotDeducted alter column NatureOfPayment nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiiDetailsTaxNotDeducted alter column NameOfPayee nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiiDetailsTaxNotDeducted alter column Address1 nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiiDetailsTaxNotDeducted alter column Address2 nvarchar(max)"
        StrSql = StrSql + "alter table Form3CD40aiiDetailsTaxNotDeducted alter column City nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDAmountAdmissible
        StrSql = "alter table Form3CDAmountAdmissible alter column SectionName nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDAmountDebited
        StrSql = "alter table Form3CDAmountDebited alter column Nature nvarchar(max)"
        ' Nature and Particular are already nvarchar(max) in Form3CDAmountDebited's CREATE, so on
        ' tables built by it this batch only restates their type.
        StrSql = StrSql + "alter table Form3CDAmountDebited alter column Particular nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDAmountInadmissible40a
        StrSql = "alter table Form3CDAmountInadmissible40a alter column DateOfPayment nvarchar(max)"
        ' For Form3CDAmountInadmissible40a only DateOfPayment (nvarchar(10)) and City
        ' (nvarchar(250)) actually widen; the address and payee columns are already max.
        StrSql = StrSql + "alter table Form3CDAmountInadmissible40a alter column NameOfPayee nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDAmountInadmissible40a alter column Address1 nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDAmountInadmissible40a alter column Address2 nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDAmountInadmissible40a alter column City nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDAmountInadmissible40b40ba
        StrSql = "alter table Form3CDAmountInadmissible40b40ba alter column Particular nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDAmountInadmissible40b40ba alter column SectionName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDAmountInadmissible40b40ba alter column Computation nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDAuditClause
        StrSql = "alter table Form3CDAuditClause alter column ClauseSection nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDBooksExamined
        StrSql = "alter table Form3CDBooksExamined alter column BooksOfAccount nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDBooksMaintained
        StrSql = "alter table Form3CDBooksMaintained alter column BooksMaintained nvarchar(max)"
        ' City and State widen from nvarchar(250); BooksMaintained is already max.
        StrSql = StrSql + "alter table Form3CDBooksMaintained alter column City nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDBooksMaintained alter column State nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDBooksPrescribed
        StrSql = "alter table Form3CDBooksPrescribed alter column BooksPrescribed nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDByProduct
        StrSql = "alter table Form3CDByProduct Add Unit nvarchar(200) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' ItemName and Unit both end as nvarchar(max), so Unit goes from 50 characters to
        ' unbounded.
        StrSql = "alter table Form3CDByProduct alter column ItemName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDByProduct alter column Unit nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDCapitalReceipt
        StrSql = "alter table Form3CDCapitalReceipt alter column Description nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDCENVATAvailedUtilized
        StrSql = "alter table Form3CDCENVATAvailedUtilized alter column CENVAT nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDCENVATAvailedUtilized alter column TreatmentInPL nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDChangeInFirmProfitRatio
        StrSql = "alter table Form3CDChangeInFirmProfitRatio alter column DateOfChange nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDChangeInFirmProfitRatio alter column PartnerName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDChangeInFirmProfitRatio alter column TypeOfChange nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDChangeInFirmProfitRatio alter column Remarks nvarchar(max)"
        ' This batch also re-declares AssessedAmt on Form3CDLandBuildingTransfer as nvarchar(100).
        ' Because it shares a batch with the profit-ratio statements, what happens to it on a
        ' failing call is tied to what happens to them.
        StrSql = StrSql + "alter table Form3CDLandBuildingTransfer alter column AssessedAmt [nvarchar](100) Null"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDChangeInNatureofBusiness
        StrSql = "alter table Form3CDChangeInNatureofBusiness alter column Business nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDChangeInNatureofBusiness alter column Sector nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDChangeInNatureofBusiness alter column Subsector nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDChangeInNatureofBusiness alter column BusinessCode nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDCreditDrawbacks
        StrSql = "alter table Form3CDCreditDrawbacks alter column Description nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDDeductionInadmissible14A
        StrSql = "alter table Form3CDDeductionInadmissible14A alter column Description nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDDeemedProfit32AC_33AB_33ABA_33AC
        StrSql = "alter table Form3CDDeemedProfit32AC_33AB_33ABA_33AC alter column SectionName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDDeemedProfit32AC_33AB_33ABA_33AC alter column Description nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDDemandAndRefund
        StrSql = "alter table Form3CDDemandAndRefund alter column DemadOrRefund nvarchar(max)"
        ' DateOfDemandRefund widens from nvarchar(10); DemadOrRefund is already max in the CREATE.
        StrSql = StrSql + "alter table Form3CDDemandAndRefund alter column DateOfDemandRefund nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDDepreciationAddition
        StrSql = "alter table Form3CDDepreciationAddition alter column DateOfPurchase nvarchar(max)"
        ' Both date columns of Form3CDDepreciationAddition widen from nvarchar(10) to max, so
        ' longer date text no longer raises a truncation error.
        StrSql = StrSql + "alter table Form3CDDepreciationAddition alter column DatePutToUse nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDDepreciationDeduction
        StrSql = "alter table Form3CDDepreciationDeduction alter column SaleDate nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDDepreciationMain
        StrSql = "alter table Form3CDDepreciationMain alter column BlockOfAsset nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDDepreciationMain alter column DeprCode nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDDetailsOf115O
        StrSql = "alter table Form3CDDetailsOf115O alter column DateOfPayment nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDDetailsOfDeviation
        StrSql = "alter table Form3CDDetailsOfDeviation alter column Particulars nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDDisallowance40A3_A
        StrSql = "alter table Form3CDDisallowance40A3_A alter column DateOfPayment nvarchar(max)"
        ' 40A3_A and 40A3_B below take identical changes, and DateOfPayment is the only column
        ' that actually grows.
        StrSql = StrSql + "alter table Form3CDDisallowance40A3_A alter column NatureOfPayment nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDDisallowance40A3_A alter column NameOfPayee nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDDisallowance40A3_B
        StrSql = "alter table Form3CDDisallowance40A3_B alter column DateOfPayment nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDDisallowance40A3_B alter column NatureOfPayment nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDDisallowance40A3_B alter column NameOfPayee nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDEmployeeContributionReceived
        StrSql = "alter table Form3CDEmployeeContributionReceived alter column NatureOfFund nvarchar(max)"
        ' DueDateForPayment and ActualDateOfPayment widen from ten characters; NatureOfFund is
        ' already max.
        StrSql = StrSql + "alter table Form3CDEmployeeContributionReceived alter column DueDateForPayment nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDEmployeeContributionReceived alter column ActualDateOfPayment nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDEscalationClaims
        StrSql = "alter table Form3CDEscalationClaims alter column Description nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDFinishedProducts
        StrSql = "alter table Form3CDFinishedProducts alter column ItemName nvarchar(max)"
        ' Form3CDFinishedProducts uses UnitOfMeasure while Form3CDFinishProduct below uses Unit.
        ' The two tables have different column names, hence separate batches.
        StrSql = StrSql + "alter table Form3CDFinishedProducts alter column UnitOfMeasure nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDFinishProduct
        StrSql = "alter table Form3CDFinishProduct alter column ItemName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDFinishProduct alter column Unit nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDFirmProfitRatio
        StrSql = "alter table Form3CDFirmProfitRatio alter column PartnerName nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDGoodsTraded
        StrSql = "alter table Form3CDGoodsTraded alter column ItemName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDGoodsTraded alter column UnitOfMeasure nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDIncomeExpenditureToPL
        StrSql = "alter table Form3CDIncomeExpenditureToPL alter column Type nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDIncomeExpenditureToPL alter column Particulars nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDIncomeExpenditureToPL alter column PriorPeriod nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDIndirectTax
        StrSql = "alter table Form3CDIndirectTax alter column TypeOfIndirectTax nvarchar(max)"
        ' RegistrationNo and StateName grow from nvarchar(250); the other two are already max.
        StrSql = StrSql + "alter table Form3CDIndirectTax alter column RegistrationNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDIndirectTax alter column StateName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDIndirectTax alter column OtherIndirectTax nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDItemSection28
        StrSql = "alter table Form3CDItemSection28 alter column Description nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDLandBuildingTransfer
        StrSql = "alter table Form3CDLandBuildingTransfer alter column City nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDLandBuildingTransfer alter column State nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDLiabilityofContingentNature
        StrSql = "alter table Form3CDLiabilityofContingentNature alter column Description nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDMain
        StrSql = "alter table Form3CDMain alter column FirstName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column MiddleName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column LastName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column City nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column CompanyState nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo4YesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cboStatus nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column txtFormPlace nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cboCAName2 nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column txtDesignation nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column txtCAFirstName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column txtCAMiddleName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column txtCALastName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column txtCAFirmName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column txtCACity nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cboCAState nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column txtCAMembershipNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column txtFRN nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo9aYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo9bYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo10bYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo11aYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo12YesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cboMethodOfAccounting nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo13cYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo13dYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo14bYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column txtMethodOfValuation nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo21dAYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo21dBYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo27aYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo28YesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo26YesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo29YesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo30YesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo31CYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo32bYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo32cYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo32dYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo32eYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo33YesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo34aYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo34bYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo34cYesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo37YesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo38YesNo nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDMain alter column cbo39YesNo nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDMethodOfAccountingChange
        StrSql = "alter table Form3CDMethodOfAccountingChange alter column Particular nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDMethodofDeviationChange
        StrSql = "alter table Form3CDMethodofDeviationChange alter column Particular nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDNatureOfBusiness
        StrSql = "alter table Form3CDNatureOfBusiness alter column Sector nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDNatureOfBusiness alter column Subsector nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDNatureOfBusiness alter column BusinessCode nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDOtherItemOfIncome
        StrSql = "alter table Form3CDOtherItemOfIncome alter column Description nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDPara25
        StrSql = "alter table Form3CDPara25 alter column NatureOfLoss nvarchar(max)"
        ' AmountAssessed changes from nvarchar(20) to max. SrNo is not in this batch and stays a
        ' single character.
        StrSql = StrSql + "alter table Form3CDPara25 alter column AmountAssessed nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDPara25 alter column Remarks nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDPara25 alter column FormType nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDPayment
        StrSql = "alter table Form3CDPayment alter column PersonName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDPayment alter column NatureOfPayment nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDPoint28
        StrSql = "alter table Form3CDPoint28 alter column NameOfPerson nvarchar(max)"
        ' CIN grows from nvarchar(50); NameOfPerson and NameOfCompany are already max.
        StrSql = StrSql + "alter table Form3CDPoint28 alter column NameOfCompany nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDPoint28 alter column CIN nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDPoint29
        StrSql = "alter table Form3CDPoint29 alter column NameOfPerson nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDPoint30
        StrSql = "alter table Form3CDPoint30 alter column NameOfPerson nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDPoint30 alter column City nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDPoint30 alter column State nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDPoint31a
        StrSql = "alter table Form3CDPoint31a alter column NameOfLender nvarchar(max)"
        ' WhetherSquarUp grows from ten characters and WhetherAccepted from 250.
        StrSql = StrSql + "alter table Form3CDPoint31a alter column WhetherSquarUp nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDPoint31a alter column WhetherAccepted nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDPoint31b
        StrSql = "alter table Form3CDPoint31b alter column NameOfPayee nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDPoint31b alter column WhetherByCheque nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDPoint32a
        StrSql = "alter table Form3CDPoint32a alter column OrdeNoAndDate nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDPoint33
        StrSql = "alter table Form3CDPoint33 alter column SectionName nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDPoint34a
        StrSql = "alter table Form3CDPoint34a alter column SectionName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDPoint34a alter column NatureOfPayment nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDPoint34b
        StrSql = "alter table Form3CDPoint34b alter column TypeOfForm nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDPoint34c
        StrSql = "alter table Form3CDPoint34c alter column DateOfPayment nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDProfitIncluded
        StrSql = "alter table Form3CDProfitIncluded alter column RelevantSection nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDProfitSection41
        StrSql = "alter table Form3CDProfitSection41 alter column NameOfParty nvarchar(max)"
        ' SectionName grows from nvarchar(100); the other three are already max.
        StrSql = StrSql + "alter table Form3CDProfitSection41 alter column SectionName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDProfitSection41 alter column DescriptionOfTransaction nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDProfitSection41 alter column Computation nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDRawMaterial
        StrSql = "alter table Form3CDRawMaterial alter column ItemName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDRawMaterial alter column Unit nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDRawMaterials
        StrSql = "alter table Form3CDRawMaterials alter column ItemName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDRawMaterials alter column UnitOfMeasure nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'FormNo3CANew
        StrSql = "alter table FormNo3CANew alter column txtCompName nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtAddress1 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtAddress2 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtCity nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column cboCompanyState nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column CboIWe nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column CboConductedBy nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column cboMyOurTheir nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column ConductedBy nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column Act nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column ReportDate nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column BeginingFrom nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column EndingOn nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column BalanceSheetAt nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column cboPLIncomeExpenditure1 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column cboPLIncomeExpenditure2 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column cboCAName2 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtCAFirstName nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtCAMiddleName nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtCALastName nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtCADesignation nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtCAFirmName nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtMemberShipNo nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtFRN nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtCAAddress1 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtCAAddress2 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column txtCACity nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column cboCAState nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column FormPlace nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CANew alter column FormDate nvarchar(max)"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'FormNo3CAObservation
        StrSql = "alter table FormNo3CAObservation alter column Observation nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'FormNo3CBNew
        StrSql = "alter table FormNo3CBNew alter column cboIWe1 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column mskBSDate nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboPLExpenditure1 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtBeginningFrom nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtEndingOn nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCompFirstName nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCompMiddleName nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCompLastName nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCompAddress1 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCompAddress2 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCompCity nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboCompanyState nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboIWe2 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboPLExpenditure2 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtHeadOfficeAt nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtBranchNo nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboIWe3 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtObservation1 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboIWe4 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboMyOur1 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboMyOur2 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboMyOur3 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboMyOur4 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboMyOur5 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboMeUs1 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtYearEnd nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboPLExpenditure3 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboProfitLoss nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboDefit nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboMyOur6 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboMyOur7 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboMeUs2 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column cboCAName2 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCAFirstName nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCAMiddleName nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCALastName nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCAFirmName nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCAAddress1 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCAAddress2 nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCACity nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCAState nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCAMemNo nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCAFRN nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtPlace nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column mskDate nvarchar(max)"
        StrSql = StrSql + "alter table FormNo3CBNew alter column txtCADesignation nvarchar(max)"

        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'FormNo3CBObservation
        StrSql = "alter table FormNo3CBObservation alter column Observation nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDSumPaidToEmployees
        StrSql = "alter table Form3CDSumPaidToEmployees alter column Description nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDStockInTrade
        StrSql = "alter table Form3CDStockInTrade alter column CapitalAsset nvarchar(max)"
        ' CostOfAcq is already text in its CREATE; DateOfAcquisition grows from ten characters.
        StrSql = StrSql + "alter table Form3CDStockInTrade alter column DateOfAcquisition nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDStockInTrade alter column CostOfAcq nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDSection43B
        StrSql = "alter table Form3CDSection43B alter column Clause nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDSection43B alter column SectionName nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDSection43B alter column NatureOfLibility nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        'Form3CDRelatedPartyTransaction
        StrSql = "alter table Form3CDRelatedPartyTransaction alter column NameOfRelatedParty nvarchar(max)"
        ' Only the name, Relation and nature columns widen; PAN keeps its ten-character limit.
        StrSql = StrSql + "alter table Form3CDRelatedPartyTransaction alter column Relation nvarchar(max)"
        StrSql = StrSql + "alter table Form3CDRelatedPartyTransaction alter column NatureOfTransaction nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' FinLHSAccountParticulars and FinRHSAccountParticulars are created here and again lower
        ' down with the same column lists. Whichever CREATE runs first makes the table; the other
        ' fails and is skipped.
        StrSql = "CREATE TABLE [dbo].[FinLHSAccountParticulars](AccountGroupID bigint Null ,[AccountParticulars] [nvarchar](Max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[FinRHSAccountParticulars](AccountGroupID bigint NULL,[AccountParticulars] [nvarchar](Max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Supplies Asset to an older FinDepreciationSheet that lacks it. On tables from the CREATE
        ' the column already exists and this fails.
        StrSql = "Alter Table [FinDepreciationSheet] Add [Asset][nvarchar](Max) NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' No NULL or NOT NULL is written, so the new column's nullability follows the session's
        ' ANSI null default.
        StrSql = "alter table Form3CDPoint34b Add [ListDetailsTransactions] nvarchar(max)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' OldProfitRatio and NewProfitRatio are int in the CREATE lower down. numeric(18,2) keeps
        ' two decimals, so 33.33 is stored as written and an existing 25 becomes 25.00. On a new
        ' database this applies on the second call.
        StrSql = "Alter Table [Form3CDChangeInFirmProfitRatio] alter Column [OldProfitRatio] numeric(18,2)NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "Alter Table [Form3CDChangeInFirmProfitRatio] alter Column [NewProfitRatio] numeric(18,2)NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' TablePrint holds ten generic text columns per row, tagged by AssesseeNo and AY, with no
        ' key declared.
        StrSql = "CREATE TABLE [dbo].[TablePrint]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Description] [nvarchar](max) NULL,[Col1] [nvarchar](max) NULL,[Col2] [nvarchar](max) NULL,[Col3] [nvarchar](max) NULL,[Col4] [nvarchar](max) NULL,[Col5] [nvarchar](max) NULL,[Col6] [nvarchar](max) NULL,[Col7] [nvarchar](max) NULL,[Col8] [nvarchar](max) NULL,[Col9] [nvarchar](max) NULL,[Col10] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' ColName and RowName are int columns. FY allows 50 characters here, against ten in most
        ' other tables.
        StrSql = "CREATE TABLE [dbo].[FinAccountSheetFormula]([AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](50) Not NULL,[AccountID] [nvarchar](max) NULL,[ColName] [int] NULL,[RowName] [int] NULL,[AccountFormula] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The table name starts with a digit, so it must stay in square brackets in every
        ' statement that names it; without them the SQL does not parse.
        StrSql = "CREATE TABLE [dbo].[3CDDefaultValueOnPrint]([Clause] [nvarchar](100) NULL,DefaultValue [nvarchar](Max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Amounts are text here: LAmt1, LAmt2, RAmt1 and RAmt2 hold at most 20 characters each.
        ' LTo and RBy start at ten characters and are widened by the two statements that follow.
        StrSql = "CREATE TABLE [dbo].[FinAccountSheet]([AssesseeNo] [bigint] NULL,[FY] [nvarchar](10) NULL,AccountID [nvarchar](200) NULL,LTo [nvarchar](10) NULL,ToTag [nvarchar](10) NULL,LParticulars [nvarchar](Max) NULL,LPTag [nvarchar](10) NULL,LAmt1 [nvarchar](20) NULL,LAmt1Tag [nvarchar](10) NULL,LAmt2 [nvarchar](20) NULL,LAmt2Tag [nvarchar](10) NULL,RBy [nvarchar](10) NULL,ByTag [nvarchar](10) NULL,RParticulars [nvarchar](Max) NULL,RPTag [nvarchar](10) NULL,RAmt1 [nvarchar](20) NULL,RAmt1Tag [nvarchar](10) NULL,RAmt2 [nvarchar](20) NULL,RAmt2Tag [nvarchar](20) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Runs after the CREATE, so a new FinAccountSheet has LTo as nvarchar(MAX) by the end of
        ' the first call.
        StrSql = "alter table [FinAccountSheet] alter column [LTo] nvarchar(MAX) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd1.ExecuteNonQuery()
        cmd1 = Nothing

        StrSql = "alter table [FinAccountSheet] alter column [RBy] nvarchar(MAX) Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd1.ExecuteNonQuery()
        cmd1 = Nothing

        ' SrNo is not in the CREATE and is added right after it, so it too arrives on the first
        ' call.
        StrSql = "alter table FinAccountSheet add SrNo int Null"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd1.ExecuteNonQuery()
        cmd1 = Nothing

        ' The column Discription keeps that spelling, and queries must use it. Amount is
        ' numeric(18,0), so it holds whole numbers only.
        StrSql = "CREATE TABLE [dbo].[FinAmountDetails]([AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](10) NULL,[Header] [nvarchar](max) NULL,[BusinessName] [nvarchar](max) NULL,[AccountType] [nvarchar](max) NULL,[Discription] [nvarchar](max) NULL,[Amount] [numeric](18, 0) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' AccountName is capped at 50 characters. With IGNORE_DUP_KEY = OFF, an insert that
        ' repeats an existing ID raises an error instead of being silently dropped.
        StrSql = "CREATE TABLE [dbo].[FinAccountNames]([ID] [int] IDENTITY(1,1) Not NULL,[AccountName] [nvarchar](50) NULL,[AccountGroupID] [nvarchar](Max) NULL,CONSTRAINT [PK_FinAccountNames] PRIMARY KEY CLUSTERED([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON));"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' DepRate2018 is listed without NULL or NOT NULL. It is the column counted at the end of
        ' this routine, where only non-NULL values count.
        StrSql = "CREATE TABLE [dbo].[FinAssetNames]([ID] [bigint] IDENTITY(1,1) Not NULL,[AssetNames] [nvarchar](Max) NULL,[AssetBlock] [nvarchar](Max) NULL,[DepreciationRate][nvarchar](Max) NULL,[DepRate2018][nvarchar](Max),CONSTRAINT [PK_FinAssetNames] PRIMARY KEY CLUSTERED([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON));"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[FinLHSAccountParticulars](AccountGroupID bigint NULL,[AccountParticulars] [nvarchar](Max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[FinRHSAccountParticulars](AccountGroupID bigint NULL,[AccountParticulars] [nvarchar](Max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Index is a reserved word in T-SQL, so that column must stay bracketed. AssesseeNo is int
        ' rather than bigint here, so it holds values only up to 2,147,483,647. DepRate is real
        ' (single precision). The numeric(18,0) amounts are the ones the FLOAT conversions near
        ' the top change on later calls.
        StrSql = "CREATE TABLE [dbo].[FinDepreciationSheet]([AssesseeNo] [int] NULL,[FY] [nvarchar](10) NULL,[Asset] [nvarchar](Max) NULL,[DepRate] [real] NULL,[OpeningBal] [numeric](18, 0) NULL,[AddBef30Sep] [numeric](18, 0) NULL,[AddAft30Sep] [numeric](18, 0) NULL,[Sale] [numeric](18, 0) NULL,[WDV] [numeric](18, 0) NULL,[Depreciation] [numeric](18, 0) NULL,[ClosingBal] [numeric](18, 0) NULL,[Index] [tinyint] NULL,[BlockOfAsset] [nvarchar](Max) NULL,[SaleBef30Sep] [numeric](18, 0) NULL,[SaleAft30Sep] [numeric](18, 0) NULL,[WDVOn30Sep] [numeric](18, 0) NULL,[WDVOn31Mar] [numeric](18, 0) NULL,[DeprOn30Sep] [numeric](18, 0) NULL,[DeprOn31Mar] [numeric](18, 0) NULL,[DeprOnBefore30Sep] [numeric](18, 0) NULL,[DeprOnAfter30Sep] [numeric](18, 0) NULL,[BlockExistsFlag] [varchar](10) NULL,[CapitalGainOrLoss] [numeric](18, 0) NULL,[Sheet] [nvarchar](MAX) NULL,[TotDepreciation] [numeric](18, 0) Null,[Expenditure] [numeric](18, 0) Null,[DepDisallow] [numeric](18, 0) Null,[NetDepreciation] [numeric](18, 0) Null);"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' This column list fixes only the table's initial shape. The columns added near the top
        ' are not in it, so they reach a table created here on the next call.
        StrSql = "CREATE TABLE [dbo].[FinPLIndOrHUF]([AssesseeNo] [bigint] Not NULL,[FY] nvarchar(20) NULL,[BusinessName] nvarchar(Max) NULL,[Salesofgoods] [numeric](18, 0) NULL,[Salesofservices] [numeric](18, 0) NULL,[Otheroperating] [numeric](18, 0) NULL,[UnionExciseDuties] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VAT] [numeric](18, 0) NULL,[AnyOtherDuty] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[CommissionOthIncome] [numeric](18, 0) NULL,[Dividend] [numeric](18, 0) NULL,[Interest] [numeric](18, 0) NULL,[ProfitOnSaleOfFixedAsset] [numeric](18, 0) NULL,[ProfitOnSaleOnInvest] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestment] [numeric](18, 0) NULL,[ProfitOnCurrencyFluctuation] [numeric](18, 0) NULL,[AgricultureIncome] [numeric](18, 0) NULL,[AnyOtherIncome] [numeric](18, 0) NULL,[ClosingStockRawMaterial] [numeric](18, 0) NULL,[ClosingStockWork] [numeric](18, 0) NULL,[ClosingStockFinished] [numeric](18, 0) NULL,[OpeningStockRawMaterial] [numeric](18, 0) NULL,[OpeningStockWork] [numeric](18, 0) NULL,[OpeningStockFinished] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SpecialAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyOnPurchase] [numeric](18, 0) NULL,[ServiceTaxOnPurchase] [numeric](18, 0) NULL,[VATOnPurchase] [numeric](18, 0) NULL,[AnyOtherTaxPaid] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL,[Consumption] [numeric](18, 0) NULL,[PowerAndFuel] [numeric](18, 0) NULL,[Rents] [numeric](18, 0) NULL,[RepairsToBuilding] [numeric](18, 0) NULL,[RepairsToMachinery] [numeric](18, 0) NULL,[SalaryAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[Reimbursement] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContributionToSuperAnnuation] [numeric](18, 0) NULL,[ContributionToRecgPF] [numeric](18, 0) NULL,[ContributionToGradutyFund] [numeric](18, 0) NULL,[ContributionToOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefit] [numeric](18, 0) NULL,[FBTPaid] [numeric](18, 0) NULL,[CompenstionYesNo] nvarchar(50) NULL,[AmountIfYes] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LIP] [numeric](18, 0) NULL,[KeyMansInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkExpences] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesAndPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[CommissionPaid] [numeric](18, 0) NULL,[CommissionOthers] [numeric](18, 0) NULL,[RoyaltyPaid] [numeric](18, 0) NULL,[RoyaltyWork] [numeric](18, 0) NULL,[ProfesionalPaid] [numeric](18, 0) NULL,[ProfesionalWork] [numeric](18, 0) NULL,[HotelBoarding] [numeric](18, 0) NULL,[TravelingExpences] [numeric](18, 0) NULL,[Foreignexpenses] [numeric](18, 0) NULL,[ConveyanceExpences] [numeric](18, 0) NULL,[TelephoneExpences] [numeric](18, 0) NULL,[GuestHouseExpences] [numeric](18, 0) NULL,[ClubExpences] [numeric](18, 0) NULL,[FestivalCelebrationExpences] [numeric](18, 0) NULL,[ScholarShip] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyTaxPaid] [numeric](18, 0) NULL,[ServiceTaxPaid] [numeric](18, 0) NULL,[VATPaid] [numeric](18, 0) NULL,[CessPaid] [numeric](18, 0) NULL,[AnyOtherRatePaid] [numeric](18, 0) NULL,[AuditFee] [numeric](18, 0) NULL,[OtherExpences] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BaddebtsOthersmorethanRsonelakh] [numeric](18, 0) NULL,[BaddebtsOtherslessthanRsonelakh] [numeric](18, 0) NULL,[ProvisionForBadDebts] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestAmount] [numeric](18, 0) NULL,[InterestOthers] [numeric](18, 0) NULL,[DepreciationAmount] [numeric](18, 0) NULL,[ProvisionForCurrentTax] [numeric](18, 0) NULL,[ProvisionForFBT] [numeric](18, 0) NULL,[ProfitForDeferredTax] [numeric](18, 0) NULL,[BalanceBFFromPreviousYear] [numeric](18, 0) NULL,[TransferToReserveSurplus] [numeric](18, 0) NULL,[GrossReceipts] [numeric](18, 0) NULL,[GrossProfit] [numeric](18, 0) NULL,[ExpencesPY] [numeric](18, 0) NULL,[NetProfitPY] [numeric](18, 0) NULL,[GrossProfession] [numeric](18, 0) NULL,[GrossReceiptsProfession] [numeric](18, 0) NULL,[GrossProfitProfession] [numeric](18, 0) NULL,[ExpencesPYProfession] [numeric](18, 0) NULL,[NetProfitPYProfession] [numeric](18, 0) NULL);"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' AdvITAct and AdvOther are not listed. That is what makes the add-then-convert sequence
        ' near the top play out across calls.
        StrSql = "CREATE TABLE [dbo].[FinBSIndOrHUF]([AssesseeNo] [bigint] NULL,[FY] [nvarchar](50) NULL,[BusinessName] [nvarchar](max) NULL,[PropritorCapital] [numeric](18, 0) NULL,[RevaluationReserve] [numeric](18, 0) NULL,[CapitalReserve] [numeric](18, 0) NULL,[StatutaryReserve] [numeric](18, 0) NULL,[AnyOtherReserve] [numeric](18, 0) NULL,[ForeginCurrencyLoan] [numeric](18, 0) NULL,[SecLoanFromBank] [numeric](18, 0) NULL,[SecLoanFromOther] [numeric](18, 0) NULL,[UnSecLoanFromBank] [numeric](18, 0) NULL,[UnSecLoanFromOther] [numeric](18, 0) NULL,[DeferredtaxLiability] [numeric](18, 0) NULL,[GrossBlock] [numeric](18, 0) NULL,[Depriciation] [numeric](18, 0) NULL,[CapitalWorkInProgress] [numeric](18, 0) NULL,[QuotedGovtOthSecurities] [numeric](18, 0) NULL,[UnquotedGovtOthSecurities] [numeric](18, 0) NULL,[EquityShare] [numeric](18, 0) NULL,[PreferenceShare] [numeric](18, 0) NULL,[Debenture] [numeric](18, 0) NULL,[PackagingMaterial] [numeric](18, 0) NULL,[RawMaterial] [numeric](18, 0) NULL,[StockInProcess] [numeric](18, 0) NULL,[FinishedGood] [numeric](18, 0) NULL,[SundryDebtors] [numeric](18, 0) NULL,[CashInHand] [numeric](18, 0) NULL,[BalanceWithBank] [numeric](18, 0) NULL,[OtherCurrentAsset] [numeric](18, 0) NULL,[AdvanceRecoverable] [numeric](18, 0) NULL,[Deposits] [numeric](18, 0) NULL,[BalanceWithTaxAuthorities] [numeric](18, 0) NULL,[SundryCreditors] [numeric](18, 0) NULL,[LiabilityForLeasedAsset] [numeric](18, 0) NULL,[InterestAccured] [numeric](18, 0) NULL,[InterestAccuredDueOnLoan] [numeric](18, 0) NULL,[ProvisionForIT] [numeric](18, 0) NULL,[ProvisionForFBT] [numeric](18, 0) NULL,[ProvisionForWT] [numeric](18, 0) NULL,[ProvisionForLeaveEncashment] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[MiscExpend] [numeric](18, 0) NULL,[DeferredTaxAsset] [numeric](18, 0) NULL,[PLAccount] [numeric](18, 0) NULL,[AmtTotalSundryDebtors] [numeric](18, 0) NULL,[AmtTotalSundryCreaditors] [numeric](18, 0) NULL,[AmtTotalStockInTrade] [numeric](18, 0) NULL,[AmtCashBalance] [numeric](18, 0) NULL);"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The tabs inside this string between some column definitions count as ordinary whitespace
        ' to the parser.
        StrSql = "CREATE TABLE [dbo].[FinPLFirm]([AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](50) Not NULL,[BusinessName] [nvarchar](max) NULL,[SaleOfGoods] [numeric](18, 0) NULL,[SaleOfService] [numeric](18, 0) NULL,[OtherOperatingRevenue] [numeric](18, 0) NULL,[UnionExciseDuty] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VATSalesTax] [numeric](18, 0) NULL,[AnyOtherTax] [numeric](18, 0) NULL,[RentOI] [numeric](18, 0) NULL,[CommissionOI] [numeric](18, 0) NULL,[DividendOI] [numeric](18, 0) NULL,[InterestOI] [numeric](18, 0) NULL,[ProfitOnFixdAssetOI] [numeric](18, 0) NULL,[ProfitOnSaleOfInvestmentOI] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestmentOI] [numeric](18, 0) NULL,[ProfitOnCurrFluctationOI] [numeric](18, 0) NULL,[ProfitOnAgriIncome] [numeric](18, 0) NULL,[ProfitOnAnyOtherIncome] [numeric](18, 0) NULL,[RawMaterialCS] [numeric](18, 0) NULL,[WorkInProgressCS] [numeric](18, 0) NULL,[FinishedGoodsCS] [numeric](18, 0) NULL,[RawMaterialOS] [numeric](18, 0) NULL,[WorkInProgressOS] [numeric](18, 0) NULL,[FinishedGoodsOS] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SplAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyDT] [numeric](18, 0) NULL,[ServiceTaxDT] [numeric](18, 0) NULL,[VatSalesTaxDT] [numeric](18, 0) NULL,[AnyOtherTaxDT] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL,	[ConsumptionToStores] [numeric](18, 0) NULL,[PowerAndFuels] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[RepairToBuilding] [numeric](18, 0) NULL,[RepairToMachinery] [numeric](18, 0) NULL,[SalariesAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[ReimbursementOfMedicalExpense] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContSupernnuationFund] [numeric](18, 0) NULL,[ContProvidentFund] [numeric](18, 0) NULL,[ContGratuityFund] [numeric](18, 0) NULL,[ContOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefitToEmp] [numeric](18, 0) NULL,[WhetherCompesionatAmtPaid] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LifeInsurance] [numeric](18, 0) NULL,[KeymanInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkMenStaffExpense] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[CommissionForeignComp] [numeric](18, 0) NULL,[CommissionOther] [numeric](18, 0) NULL,[RoyaltyForeignComp] [numeric](18, 0) NULL,[RoyaltyOther] [numeric](18, 0) NULL,[ConsultForeignComp] [numeric](18, 0) NULL,[ConsultOther] [numeric](18, 0) NULL,[HotelLodging] [numeric](18, 0) NULL,[TravellingExpense] [numeric](18, 0) NULL,[ForeignTravellingExpense] [numeric](18, 0) NULL,[ConveyanceExpense] [numeric](18, 0) NULL,[TelephoneExpense] [numeric](18, 0) NULL,[GuestHouseExpense] [numeric](18, 0) NULL,[ClubExpense] [numeric](18, 0) NULL,[FestivalExpense] [numeric](18, 0) NULL,[Scholarship] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyGT] [numeric](18, 0) NULL,[ServiceTaxGT] [numeric](18, 0) NULL,[VatSalesGT] [numeric](18, 0) NULL,[CessGT] [numeric](18, 0) NULL,[AnyOtherCessGT] [numeric](18, 0) NULL,	[AuditFee] [numeric](18, 0) NULL,[OtherExpenses] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BadDebtOneLakhMore] [numeric](18, 0) NULL,[BadDebtOneLakhLess] [numeric](18, 0) NULL,[ProvisoForDoubtfulDebt] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestForeignComp] [numeric](18, 0) NULL,[InterstOthers] [numeric](18, 0) NULL,[Depreciation] [numeric](18, 0) NULL,[CurrentTaxProvision] [numeric](18, 0) NULL,	[DeferredTaxProvision] [numeric](18, 0) NULL,[BFLossesFrmPreviousYr] [numeric](18, 0) NULL,[ReservedAndSurplus] [numeric](18, 0) NULL,[GrossReceipt] [numeric](18, 0) NULL,[GrossProfit] [numeric](18, 0) NULL,[GrossExpenses] [numeric](18, 0) NULL,[NetProfit] [numeric](18, 0) NULL,[CGST] [numeric](18, 0) NULL,[SGST] [numeric](18, 0) NULL,[IGST] [numeric](18, 0) NULL,[UGST] [numeric](18, 0) NULL);"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Only AssesseeNo is required; FY and BusinessName may be NULL.
        StrSql = "CREATE TABLE [dbo].[FinBSFirm]([AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](50) NULL,[BusinessName] [nvarchar](max) NULL,[PartenerCapital] [numeric](18, 0) NULL,[RevaluationReserve] [numeric](18, 0) NULL,	[CapitalReserve] [numeric](18, 0) NULL,	[StatutoryReserve] [numeric](18, 0) NULL,[AnyOtherReserve] [numeric](18, 0) NULL,[CreditBalPLAccount] [numeric](18, 0) NULL,[SecForeignCurrencyLoan] [numeric](18, 0) NULL,[SecBankLoan] [numeric](18, 0) NULL,[SecOthLoan] [numeric](18, 0) NULL,[UnSecForeignCurrencyLoan] [numeric](18, 0) NULL,[UnSecBankLoan] [numeric](18, 0) NULL,[UnSecFrmPersonSpecUS40A2b] [numeric](18, 0) NULL,[UnSecOthLoan] [numeric](18, 0) NULL,[DeferredTaxLiability] [numeric](18, 0) NULL,[AdvFrmPersonSpecUS40A2b] [numeric](18, 0) NULL,[AdvFrmOther] [numeric](18, 0) NULL,[FAGrossBlock] [numeric](18, 0) NULL,[FADepreciation] [numeric](18, 0) NULL,	[FACapWorkInProgress] [numeric](18, 0) NULL,[LTInvestInProperty] [numeric](18, 0) NULL,[LTListedEquity] [numeric](18, 0) NULL,[LTUnlistedEquity] [numeric](18, 0) NULL,[LTPreferenceShares] [numeric](18, 0) NULL,[LTGovtSecurities] [numeric](18, 0) NULL,[LTDebuntureBonds] [numeric](18, 0) NULL,[LTMutualFund] [numeric](18, 0) NULL,[LTOther] [numeric](18, 0) NULL,[STListedEquity] [numeric](18, 0) NULL,[STUnlistedEquity] [numeric](18, 0) NULL,[STPreferenceShares] [numeric](18, 0) NULL,[STGovtSecurities] [numeric](18, 0) NULL,[STDebuntureBonds] [numeric](18, 0) NULL,[STMutualFunds] [numeric](18, 0) NULL,[STOthers] [numeric](18, 0) NULL,[CARawMaterial] [numeric](18, 0) NULL,[CAWorkInProgress] [numeric](18, 0) NULL,[CAFinishedGoods] [numeric](18, 0) NULL,[CAStockInTrade] [numeric](18, 0) NULL,[CAStoreConsumable] [numeric](18, 0) NULL,[CALooseTools] [numeric](18, 0) NULL,[CAOthers] [numeric](18, 0) NULL,[CASDOutstandingMoreThanYr] [numeric](18, 0) NULL,[CASDOthers] [numeric](18, 0) NULL,[CABalanceWithBank] [numeric](18, 0) NULL,[CACashInHand] [numeric](18, 0) NULL,[CACBBOthers] [numeric](18, 0) NULL,[CAOthCurAssets] [numeric](18, 0) NULL,[CAAdvanceRecoverable] [numeric](18, 0) NULL,[CADeposits] [numeric](18, 0) NULL,[CABalWithRevenueAuth] [numeric](18, 0) NULL,[CAForBussPurpose] [numeric](18, 0) NULL,[CANotForBussPurpose] [numeric](18, 0) NULL,[CAOutstandingMoreThanYr] [numeric](18, 0) NULL,[CACurrentLiabilityOthers] [numeric](18, 0) NULL,[CALeasedLiabilityAssets] [numeric](18, 0) NULL,[CAInterestAccured] [numeric](18, 0) NULL,[CAIntrAccuredNotDueLoan] [numeric](18, 0) NULL,[CAIncomeRcvdInAdvance] [numeric](18, 0) NULL,[CAOTHERPayable] [numeric](18, 0) NULL,[CAIncomeTaxProvision] [numeric](18, 0) NULL,[CAWealthTaxProvision] [numeric](18, 0) NULL,[CALeaveEncashmentProvision] [numeric](18, 0) NULL,[CAOtherProvision] [numeric](18, 0) NULL,[MiscExpendNotWrittenOFF] [numeric](18, 0) NULL,[DeferredTaxAssets] [numeric](18, 0) NULL,[ProfitLossAccount] [numeric](18, 0) NULL,[TotalSundryDebtor] [numeric](18, 0) NULL,[TotalSundryCreditor] [numeric](18, 0) NULL,[TotalStockInTrade] [numeric](18, 0) NULL,[TotalCashBalance] [numeric](18, 0) NULL);"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' No key is declared; AssesseeNo and FY are both required on each row.
        StrSql = "CREATE TABLE [dbo].[FinPLCompany]([AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](50) Not NULL,[BusinessName] [nvarchar](max) NULL,[GrossReceiptSales] [numeric](18, 0) NULL,[GrossReceiptService] [numeric](18, 0) NULL,[GrossReceiptRevenue] [numeric](18, 0) NULL,[GrossReceiptInterest] [numeric](18, 0) NULL,[GrossReceiptFinancial] [numeric](18, 0) NULL,[UnionExciseDuties] [numeric](18, 0) NULL,[ServiceTax] [numeric](18, 0) NULL,[VAT] [numeric](18, 0) NULL,[AnyOtherDuty] [numeric](18, 0) NULL,[Interest] [numeric](18, 0) NULL,[Dividend] [numeric](18, 0) NULL,[ProfitOnSaleOfFixedAsset] [numeric](18, 0) NULL,[ProfitOnSaleOnInvest] [numeric](18, 0) NULL,[ProfitOnSaleOfOtherInvestment] [numeric](18, 0) NULL,[Rent] [numeric](18, 0) NULL,[CommissionOthIncome] [numeric](18, 0) NULL,[ProfitOnCurrencyFluctuation] [numeric](18, 0) NULL,[AgricultureIncome] [numeric](18, 0) NULL,[AnyOtherIncome] [numeric](18, 0) NULL,[ClosingStock] [numeric](18, 0) NULL,[ClosingStockWorkInProgress] [numeric](18, 0) NULL,[ClosingStockFinishedGood] [numeric](18, 0) NULL,[OpeningStock] [numeric](18, 0) NULL,[OpeningStockWorkInProgress] [numeric](18, 0) NULL,[OpeningStockFinishedGood] [numeric](18, 0) NULL,[Purchases] [numeric](18, 0) NULL,[CustomDuty] [numeric](18, 0) NULL,[CounterVailingDuty] [numeric](18, 0) NULL,[SpecialAdditionalDuty] [numeric](18, 0) NULL,[UnionExciseDutyOnPurchase] [numeric](18, 0) NULL,[ServiceTaxOnPurchase] [numeric](18, 0) NULL,[VATOnPurchase] [numeric](18, 0) NULL,[AnyOtherTaxPaid] [numeric](18, 0) NULL,[Freight] [numeric](18, 0) NULL,[Consumption] [numeric](18, 0) NULL,[PowerAndFuel] [numeric](18, 0) NULL,[Rents] [numeric](18, 0) NULL,[RepairsToBuilding] [numeric](18, 0) NULL,[RepairsToMachinery] [numeric](18, 0) NULL,[SalaryAndWages] [numeric](18, 0) NULL,[Bonus] [numeric](18, 0) NULL,[Reimbursement] [numeric](18, 0) NULL,[LeaveEncashment] [numeric](18, 0) NULL,[LeaveTravelBenefit] [numeric](18, 0) NULL,[ContributionToSuperAnnuation] [numeric](18, 0) NULL,[ContributionToRecgPF] [numeric](18, 0) NULL,[ContributionToGradutyFund] [numeric](18, 0) NULL,[ContributionToOtherFund] [numeric](18, 0) NULL,[AnyOtherBenefit] [numeric](18, 0) NULL,[FBTPaid] [numeric](18, 0) NULL,[MedicalInsurance] [numeric](18, 0) NULL,[LIP] [numeric](18, 0) NULL,[KeyMansInsurance] [numeric](18, 0) NULL,[OtherInsurance] [numeric](18, 0) NULL,[WorkExpences] [numeric](18, 0) NULL,[Entertainment] [numeric](18, 0) NULL,[Hospitality] [numeric](18, 0) NULL,[Conference] [numeric](18, 0) NULL,[SalesAndPromotion] [numeric](18, 0) NULL,[Advertisement] [numeric](18, 0) NULL,[Commission] [numeric](18, 0) NULL,[CommissionOthers] [numeric](18, 0) NULL,[RoyaltyNonResident] [numeric](18, 0) NULL,[RoyaltyOthers] [numeric](18, 0) NULL,[ProfessionalNonResident] [numeric](18, 0) NULL,[ProfessionalOthers] [numeric](18, 0) NULL,[HotelBoarding] [numeric](18, 0) NULL,[TravelingExpences] [numeric](18, 0) NULL,	[TravelingExpencesInclude] [numeric](18, 0) NULL,[ConveyanceExpences] [numeric](18, 0) NULL,[TelephoneExpences] [numeric](18, 0) NULL,[GuestHouseExpences] [numeric](18, 0) NULL,[ClubExpences] [numeric](18, 0) NULL,[FestivalCelebrationExpences] [numeric](18, 0) NULL,[ScholarShip] [numeric](18, 0) NULL,[Gift] [numeric](18, 0) NULL,[Donation] [numeric](18, 0) NULL,[UnionExciseDutyTaxPaid] [numeric](18, 0) NULL,[ServiceTaxPaid] [numeric](18, 0) NULL,	[VATPaid] [numeric](18, 0) NULL,	[CessPaid] [numeric](18, 0) NULL,[AnyOtherRatePaid] [numeric](18, 0) NULL,[AuditFee] [numeric](18, 0) NULL,[OtherExpences] [numeric](18, 0) NULL,[BadDebts] [numeric](18, 0) NULL,[BadDebtsMoreThanLakh] [numeric](18, 0) NULL,[BadDebtsLessThanLakh] [numeric](18, 0) NULL,[ProvisionForBadDebts] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[InterestAmount] [numeric](18, 0) NULL,[InterestOthers] [numeric](18, 0) NULL,[DepreciationAmount] [numeric](18, 0) NULL,[ProvisionForCurrentTax] [numeric](18, 0) NULL,[ProfitForDeferredTax] [numeric](18, 0) NULL,[BalanceBFFromPreviousYear] [numeric](18, 0) NULL,[TransferToReserveSurplus] [numeric](18, 0) NULL,[Proposeddividend] [numeric](18, 0) NULL,[taxondividend] [numeric](18, 0) NULL,[taxondividendearlyyrs] [numeric](18, 0) NULL,[RegularBookGrossReceipt] [numeric](18, 0) NULL,[RegularBookGrossProfit] [numeric](18, 0) NULL,[RegularBookExpenses] [numeric](18, 0) NULL,[RegularBookNetProfit] [numeric](18, 0) NULL,[ProfitAfterTax] [numeric](18, 0) NULL,[ProfitBeforeTax] [numeric](18, 0) NULL,[CGST] [numeric](18, 0) NULL,[SGST] [numeric](18, 0) NULL,[IGST] [numeric](18, 0) NULL,[UGST] [numeric](18, 0) NULL);"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Every amount column is numeric(18,0) and nullable; only AssesseeNo is required.
        StrSql = "CREATE TABLE [dbo].[FinBSCompany]([AssesseeNo] [bigint] Not NULL,[FY] [nvarchar](50) NULL,[BusinessName] [nvarchar](max) NULL,[Authorised] [numeric](18, 0) NULL,[issuedsubscribepaidup] [numeric](18, 0) NULL,[Subscribed] [numeric](18, 0) NULL,[CapitalReserve] [numeric](18, 0) NULL,[CapitalRedemptionReserve] [numeric](18, 0) NULL,[securitypremiumaccount] [numeric](18, 0) NULL,[DebenturesRedemptionReserve] [numeric](18, 0) NULL,[RevaluationReserve] [numeric](18, 0) NULL,[ShareOptAmount] [numeric](18, 0) NULL,[OtherReserve] [numeric](18, 0) NULL,[Profitlossaccount] [numeric](18, 0) NULL,[MoneyShareWarrent] [numeric](18, 0) NULL,[SharePendingLessOne] [numeric](18, 0) NULL,[SharePendingMoreOne] [numeric](18, 0) NULL,[BondsForeignCurrency] [numeric](18, 0) NULL,[BondsRupee] [numeric](18, 0) NULL,[ForeginCurrencyLoan] [numeric](18, 0) NULL,[SecLoanFromBank] [numeric](18, 0) NULL,[SecLoanFromOther] [numeric](18, 0) NULL,[DeferredPaymentLiability] [numeric](18, 0) NULL,[DepositFromParties] [numeric](18, 0) NULL,[OtherDeposits] [numeric](18, 0) NULL,[LoansAndAdvanceFromParty] [numeric](18, 0) NULL,[OtherLoansAndAdvance] [numeric](18, 0) NULL,[LTMaturitiesFromParty] [numeric](18, 0) NULL,[DeferredtaxLiability] [numeric](18, 0) NULL,[OLTTradePayables] [numeric](18, 0) NULL,[OLTLiabilityOthers] [numeric](18, 0) NULL,[LTPForEmployee] [numeric](18, 0) NULL,[LTPFroOthers] [numeric](18, 0) NULL,[STLoanFromBank] [numeric](18, 0) NULL,[STLoanFromNonBank] [numeric](18, 0) NULL,[STLoanFromInstitute] [numeric](18, 0) NULL,[STLoanFromOthers] [numeric](18, 0) NULL,[STLoanPartyDeposits] [numeric](18, 0) NULL,[STLoanPartyLaonsAdv] [numeric](18, 0) NULL,[STLoanOtherLoansAdv] [numeric](18, 0) NULL,[STLoanOtherDeposits] [numeric](18, 0) NULL,[TPOutstandingMoreOne] [numeric](18, 0) NULL,[TPOthers] [numeric](18, 0) NULL,[Unpaidmatured] [numeric](18, 0) NULL,[LiabilityForLeasedAsset] [numeric](18, 0) NULL,[InterestAccured] [numeric](18, 0) NULL,[InterestAccuredDueOnLoan] [numeric](18, 0) NULL,[OCLIncomeRecInAdv] [numeric](18, 0) NULL,[Unpaiddividend] [numeric](18, 0) NULL,[Unpaidcallmoney] [numeric](18, 0) NULL,[OCLUnpaidDeposits] [numeric](18, 0) NULL,[OCLUnpaidDebenture] [numeric](18, 0) NULL,[OCLOtherPayable] [numeric](18, 0) NULL,[STPForEmployee] [numeric](18, 0) NULL,[ProvisionForIT] [numeric](18, 0) NULL,[ProvisionForWT] [numeric](18, 0) NULL,[Proposeddividend] [numeric](18, 0) NULL,[taxondividend] [numeric](18, 0) NULL,[OtherProvision] [numeric](18, 0) NULL,[GrossBlock] [numeric](18, 0) NULL,[Depriciation] [numeric](18, 0) NULL,[TangibleImpairmentLoss] [numeric](18, 0) NULL,[IntangibleGrossBlock] [numeric](18, 0) NULL,[IntagibleAmortization] [numeric](18, 0) NULL,[IntangibleImpairmentLoss] [numeric](18, 0) NULL,[CapitalWorkInProgress] [numeric](18, 0) NULL,[FixedIntagibleAssets] [numeric](18, 0) NULL,[InvestmentInProperty] [numeric](18, 0) NULL,[EquityShare] [numeric](18, 0) NULL,[UnListedEquity] [numeric](18, 0) NULL,[PreferenceShare] [numeric](18, 0) NULL,[QuotedGovtOthSecurities] [numeric](18, 0) NULL,[Debenture] [numeric](18, 0) NULL,[MutualFunds] [numeric](18, 0) NULL,[Partnership] [numeric](18, 0) NULL,[OtherInvestments] [numeric](18, 0) NULL,[DeferredTaxAsset] [numeric](18, 0) NULL,[LTCapitalAdvance] [numeric](18, 0) NULL,[LTSecurityDeposits] [numeric](18, 0) NULL,[LTLoansAdvances] [numeric](18, 0) NULL,[LTOtherLoansAdvances] [numeric](18, 0) NULL,[LTBusinessProfession] [numeric](18, 0) NULL,[LTNotBusinessProfession] [numeric](18, 0) NULL,[LTGivenToShareholder] [numeric](18, 0) NULL,[ONCASecuredGoods] [numeric](18, 0) NULL,[ONCAUnsecuredGoods] [numeric](18, 0) NULL,[ONCADoubtful] [numeric](18, 0) NULL,[ONCAOthers] [numeric](18, 0) NULL,[ONCANonAssets] [numeric](18, 0) NULL,[CIListedEquity] [numeric](18, 0) NULL,[CIUnListedEquity] [numeric](18, 0) NULL,[CIPreferenceShare] [numeric](18, 0) NULL,[CIGovnOrTrustSecurity] [numeric](18, 0) NULL,[CIDebentureOrBonds] [numeric](18, 0) NULL,[CIMutualFunds] [numeric](18, 0) NULL,[CIPartnerShipFirm] [numeric](18, 0) NULL,[CIOtherInvestments] [numeric](18, 0) NULL,[RawMaterial] [numeric](18, 0) NULL,[WorkInProcess] [numeric](18, 0) NULL,[FinishedGood] [numeric](18, 0) NULL,[StockInProcess] [numeric](18, 0) NULL,[StoresAndSpares] [numeric](18, 0) NULL,[LooseTools] [numeric](18, 0) NULL,[InventriesOthers] [numeric](18, 0) NULL,[Oversixmonth] [numeric](18, 0) NULL,[TradeRecOthers] [numeric](18, 0) NULL,[BalanceWithBank] [numeric](18, 0) NULL,[ChaqueDraftInHands] [numeric](18, 0) NULL,[CashInHand] [numeric](18, 0) NULL,[CashAndCashEquOthers] [numeric](18, 0) NULL,[STLALoansAndAdvance] [numeric](18, 0) NULL,[STLAOthers] [numeric](18, 0) NULL,[STLAForBusOrProf] [numeric](18, 0) NULL,[STLANotForBusOrProf] [numeric](18, 0) NULL,[STLAGivenShareHolder] [numeric](18, 0) NULL,[OtherCurrentAsset] [numeric](18, 0) NULL);"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' OpeningWDV, LessDepreciation and ClosingWDV are float, so fractions are kept, unlike in
        ' the numeric(18,0) P&L and balance-sheet tables.
        StrSql = "CREATE TABLE [dbo].[FinOpeningWDV]([AssesseeNo] [bigint] NULL,[FY] [nvarchar](10) NULL,[Header] [nvarchar](max) NULL,[Block] [nvarchar](max) NULL,[OpeningWDV] [float] NULL,[LessDepreciation] [float] NULL,[ClosingWDV] [float] NULL,[BusinessName] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Twelve GST columns for FinPLIndOrHUF in one all-or-nothing add. The FinPLIndOrHUF CREATE
        ' above has none of them, and this add runs after it, so a table built there gets all
        ' twelve in the same call.
        StrSql = "Alter Table FinPLIndOrHUF add [CGST] [numeric](18, 0) NULL,[SGST] [numeric](18, 0) NULL,[IGST] [numeric](18, 0) NULL,[UGST] [numeric](18, 0) NULL,[CGSTOnPurchase] [numeric](18, 0) NULL,[SGSTOnPurchase] [numeric](18, 0) NULL,[IGSTOnPurchase] [numeric](18, 0) NULL,[UGSTOnPurchase] [numeric](18, 0) NULL,[CGSTPaid] [numeric](18, 0) NULL,[SGSTPaid] [numeric](18, 0) NULL,[IGSTPaid] [numeric](18, 0) NULL,[UGSTPaid] [numeric](18, 0) NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Thirteen names including AnyOtherApp; one existing name rejects the whole statement.
        StrSql = "Alter Table FinPLCompany add [CGST] [numeric](18, 0) NULL,[SGST] [numeric](18, 0) NULL,[IGST] [numeric](18, 0) NULL,[UGST] [numeric](18, 0) NULL,[CGSTOnPurchase] [numeric](18, 0) NULL,[SGSTOnPurchase] [numeric](18, 0) NULL,[IGSTOnPurchase] [numeric](18, 0) NULL,[UGSTOnPurchase] [numeric](18, 0) NULL,[CGSTPaid] [numeric](18, 0) NULL,[SGSTPaid] [numeric](18, 0) NULL,[IGSTPaid] [numeric](18, 0) NULL,[UGSTPaid] [numeric](18, 0) NULL,[AnyOtherApp] [numeric](18, 0) NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' AnyOtherApp again on its own, so it is added even when the thirteen-column add above is
        ' rejected because one of its other names already exists.
        StrSql = "Alter Table FinPLCompany add [AnyOtherApp] [numeric](18, 0) NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Twelve names for FinPLFirm, all or nothing like the other two.
        StrSql = "Alter Table FinPLFirm add [CGST] [numeric](18, 0) NULL,[SGST] [numeric](18, 0) NULL,[IGST] [numeric](18, 0) NULL,[UGST] [numeric](18, 0) NULL,[CGSTOnPurchase] [numeric](18, 0) NULL,[SGSTOnPurchase] [numeric](18, 0) NULL,[IGSTOnPurchase] [numeric](18, 0) NULL,[UGSTOnPurchase] [numeric](18, 0) NULL,[CGSTPaid] [numeric](18, 0) NULL,[SGSTPaid] [numeric](18, 0) NULL,[IGSTPaid] [numeric](18, 0) NULL,[UGSTPaid] [numeric](18, 0) NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' From here the Form3CD detail tables are created. Their CREATEs sit below the alters that
        ' widen and extend them, so on a new database each gets those changes on the second call.
        ' DateOfPayment starts at ten characters and TaxDeducted is float.
        StrSql = "CREATE TABLE [dbo].[Form3CD40aiDetailsTaxDeductedNotPaid]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[DateOfPayment] [nvarchar](10) NULL,[AmountOfPayment] [float] NULL,[NatureOfPayment] [nvarchar](max) NULL,[NameOfPayee] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](250) NULL,[Pin] [nvarchar](15) NULL,[TaxDeducted] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CD40aiDetailsTaxNotDeducted]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[DateOfPayment] [nvarchar](10) NULL,[AmountOfPayment] [float] NULL,[NatureOfPayment] [nvarchar](max) NULL,[NameOfPayee] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](250) NULL,[Pin] [nvarchar](15) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Adds TaxDeposited beside TaxDeducted, compared with the 40ai version.
        StrSql = "CREATE TABLE [dbo].[Form3CD40aiiDetailsTaxDeductedNotPaid]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[DateOfPayment] [nvarchar](10) NULL,[AmountOfPayment] [float] NULL,[NatureOfPayment] [nvarchar](max) NULL,[NameOfPayee] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](250) NULL,[Pin] [nvarchar](15) NULL,[TaxDeducted] [float] NULL,[TaxDeposited] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Unlike its three siblings, AmountOfPayment here is numeric(18,0) and rounds to whole
        ' numbers. AssesseeNo and AY are NOT NULL here.
        StrSql = "CREATE TABLE [dbo].[Form3CD40aiiDetailsTaxNotDeducted]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DateOfPayment] [nvarchar](10) NULL,[AmountOfPayment] [numeric](18, 0) NULL,[NatureOfPayment] [nvarchar](max) NULL,[NameOfPayee] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](250) NULL,[Pin] [nvarchar](15) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDAmountAdmissible]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[SectionName] [nvarchar](max) NULL,[AmountDebited] [float] NULL,[AmountAdmissible] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDAmountDebited]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[Nature] [nvarchar](max) NULL,[SrNo] [int] NULL,[Particular] [nvarchar](max) NULL,[Amount] [numeric](18, 0) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' AmountOfPayment is numeric(18,0) here too, and there is no NatureOfPayment column.
        StrSql = "CREATE TABLE [dbo].[Form3CDAmountInadmissible40a]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[DateOfPayment] [nvarchar](10) NULL,[AmountOfPayment] [numeric](18, 0) NULL,[NameOfPayee] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](250) NULL,[Pin] [nvarchar](15) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDAmountInadmissible40b40ba]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[Particular] [nvarchar](max) NULL,[SectionName] [nvarchar](max) NULL,[AmountDebitedToPL] [float] NULL,[AmountAdmissible] [float] NULL,[AmountInadmissible] [float] NULL,[Computation] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDAuditClause]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[ClauseSection] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDBooksExamined]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[BooksOfAccount] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' State is part of this CREATE, which is why the address add near the top leaves it out.
        StrSql = "CREATE TABLE [dbo].[Form3CDBooksMaintained]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[BooksMaintained] [nvarchar](max) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](250) NULL,[State] [nvarchar](250) NULL,[Pin] [nvarchar](10) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDBooksPrescribed]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[BooksPrescribed] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Unit starts as nvarchar(50). The add near the top fails on this table, and the batch
        ' widens the column to max.
        StrSql = "CREATE TABLE [dbo].[Form3CDByProduct]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[ItemName] [nvarchar](max) NULL,[Unit] [nvarchar](50) NULL,[OpeningStock] [float] NULL,[PurchaseDuringTheYear] [float] NULL,[QuantityManufacture] [float] NULL,[SaleDuringTheYear] [float] NULL,[ClosingStock] [float] NULL,[ShortageOrExcess] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDCapitalReceipt]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[Description] [nvarchar](max) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDCENVATAvailedUtilized]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) NULL,[CENVAT] [nvarchar](max) NULL,[Amount] [float] NULL,[TreatmentInPL] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' OldProfitRatio and NewProfitRatio start as int and become numeric(18,2) on the next
        ' call; DateOfChange is ten-character text.
        StrSql = "CREATE TABLE [dbo].[Form3CDChangeInFirmProfitRatio]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DateOfChange] [nvarchar](10) NULL,[PartnerName] [nvarchar](max) NULL,[TypeOfChange] [nvarchar](100) NULL,[OldProfitRatio] [int] NULL,[NewProfitRatio] [int] NULL,[Remarks] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDChangeInNatureofBusiness]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Business] [nvarchar](max) NULL,[Sector] [nvarchar](max) NULL,[Subsector] [nvarchar](max) NULL,[BusinessCode] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDCreditDrawbacks]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Description] [nvarchar](max) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDDeductionInadmissible14A]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Description] [nvarchar](max) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDDeemedProfit32AC_33AB_33ABA_33AC]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[SectionName] [nvarchar](100) NULL,[Description] [nvarchar](max) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' StateName and OtherTaxLaw are already included, so the add of those two near the end
        ' only changes older tables.
        StrSql = "CREATE TABLE [dbo].[Form3CDDemandAndRefund]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[FY] [nvarchar](10) NULL,[TaxLaw] [nvarchar](max) NULL,[DemadOrRefund] [nvarchar](max) NULL,[DateOfDemandRefund] [nvarchar](10) NULL,[Amount] [float] NULL,[Remarks] [nvarchar](max) NULL,[StateName] [nvarchar](max) NULL,[OtherTaxLaw] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' DetailRowNo and SrNo are plain ints, with no key declared.
        StrSql = "CREATE TABLE [dbo].[Form3CDDepreciationAddition]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DetailRowNo] [int] NULL,[SrNo] [int] NULL,[DateOfPurchase] [nvarchar](10) NULL,[DatePutToUse] [nvarchar](10) NULL,[Amount] [float] NULL,[CENVAT] [float] NULL,[ExchangeRate] [float] NULL,[SubsidyGrant] [float] NULL,[TotalAmount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDDepreciationDeduction]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DetailRowNo] [int] NULL,[SrNo] [int] NULL,[SaleDate] [nvarchar](10) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Rate is int, so a whole-number rate such as 15 fits, while 7.5 would be stored as 7
        ' because conversion to int truncates.
        StrSql = "CREATE TABLE [dbo].[Form3CDDepreciationMain]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[SrNo] [int] NULL,[BlockOfAsset] [nvarchar](max) NULL,[Rate] [int] NULL,[DeprCode] [nvarchar](max) NULL,[ActualCost] [float] NULL,[PurchaseValue] [float] NULL,[CENVAT] [float] NULL,[ExchangeRate] [float] NULL,[Subsidy] [float] NULL,[TotalAddition] [float] NULL,[TotalDeduction] [float] NULL,[Depreciation] [float] NULL,[WDV] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDDetailsOf115O]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[TotalAmount] [float] NULL,[AmountOfReduction1] [float] NULL,[AmountOfReduction2] [float] NULL,[TotalTaxPaid] [float] NULL,[AmountPaid] [float] NULL,[DateOfPayment] [nvarchar](10) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDDetailsOfDeviation]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[Particulars] [nvarchar](max) NULL,[IncreaseInProfit] [float] NULL,[DecreaseInProfit] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDDisallowance40A3_A]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DateOfPayment] [nvarchar](10) NULL,[NatureOfPayment] [nvarchar](max) NULL,[Amount] [float] NULL,[NameOfPayee] [nvarchar](max) NULL,[PANOfPayee] [nvarchar](10) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDDisallowance40A3_B]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DateOfPayment] [nvarchar](10) NULL,[NatureOfPayment] [nvarchar](max) NULL,[Amount] [float] NULL,[NameOfPayee] [nvarchar](max) NULL,[PANOfPayee] [nvarchar](10) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDEmployeeContributionReceived]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NatureOfFund] [nvarchar](max) NULL,[SumReceived] [float] NULL,[DueDateForPayment] [nvarchar](10) NULL,[ActualAmountPaid] [float] NULL,[ActualDateOfPayment] [nvarchar](10) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDEscalationClaims]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Description] [nvarchar](max) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDFinishedProducts]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[ItemName] [nvarchar](max) NULL,[OpeningStock] [float] NULL,[PurchasePreviousYr] [float] NULL,[QuanMfgPreviousYr] [float] NULL,[SalesPreviousYr] [float] NULL,[ClosingStock] [float] NULL,[ShortageOrExcess] [float] NULL,[UnitOfMeasure] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDFinishProduct]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[ItemName] [nvarchar](max) NULL,[Unit] [nvarchar](max) NULL,[OpeningStock] [float] NULL,[PurchaseDuringTheYear] [float] NULL,[QuantityManufacture] [float] NULL,[SaleDuringTheYear] [float] NULL,[ClosingStock] [float] NULL,[ShortageOrExcess] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' ProfitRatio starts as int and is turned into nvarchar(20) on the next call by the alter
        ' in the middle of the routine.
        StrSql = "CREATE TABLE [dbo].[Form3CDFirmProfitRatio]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[PartnerName] [nvarchar](max) NULL,[ProfitRatio] [int] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDGoodsTraded]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[ItemName] [nvarchar](max) NULL,[OpeningStock] [float] NULL,[PurchasePreviousYr] [float] NULL,[SalesPreviousYr] [float] NULL,[ClosingStock] [float] NULL,[ShortageOrExcess] [float] NULL,[UnitOfMeasure] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDIncomeExpenditureToPL]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Type] [nvarchar](max) NULL,[Particulars] [nvarchar](max) NULL,[Amount] [float] NULL,[PriorPeriod] [nvarchar](10) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDIndirectTax]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[TypeOfIndirectTax] [nvarchar](max) NULL,[RegistrationNo] [nvarchar](250) NULL,[StateName] [nvarchar](250) NULL,[OtherIndirectTax] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDItemSection28]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Description] [nvarchar](max) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' State is present, so the address add leaves it out. AssessedAmt is not present; it
        ' arrives through its own add.
        StrSql = "CREATE TABLE [dbo].[Form3CDLandBuildingTransfer]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DetailsOfProperty] [nvarchar](max) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](250) NULL,[State] [nvarchar](250) NULL,[Pin] [nvarchar](15) NULL,[ConsiderationReceived] [float] NULL,[ValueAdopted] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDLiabilityofContingentNature]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Description] [nvarchar](max) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' ID is an identity clustered primary key placed ON [PRIMARY]. The many YesNo columns
        ' start at ten characters and are widened by the Form3CDMain batch on the next call.
        StrSql = "CREATE TABLE [dbo].[Form3CDMain]([ID] [int] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[FirstName] [nvarchar](100) NULL,[MiddleName] [nvarchar](100) NULL,[LastName] [nvarchar](100) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](250) NULL,[Pincode] [nvarchar](15) NULL,[CompanyState] [nvarchar](250) NULL,[PAN] [nvarchar](10) NULL,[cbo4YesNo] [nvarchar](10) NULL,[cboStatus] [nvarchar](max) NULL,[mskFromDate] [nvarchar](10) NULL,[mskToDate] [nvarchar](10) NULL,[txtFormPlace] [nvarchar](250) NULL,[cboCAName2] [nvarchar](max) NULL,[txtDesignation] [nvarchar](max) NULL,[txtCAFirstName] [nvarchar](100) NULL,[txtCAMiddleName] [nvarchar](100) NULL,[txtCALastName] [nvarchar](100) NULL,[txtCAFirmName] [nvarchar](max) NULL,[txtCAAddress1] [nvarchar](max) NULL,[txtCAAddress2] [nvarchar](max) NULL,[txtCACity] [nvarchar](250) NULL,[txtCAPin] [nvarchar](15) NULL,[cboCAState] [nvarchar](250) NULL,[txtCAMembershipNo] [nvarchar](100) NULL,[txtFRN] [nvarchar](100) NULL,[cbo9aYesNo] [nvarchar](10) NULL,[cbo9bYesNo] [nvarchar](10) NULL,[cbo10bYesNo] [nvarchar](10) NULL,[cbo11aYesNo] [nvarchar](10) NULL,[chk11b] [int] NULL,[chk11c] [int] NULL,[cbo12YesNo] [nvarchar](10) NULL,[cboMethodOfAccounting] [nvarchar](250) NULL,[cbo13cYesNo] [nvarchar](10) NULL,[cbo13dYesNo] [nvarchar](10) NULL,[cbo14bYesNo] [nvarchar](10) NULL,[txtMethodOfValuation] [nvarchar](100) NULL,[txt21biii] [nvarchar](max) NULL,[txt21biv] [nvarchar](max) NULL,[txt21bv] [nvarchar](max) NULL,[txt21bvii] [nvarchar](max) NULL,[txt21bviii] [nvarchar](max) NULL,[cbo21dAYesNo] [nvarchar](10) NULL,[cbo21dBYesNo] [nvarchar](10) NULL,[txt21e] [nvarchar](max) NULL,[txt21f] [nvarchar](max) NULL,[txt21i] [nvarchar](max) NULL,[txt22] [nvarchar](max) NULL,[txt26] [nvarchar](max) NULL,[cbo27aYesNo] [nvarchar](10) NULL,[cbo28YesNo] [nvarchar](10) NULL,[cbo26YesNo] [nvarchar](10) NULL,[cbo29YesNo] [nvarchar](10) NULL,[cbo30YesNo] [nvarchar](10) NULL,[cbo31CYesNo] [nvarchar](10) NULL,[cbo32bYesNo] [nvarchar](10) NULL,[cbo32cYesNo] [nvarchar](10) NULL,[cbo32dYesNo] [nvarchar](10) NULL,[cbo32eYesNo] [nvarchar](10) NULL,[txt32c] [nvarchar](max) NULL,[txt32d] [nvarchar](max) NULL,[txt32e] [nvarchar](max) NULL,[cbo33YesNo] [nvarchar](10) NULL,[cbo34aYesNo] [nvarchar](10) NULL,[cbo34bYesNo] [nvarchar](10) NULL,[cbo34cYesNo] [nvarchar](10) NULL,[cbo37YesNo] [nvarchar](10) NULL,[cbo38YesNo] [nvarchar](10) NULL,[cbo39YesNo] [nvarchar](10) NULL,[txt37] [nvarchar](max) NULL,[txt38] [nvarchar](max) NULL,[txt39] [nvarchar](max) NULL,[txtCYTurnover] [float] NULL,[txtPYTurnover] [float] NULL,[txtCYGrossProfit] [float] NULL,[txtPYGrossProfit] [float] NULL,[txtCYGPTurnoved] [float] NULL,[txtPYGPTurnoved] [float] NULL,[txtCYGPPercent] [float] NULL,[txtPYGPPercent] [float] NULL,[txtCYNetProfit] [float] NULL,[txtPYNetProfit] [float] NULL,[txtCYNetTurnover] [float] NULL,[txtPYNetTurnover] [float] NULL,[txtCYNetProfitPercent] [float] NULL,[txtPYNetProfitPercent] [float] NULL,[txtCYStockInTrade] [float] NULL,[txtPYStockInTrade] [float] NULL,[txtCYStockTurnover] [float] NULL,[txtPYStockTurnover] [float] NULL,[txtCYStockPercent] [float] NULL,[txtPYStockPercent] [float] NULL,[txtCYFinishGood] [float] NULL,[txtPYFinishGood] [float] NULL,[txtCYMaterialConsumed] [float] NULL,[txtPYMaterialConsumed] [float] NULL,[txtCYFinishPercent] [float] NULL,[txtPYFinishPercent] [float] NULL,CONSTRAINT [PK_Form3CDMain] PRIMARY KEY CLUSTERED([ID] Asc)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]);"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDMethodOfAccountingChange]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Particular] [nvarchar](max) NULL,[IncreaseProfit] [float] NULL,[DecreaseProfit] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDMethodofDeviationChange]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Particular] [nvarchar](100) NULL,[IncreaseProfit] [float] NULL,[DecreaseProfit] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDNatureOfBusiness]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Sector] [nvarchar](max) NULL,[Subsector] [nvarchar](max) NULL,[BusinessCode] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDOtherItemOfIncome]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Description] [nvarchar](max) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' SrNo is nvarchar(1) and is never widened here, so '9' fits but '10' raises a truncation
        ' error. AY comes last in this table, not second as in the others.
        StrSql = "CREATE TABLE [dbo].[Form3CDPara25]([AssesseeNo] [bigint] NULL,[SrNo] [nvarchar](1) NULL,[AssessmentYear] [nvarchar](10) NULL,[NatureOfLoss] [nvarchar](max) NULL,[AmountReturned] [numeric](18, 0) NULL,[AmountAssessed] [nvarchar](20) NULL,[Remarks] [nvarchar](max) NULL,[FormType] [nvarchar](max) NULL,[AY] [nvarchar](10) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPayment]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[PersonName] [nvarchar](max) NULL,[NatureOfPayment] [nvarchar](max) NULL,[Amount] [numeric](18, 0) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint28]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameOfPerson] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[NameOfCompany] [nvarchar](max) NULL,[CIN] [nvarchar](50) NULL,[NumberOfShare] [int] NULL,[AmountOfConsideration] [float] NULL,[FairMarketValue] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint29]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameOfPerson] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[NumberOfShare] [int] NULL,[AmountOfConsideration] [float] NULL,[FairMarketValue] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint30]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameOfPerson] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](250) NULL,[State] [nvarchar](250) NULL,[Pin] [nvarchar](10) NULL,[AmountBorrowed] [float] NULL,[DateOfBorrowing] [nvarchar](10) NULL,[AmountDue] [float] NULL,[AmountRepaid] [float] NULL,[DateOfPayment] [nvarchar](10) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Neither PleaseSpecify nor Aadhar is here; both come from the adds near the top, and
        ' PleaseSpecify is then dropped and re-added on each call.
        StrSql = "CREATE TABLE [dbo].[Form3CDPoint31a]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameOfLender] [nvarchar](max) NULL,[Address] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[AmountOfLoan] [float] NULL,[WhetherSquarUp] [nvarchar](10) NULL,[MaxAmtOutstanding] [float] NULL,[WhetherAccepted] [nvarchar](250) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint31b]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameOfPayee] [nvarchar](max) NULL,[Address] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[AmountOfRepayment] [float] NULL,[MaxAmtOutstanding] [float] NULL,[WhetherByCheque] [nvarchar](10) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint32a]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[BFAY] [nvarchar](10) NULL,[NatureOfLoss] [nvarchar](max) NULL,[AmountAsReturned] [float] NULL,[AmountAsAssessed] [float] NULL,[OrdeNoAndDate] [nvarchar](100) NULL,[Remarks] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' AssesseeNo and AY are nvarchar(255) here, not bigint and nvarchar(10) as in the sibling
        ' tables, so lookups that pass a bigint rely on implicit conversion.
        StrSql = "CREATE TABLE [dbo].[Form3CDPoint33]([AssesseeNo] [nvarchar](255) Not NULL,[AY] [nvarchar](255) Not NULL,[SectionName] [nvarchar](max) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' TAN is capped at ten characters, and every amount is float.
        StrSql = "CREATE TABLE [dbo].[Form3CDPoint34a]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[TAN] [nvarchar](10) NULL,[SectionName] [nvarchar](max) NULL,[NatureOfPayment] [nvarchar](max) NULL,[TotalAmtOfPayment] [float] NULL,[TotalAmtOnWhichTaxDeducted] [float] NULL,[TotalAmtOnWhichTaxDeductedSplRate] [float] NULL,[AmountOfTaxDeductedOrCollected] [float] NULL,[TotalAmtOnWhichTaxDeductedLessSplRate] [float] NULL,[TaxDeductedSplRate] [float] NULL,[TDSNotDeposited] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint34b]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[TAN] [nvarchar](10) NULL,[TypeOfForm] [nvarchar](max) NULL,[DueDateOfFurnishing] [nvarchar](10) NULL,[DateOfFurnishing] [nvarchar](10) NULL,[WhetherYesNo] [nvarchar](10) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint34c]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[TAN] [nvarchar](10) NULL,[AmountOfInterest] [float] NULL,[AmountPaid] [float] NULL,[DateOfPayment] [nvarchar](10) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDProfitIncluded]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[RelevantSection] [nvarchar](max) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDProfitSection41]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameOfParty] [nvarchar](max) NULL,[AmountOfIncome] [float] NULL,[SectionName] [nvarchar](100) NULL,[DescriptionOfTransaction] [nvarchar](max) NULL,[Computation] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Form3CDRawMaterial stores quantities as float, while its near twin Form3CDRawMaterials
        ' uses numeric(18,0).
        StrSql = "CREATE TABLE [dbo].[Form3CDRawMaterial]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[ItemName] [nvarchar](max) NULL,[Unit] [nvarchar](max) NULL,[OpeningStock] [float] NULL,[PurchaseDuringTheYear] [float] NULL,[ConsumptionDuringYear] [float] NULL,[SaleDuringTheYear] [float] NULL,[ClosingStock] [float] NULL,[YieldOfFinishProduct] [float] NULL,[YieldPercentage] [float] NULL,[ShortageOrExcess] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDRawMaterials]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[ItemName] [nvarchar](max) NULL,[OpeningStock] [numeric](18, 0) NULL,[PurchasePreviousYr] [numeric](18, 0) NULL,[ConsumptionPreviousYr] [numeric](18, 0) NULL,[SalesPreviousYr] [numeric](18, 0) NULL,[ClosingStock] [numeric](18, 0) NULL,[FinishedProdYield] [numeric](18, 0) NULL,[PercentYield] [numeric](18, 0) NULL,[ShortageOrExcess] [numeric](18, 0) NULL,[UnitOfMeasure] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDRelatedPartyTransaction]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameOfRelatedParty] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[Relation] [nvarchar](max) NULL,[NatureOfTransaction] [nvarchar](max) NULL,[PaymentMade] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDSection43B]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Clause] [nvarchar](max) NULL,[SectionName] [nvarchar](max) NULL,[NatureOfLibility] [nvarchar](max) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDStockInTrade]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[CapitalAsset] [nvarchar](max) NULL,[DateOfAcquisition] [nvarchar](10) NULL,[CostOfAcq] [nvarchar](max) NULL,[ConvertedAmount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDSumPaidToEmployees]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[Description] [nvarchar](max) NULL,[Amount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' FormAuditReportMaster uses FY rather than AY, and every column is nullable.
        StrSql = "CREATE TABLE [dbo].[FormAuditReportMaster]([AssesseeNo] [bigint] NULL,[FY] [nvarchar](10) NULL,[GroupOrNot] [nvarchar](100) NULL,[ExaminedYear] [nvarchar](100) NULL,[AccountType] [nvarchar](max) NULL,[AssesseeName] [nvarchar](max) NULL,[PAN] [nvarchar](100) NULL,[Address] [nvarchar](max) NULL,[HeadOfficeLocation] [nvarchar](max) NULL,[NoOfBranches] [nvarchar](100) NULL,[Remark] [nvarchar](max) NULL,[Point3aCii2] [nvarchar](max) NULL,[Place] [nvarchar](max) NULL,[SignedDate] [nvarchar](100) NULL,[SignName] [nvarchar](max) NULL,[SignAddress] [nvarchar](max) NULL,[MembershipNo] [nvarchar](100) NULL,[GroupOrNot2] [nvarchar](100) NULL,[ConductedByName] [nvarchar](max) NULL,[Provision1] [nvarchar](max) NULL,[ProvisionDate] [nvarchar](100) NULL,[AuditAccountType] [nvarchar](100) NULL,[Status] [nvarchar](100) NULL,[NegativeList] [nvarchar](max) NULL,[FirmRegNo] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' ID is an identity primary key. The CA address, PAN and date columns added near the top
        ' are not here and arrive on the next call.
        StrSql = "CREATE TABLE [dbo].[FormNo3CANew]([ID] [int] IDENTITY(1,1) Not NULL,[AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[txtCompName] [nvarchar](250) NULL,[txtAddress1] [nvarchar](max) NULL,[txtAddress2] [nvarchar](max) NULL,[txtCity] [nvarchar](250) NULL,[txtPin] [nvarchar](10) NULL,[cboCompanyState] [nvarchar](250) NULL,[CompPAN] [nvarchar](10) NULL,[CboIWe] [nvarchar](10) NULL,[CboConductedBy] [nvarchar](10) NULL,[cboMyOurTheir] [nvarchar](10) NULL,[ConductedBy] [nvarchar](Max) NULL,[Act] [nvarchar](100) NULL,[ReportDate] [nvarchar](10) NULL,[BeginingFrom] [nvarchar](10) NULL,[EndingOn] [nvarchar](10) NULL,[BalanceSheetAt] [nvarchar](100) NULL,[cboPLIncomeExpenditure1] [nvarchar](100) NULL,[cboPLIncomeExpenditure2] [nvarchar](100) NULL,[cboCAName2] [nvarchar](250) NULL,[txtCAFirstName] [nvarchar](100) NULL,[txtCAMiddleName] [nvarchar](100) NULL,[txtCALastName] [nvarchar](100) NULL,[txtCADesignation] [nvarchar](100) NULL,[txtCAFirmName] [nvarchar](250) NULL,[txtMemberShipNo] [nvarchar](50) NULL,[txtFRN] [nvarchar](100) NULL,[txtCAAddress1] [nvarchar](max) NULL,[txtCAAddress2] [nvarchar](max) NULL,[txtCACity] [nvarchar](250) NULL,[txtCAPin] [nvarchar](10) NULL,[cboCAState] [nvarchar](250) NULL,[FormPlace] [nvarchar](250) NULL,[FormDate] [nvarchar](10) NULL,CONSTRAINT [PK_FormNo3CANew] PRIMARY KEY CLUSTERED([ID] Asc)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON));"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[FormNo3CAObservation]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[SrNo] [int] NULL,[ObservationCode] [int] NULL,[Observation] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' AssesseeNo is float here, where most tables use bigint.
        StrSql = "CREATE TABLE [dbo].[FormNo3CBNew]([ID] [int] IDENTITY(1,1) Not NULL,[AssesseeNo] [float] Not NULL,[AY] [nvarchar](10) Not NULL,[cboIWe1] [nvarchar](10) NULL,[mskBSDate] [nvarchar](10) NULL,[cboPLExpenditure1] [nvarchar](100) NULL,[txtBeginningFrom] [nvarchar](10) NULL,[txtEndingOn] [nvarchar](10) NULL,[txtCompFirstName] [nvarchar](100) NULL,[txtCompMiddleName] [nvarchar](100) NULL,[txtCompLastName] [nvarchar](100) NULL,[txtCompAddress1] [nvarchar](max) NULL,[txtCompAddress2] [nvarchar](max) NULL,[txtCompCity] [nvarchar](250) NULL,[txtCompPin] [nvarchar](10) NULL,[cboCompanyState] [nvarchar](250) NULL,[txtCompPAN] [nvarchar](10) NULL,[cboIWe2] [nvarchar](10) NULL,[cboPLExpenditure2] [nvarchar](100) NULL,[txtHeadOfficeAt] [nvarchar](max) NULL,[txtBranchNo] [nvarchar](50) NULL,[cboIWe3] [nvarchar](10) NULL,[txtObservation1] [nvarchar](max) NULL,[cboIWe4] [nvarchar](10) NULL,[cboMyOur1] [nvarchar](10) NULL,[cboMyOur2] [nvarchar](10) NULL,[cboMyOur3] [nvarchar](10) NULL,[cboMyOur4] [nvarchar](10) NULL,[cboMyOur5] [nvarchar](10) NULL,[cboMeUs1] [nvarchar](10) NULL,[txtYearEnd] [nvarchar](10) NULL,[cboPLExpenditure3] [nvarchar](100) NULL,[cboProfitLoss] [nvarchar](50) NULL,[cboDefit] [nvarchar](50) NULL,[cboMyOur6] [nvarchar](10) NULL,[cboMyOur7] [nvarchar](10) NULL,[cboMeUs2] [nvarchar](10) NULL,[cboCAName2] [nvarchar](250) NULL,[txtCAFirstName] [nvarchar](100) NULL,[txtCAMiddleName] [nvarchar](100) NULL,[txtCALastName] [nvarchar](100) NULL,[txtCAFirmName] [nvarchar](250) NULL,[txtCAAddress1] [nvarchar](max) NULL,[txtCAAddress2] [nvarchar](max) NULL,[txtCACity] [nvarchar](250) NULL,[txtCAPin] [nvarchar](15) NULL,[txtCAState] [nvarchar](250) NULL,[txtCAMemNo] [nvarchar](50) NULL,[txtCAFRN] [nvarchar](50) NULL,[txtPlace] [nvarchar](100) NULL,[mskDate] [nvarchar](10) NULL,[txtCADesignation] [nvarchar](250) NULL,CONSTRAINT [PK_FormNo3CBNew] PRIMARY KEY CLUSTERED([ID] Asc)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON));"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[FormNo3CBObservation]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[SrNo] [int] NULL,[ObservationCode] [int] NULL,[Observation] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' NatureOfAmount is the float column; NatureOfIncome is text.
        StrSql = "CREATE TABLE [dbo].[Form3CDPoint29Aa]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NatureOfIncome] [nvarchar](max) NULL,[NatureOfAmount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint29Ba]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NatureOfIncome] [nvarchar](max) NULL,[NatureOfAmount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Every column after AY is nvarchar(max), amounts included, so sorting or summing them
        ' needs a conversion.
        StrSql = "CREATE TABLE [dbo].[Form3CDPoint30Aa]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[UnderSec92CE] [nvarchar](max) NULL,[PrimaryAdjAmt] [nvarchar](max) NULL ,[ExcessRepatriatedAmt] [nvarchar](max) Null,[ImputedRepatriatedAmt] [nvarchar](max) Null,[ImputedInterestIncome][nvarchar](max) Null,[ExpectedDate] [nvarchar](max) Null)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Amt30PerEBITDA is the one float column; the others are text.
        StrSql = "CREATE TABLE [dbo].[Form3CDPoint30Ba]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NatureIncurredAmt] [nvarchar](max) NULL,[EBITDAAmt] [nvarchar](max) NULL ,[Amt30PerEBITDA][float] Null,[Sec94BAssmntYearBfwd] [nvarchar](max) Null,[Sec94BAmtBFwd][nvarchar](max) Null,[Sec94BAssmntYearCfwd] [nvarchar](max) Null,[Sec94BAmtCFwd] [nvarchar](max) Null )"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint30Ca]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NatureImpermissible] [nvarchar](max) NULL,[Others] [nvarchar](max) Null,[InterestExp94BAmt][nvarchar](max) Null)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' ReceiptAmount and ReceiptDate are text here.
        StrSql = "CREATE TABLE [dbo].[Form3CDPoint31Ba]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameOfPayer] [nvarchar](max) NULL,[AddressOfPayer] [nvarchar](max) NULL,[PANOfPayer] [nvarchar](max) NULL,[NatureOfTransaction] [nvarchar](max) NULL,[ReceiptAmount] [nvarchar](max) NULL,[ReceiptDate] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint31Bb]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameOfPayer] [nvarchar](max) NULL,[AddressOfPayer] [nvarchar](max) NULL,[PANOfPayer] [nvarchar](max) NULL,[ReceiptAmount] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint31Bc]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameOfPayee] [nvarchar](max) NULL  ,[AddressOfPayee] [nvarchar](max) NULL,[PANOfPayee] [nvarchar](max) NULL,[NatureOfTransaction] [nvarchar](max) NULL,[PaymentAmount] [nvarchar](max) NULL,[PaymentDate] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDPoint31Bd]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[NameOfPayee] [nvarchar](max) NULL,[AddressOfPayee] [nvarchar](max) NULL,[PANOfPayee] [nvarchar](max) NULL,[PaymentAmount] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDFurnishStatemnt]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[EntityIdNumber] [nvarchar](max) NULL,[FormType] [nvarchar](max) NULL,[DueDateOfFurnish] [nvarchar](max) NULL,[DateOfFurnish] [nvarchar](max) NULL,[UnderSubSec286] [nvarchar](max) NULL,[ListOrTransactions] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDFurnishAltReportSec286]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[FurnishAltReport] [nvarchar](max) NULL,[NameOfParEntity] [nvarchar](max) NULL,[NameOfAltEntity] [nvarchar](max) NULL,[DateOfFurnish] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The name uses a lower-case cd; under a case-sensitive collation, queries must match it
        ' exactly.
        StrSql = "CREATE TABLE [dbo].[Form3cdBreakUpGST]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[TotAmtExp] [nvarchar](max) NULL,[GoodOrSerGST] [nvarchar](max) NULL,[CompSchme] [nvarchar](max) NULL,[OthRegEntities] [nvarchar](max) NULL,[RegEntities] [nvarchar](max) NULL,[ExpNonRegGST] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        StrSql = "CREATE TABLE [dbo].[Form3CDNatureOfDividend]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[AmountRecieved] [nvarchar](max) NULL,[ReceiptDate] [nvarchar](max) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Eight text columns for Form3CDMain in one add; the missing spaces around nvarchar(max)
        ' are accepted. Form3CDMain is created above in this same call, so a new database gets
        ' them immediately.
        StrSql = "Alter Table [Form3CDMain] Add [cls43Date]nvarchar(max)NULL,[cls29Aa]nvarchar(max)NULL,[cls29Ba]nvarchar(max)NULL,[cls30A]nvarchar(max)NULL,[cls30B]nvarchar(max)NULL,[cls30Ca]nvarchar(max)NULL,[cls42]nvarchar(max)NULL,[cls43]nvarchar(max)NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Form3CD21iiiA with a capital A matches the alters' spelling exactly.
        StrSql = "CREATE TABLE [dbo].[Form3CD21iiiA]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[DateOfPayment] [nvarchar](10) NULL,[AmountOfPayment] [float] NULL,[NatureOfPayment] [nvarchar](max) NULL,[NameOfPayee] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](250) NULL,[Pin] [nvarchar](15) NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' The alters near the top write Form3CD21iiib, which reaches this table only under a
        ' case-insensitive collation.
        StrSql = "CREATE TABLE [dbo].[Form3CD21iiiB]([AssesseeNo] [bigint] NULL,[AY] [nvarchar](10) NULL,[DateOfPayment] [nvarchar](10) NULL,[AmountOfPayment] [float] NULL,[NatureOfPayment] [nvarchar](max) NULL,[NameOfPayee] [nvarchar](max) NULL,[PAN] [nvarchar](10) NULL,[Address1] [nvarchar](max) NULL,[Address2] [nvarchar](max) NULL,[City] [nvarchar](250) NULL,[Pin] [nvarchar](15) NULL,[TaxDeducted] [float] NULL,[TaxDeposited] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Both columns are in Form3CDDemandAndRefund's CREATE, so this changes only older tables;
        ' on newer ones it fails and is skipped.
        StrSql = " Alter Table [Form3CDDemandAndRefund] Add [StateName] [nvarchar](max) NULL,[OtherTaxLaw] [nvarchar](max) NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd1.ExecuteNonQuery()
        cmd1 = Nothing

        ' DescriptionOth is not in Form3CDCreditDrawbacks' CREATE. That CREATE runs earlier in
        ' this call, so a new table gets the column in the same call.
        StrSql = " Alter Table [Form3CDCreditDrawbacks] Add [DescriptionOth] [nvarchar](max) NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)
        cmd1.ExecuteNonQuery()
        cmd1 = Nothing

        ' FinAssetNames' CREATE already includes DepRate2018, so this add changes only an older
        ' table. It must run before the count below, which names DepRate2018 and would fail
        ' without it.
        StrSql = "Alter Table [FinAssetNames] Add [DepRate2018]nvarchar(max)NULL"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Differs from Form3CDDepreciationAddition: the date columns start as nvarchar(Max), and
        ' the amount column is AddAmount.
        StrSql = "CREATE TABLE [dbo].[FinDepreciationAddition]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DetailRowNo] [int] NULL,[SrNo] [int] NULL,[DateOfPurchase] [nvarchar](Max) NULL,[DatePutToUse] [nvarchar](Max) NULL,[AddAmount] [float] NULL,[CENVAT] [float] NULL,[ExchangeRate] [float] NULL,[SubsidyGrant] [float] NULL,[TotalAmount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' Here the amount column is DedAmount. DeletionChk was added near the top, before this
        ' CREATE, so a new table receives it on the second call.
        StrSql = "CREATE TABLE [dbo].[FinDepreciationDeduction]([AssesseeNo] [bigint] Not NULL,[AY] [nvarchar](10) Not NULL,[DetailRowNo] [int] NULL,[SrNo] [int] NULL,[SaleDate] [nvarchar](Max) NULL,[DedAmount] [float] NULL)"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

        cmd1.ExecuteNonQuery()

        cmd1 = Nothing

        ' COUNT of a column counts only non-NULL values. An aggregate with no GROUP BY always
        ' returns exactly one row, even for an empty table. Example: 21 seeded rows give 21 and
        ' 21; 20 rows that never had DepRate2018 filled give 20 and 0.
        StrSql = "Select count(AssetBlock) as AssetBlock,count(DepRate2018) as DepRate2018 from FinAssetNames"
        cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)
        ' While this reader is open, no other command can run on cnTPIT unless the connection
        ' enables multiple active result sets.
        Dim DRDep As SqlClient.SqlDataReader = cmd1.ExecuteReader()
        Dim StrDep As String
        Dim Str2018 As String
        ' Because of the single aggregate row, HasRows is true whenever the query ran. The branch
        ' guards only against a reader with no row.
        If DRDep.HasRows Then
            DRDep.Read()
            ' The counts are read back as strings and turned into numbers by Val below, so 21
            ' becomes "21" and then 21.
            StrDep = DRDep("AssetBlock").ToString()
            Str2018 = DRDep("DepRate2018").ToString()

        End If
        ' Closing the reader frees the connection for the commands that follow.
        DRDep.Close()

        ' A count of 0 means no row has AssetBlock set, which includes an empty table, and leads
        ' to the full seed. Any positive count goes to the else branch, which never re-seeds.
        If Val(StrDep) <= 0 Then

            StrSql = Nothing
            ' Twenty-one INSERT statements are concatenated into one batch. Each row supplies both
            ' rates, and the integer literals are stored as text because both rate columns are
            ' nvarchar(Max).
            StrSql = "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Building', 'All Residential buildings except hotels and boarding houses',5,5)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Building', 'Other than Residential buildings',10,10)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Building', 'Building at the Rate,Purely temporary erections such as wooden structures',100,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Furniture & Fittings', 'Furniture - Any furniture / fittings including electrical fittings',10,10)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Motor cars other than those used in a business of running them on hire',15,15)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Motor buses/taxies/lorries used in a business of running them on hire,Moulds used in plastic and rubber factories,P&M used in semi-conductor industry ',30,30)"
            ' The only row whose DepRate2018 (45) exceeds both 40 and its own DepreciationRate
            ' (15).
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Motor buses/taxies/lorries used in a business of running them on hire, acquired on or after the 23/08/2019 but before the 01/04/2020 and is put to use before the 01/04/2020',15,45)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Aero planes-Aero engines,Commercial vehicle ,Specified lifesaving medical equipment',40,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'P&M at the rate (New commercial vehicle )',50,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Computers and computer software,Books owned by professional,Gas cylinder , valves and regulators. Direct fire glass melting furnaces, Plant used in filed operations distribution ',60,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Energy saving and renewal energy devices, Rollers used in flour mills and sugar works, Rolling mill rolls used in iron and steel industry ',80,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'P&M  a water treatment system and put to use for the purpose of business of providing infrastructure facility u/s 80-IA(4)(i)',100,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Wooden parts used in artificial silk manufacturing machinery ',100,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Cinematograph films- bulbs of studio lights',100,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Mach factories-wooden match frames ',100,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Windnig ropes , Tubes , haulage ropes and sand stowing pipes, and safety lamps used in mines and quarries',100,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Salt works-Salt pans, reservoirs and condensers , etc. made of earthy, sandy or clayey material or any other similar material ',100,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Books owned by assesses carrying on a profession , being annual publications',100,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Water pollution, Air Pollution control equipment, control equipment, solid waste control equipment, solid waste recycling and resource recovery systems. ',100,40)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Ships', 'Ocean going ships,Vessels ordinarily operating on inland waters, not covered in below items',20,20)"
            StrSql = StrSql + "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Intangible Assets', 'Know-how, patents, copyrights, trademarks, licences, franchisees or any other business or commercial rights of similar nature ',25,25)"
            ' The whole batch runs in one ExecuteNonQuery. On a new table the rows take identity
            ' IDs starting at 1.
            cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

            cmd1.ExecuteNonQuery()

            cmd1 = Nothing

        Else

            ' Reached when rows exist but none has DepRate2018 set; the two updates fill it from
            ' DepreciationRate.
            If Val(Str2018) <= 0 Then
                ' Copies DepreciationRate into DepRate2018 for every row. A row whose
                ' DepreciationRate is NULL stays NULL and is still not counted afterward.
                StrSql = "UPDATE FinAssetNames SET DepRate2018=DepreciationRate"
                cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

                cmd1.ExecuteNonQuery()

                cmd1 = Nothing
                ' DepRate2018 is text and 40 is an int, so SQL Server converts the text to int
                ' before comparing: '60' becomes 40 and '15' stays. A value that is not a whole
                ' number, such as '7.5', makes the conversion, and with it the whole UPDATE, fail.
                StrSql = "UPDATE FinAssetNames SET DepRate2018=40 where DepRate2018>40"
                cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

                cmd1.ExecuteNonQuery()

                cmd1 = Nothing
            Else
                ' Runs on every call while the number of filled DepRate2018 values is between 1
                ' and 21. Each run adds one row with DepRate2018 set, so the count rises by one
                ' per call until it passes 21. The cap above limits copied rates to 40, so on
                ' unseeded tables this insert is the source of a 45.
                If Val(Str2018) <= 21 Then
                    ' The same row as the one in the seed batch, with 15 and 45.
                    StrSql = "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Motor buses/taxies/lorries used in a business of running them on hire, acquired on or after the 23/08/2019 but before the 01/04/2020 and is put to use before the 01/04/2020',15,45)"
                    cmd1 = New SqlClient.SqlCommand(StrSql, cnTPIT)

                    cmd1.ExecuteNonQuery()

                    cmd1 = Nothing

                End If
            End If
        End If

    End Sub

End Class
