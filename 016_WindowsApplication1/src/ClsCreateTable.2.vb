' Brings the application's SQL Server schema up to the layout the rest of the program reads and
' writes: it adds columns, widens or retypes existing columns, creates tables, and finally seeds
' or adjusts the depreciation-rate lookup in FinAssetNames. Every statement is placed in the
' shared field BriteRexMain.StrSql and run by a new SqlCommand over the shared connection
' BriteRexMain.cnTPIT. On Error Resume Next is in force, so any statement the server rejects is
' skipped and the run goes on. Examples are an ADD for a column that already exists, a CREATE for
' a table already present, or a change to a table not yet created. Order matters: most ALTERs near
' the top run before the CREATE TABLE statements further down, so on an empty database they are
' skipped and those tables take their first shape from the CREATE definitions. A later call of the
' method then applies them to the existing tables.
Imports System.Data.SqlClient
Partial Public Class ClsCreateTable

    ''' <summary>
    ''' Shared and parameterless, with no return value and no way for a caller to learn which
    ''' statements took effect. Its only effects are on the database named by
    ''' BriteRexMain.strSqlConnection and on the shared fields BriteRexMain.cnTPIT and
    ''' BriteRexMain.StrSql. After it returns, StrSql holds the last SQL text built here, and cnTPIT
    ''' refers to the connection this method used.
    ''' </summary>
    Public Shared Sub CreateTableFinancialDesktop()
        ' From here to the end, a runtime error in any statement moves execution to the next
        ' statement instead of leaving the method. This lets each ALTER or CREATE below act as
        ' "apply if the server accepts it". For example, adding txtCAPAN3CA to FormNo3CANew a
        ' second time raises a SqlException for a duplicate column name, which is discarded, and
        ' the next step still runs. It also means that if the connection cannot be opened, every
        ' later command fails quietly as well.
        On Error Resume Next
        ' One variable serves every step. Each block assigns it a new SqlCommand built from the
        ' text just placed in BriteRexMain.StrSql, runs it, and clears the reference.
        Dim cmdTPIT As SqlCommand
        ' The shared connection is reused only when its State is exactly Open. Any other state
        ' leads to a new SqlConnection built from BriteRexMain.strSqlConnection, which replaces
        ' the field, so other code that reads BriteRexMain.cnTPIT afterwards sees the new object.
        If BriteRexMain.cnTPIT.State = ConnectionState.Open Then
        Else
            BriteRexMain.cnTPIT = New SqlConnection(BriteRexMain.strSqlConnection)
            ' The connection is opened once here and nothing in this method closes it. It remains
            ' open after the method returns, for other code sharing BriteRexMain.cnTPIT.
            BriteRexMain.cnTPIT.Open()
        End If

        ''''''Start Form3CA''''''''
        BriteRexMain.StrSql = "alter table FormNo3CANew add [txtCAPAN3CA] nvarchar(50) Null"
        ' The command must be built right after StrSql is assigned, because StrSql is a shared
        ' field and the next step overwrites it. The pattern repeats for every statement in the
        ' file: set the text, wrap it in a SqlCommand on cnTPIT, execute, release.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        ' ExecuteNonQuery returns -1 for DDL such as ALTER TABLE and CREATE TABLE, and the value
        ' is ignored here. A rejected statement raises a SqlException, which the error handler
        ' swallows.
        cmdTPIT.ExecuteNonQuery()
        ' Clearing the variable drops only this reference to the command. The connection it used
        ' stays open and is reused by the next step.
        cmdTPIT = Nothing
        ''''''End Form3CA''''''''

        ''''''Start Form3CB''''''''
        BriteRexMain.StrSql = "alter table FormNo3CBNew add [txtCAPAN3CB] nvarchar(50) Null"
        ' This mirrors the FormNo3CANew addition above, for FormNo3CBNew. Where FormNo3CBNew does
        ' not exist yet, this ALTER fails and is skipped. The CREATE TABLE for FormNo3CBNew
        ' further down then builds the table from its own column list, and this column is added on
        ' a later call.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ''''''End Form3CB''''''''

        BriteRexMain.StrSql = "Alter TABLE [FinPLIndOrHUF] Add [IntraDayTurnover] [numeric](18, 0) NULL,[IntraDayIncome] [numeric](18, 0) NULL"
        ' Both columns are added by a single ALTER TABLE statement, which the server applies as
        ' one unit. If either IntraDayTurnover or IntraDayIncome already exists, the whole
        ' statement fails and neither is added. numeric(18, 0) has no decimal places, so a value
        ' such as 1234.56 is stored as 1235.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same pair of columns for the firm profit-and-loss table. The CREATE TABLE
        ' for FinPLFirm further down does not list them. A FinPLFirm made by that CREATE therefore
        ' receives them only on a later call, when this ALTER runs against a table that already
        ' exists.
        BriteRexMain.StrSql = "Alter TABLE [FinPLFirm] Add [IntraDayTurnover] [numeric](18, 0) NULL,[IntraDayIncome] [numeric](18, 0) NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' AdvOther and AdvITAct are handled in two passes. These ALTER COLUMN statements succeed
        ' only where the columns already exist, converting them to numeric(18,0). The ADD below
        ' succeeds only where they are missing, creating them as NVARCHAR(100). Trace: on a
        ' FinBSIndOrHUF with neither column, both ALTERs fail and the ADD creates two text
        ' columns. On the next call the ALTERs find them and convert them to numeric, and the ADD
        ' is rejected as a duplicate.
        BriteRexMain.StrSql = "Alter Table [FinBSIndOrHUF] alter Column [AdvOther] numeric(18,0)NULL"
        ' An ALTER COLUMN to numeric fails if any stored value cannot be converted, for instance
        ' text with letters. In that case the column keeps its current type and the failure is
        ' swallowed like any other.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ' AdvITAct is converted by its own statement, so a failure on AdvOther does not stop this
        ' conversion, and the reverse also holds. A failure can come from a missing column or from
        ' non-numeric data.
        BriteRexMain.StrSql = "Alter Table [FinBSIndOrHUF] alter Column [AdvITAct] numeric(18,0)NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Both columns are in one ADD, so this step is all-or-nothing. If only one of AdvITAct and
        ' AdvOther already exists, the server rejects the statement and neither is created here.
        BriteRexMain.StrSql = "alter TABLE [FinBSIndOrHUF] Add [AdvITAct] NVARCHAR (100) NULL,[AdvOther] NVARCHAR (100) NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' clause44 holds up to 200 characters of text. Like every column added in this method it
        ' is nullable, so existing rows get NULL and the ADD succeeds even on a table that already
        ' has data.
        BriteRexMain.StrSql = "alter table Form3CDMain add [clause44] nvarchar (200) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' PropAggDep reaches FinDepreciationSheet only through this ALTER. The CREATE TABLE for
        ' FinDepreciationSheet further down does not list it, so a table created there gets the
        ' column on the following call.
        BriteRexMain.StrSql = "alter table FinDepreciationSheet add [PropAggDep] [numeric](18, 0) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing


        ' CB3Aadhar on FormNo3CBNew and CD3Aadhar on Form3CDMain are added by separate statements,
        ' so one failing does not block the other. Neither appears in the CREATE TABLE definitions
        ' of those tables further down.
        BriteRexMain.StrSql = "alter table FormNo3CBNew add [CB3Aadhar] nvarchar(100) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The Form3CDMain counterpart of the CB3Aadhar column just above. Its width is likewise
        ' 100 characters.
        BriteRexMain.StrSql = "alter table Form3CDMain add [CD3Aadhar] nvarchar(100) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Copyof and Other_Act both extend FormNo3CANew. They are added one per statement, so an
        ' existing Copyof does not prevent Other_Act from being added.
        BriteRexMain.StrSql = "alter table FormNo3CANew add [Copyof] nvarchar(50) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' nvarchar(max) removes the per-value character limit that the fixed widths elsewhere
        ' impose. It stores large text the same way as the other max columns created later in this
        ' file.
        BriteRexMain.StrSql = "alter table FormNo3CANew add [Other_Act] nvarchar(max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing


        ''''''Start Form3CA''''''''
        BriteRexMain.StrSql = "alter table FormNo3CANew add [CA3DateofSigning] nvarchar(100) Null"
        ' The signing date is kept as free text of up to 100 characters. The database does no date
        ' validation on it, and values come back exactly as written.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ''''''End Form3CA''''''''

        BriteRexMain.StrSql = "alter table Form3CDPoint31a add [Aadhar] nvarchar(100) Null"
        ' Aadhar is added to each table by its own statement, so a missing table skips only its
        ' own step. Form3CDPoint31a gets Aadhar here as nvarchar(100). A second ADD of the same
        ' column as nvarchar(max) further down is then rejected as a duplicate, so this width is
        ' the one that stays.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Form3CDPoint31bNew, Form3CDPoint31d and Form3CDPoint31e are created further down in this
        ' method. On a database that lacks them, these three ADDs fail on the first call and
        ' succeed on the next.
        BriteRexMain.StrSql = "alter table Form3CDPoint31bNew add [Aadhar] nvarchar(100) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same Aadhar column, width 100, for Form3CDPoint31d.
        BriteRexMain.StrSql = "alter table Form3CDPoint31d add [Aadhar] nvarchar(100) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same Aadhar column, width 100, for Form3CDPoint31e.
        BriteRexMain.StrSql = "alter table Form3CDPoint31e add [Aadhar] nvarchar(100) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The CREATE TABLE for Form3CDPoint31Bc further down already defines NameOfPayee. This ADD
        ' therefore changes only a table that exists without that column, and is rejected as a
        ' duplicate otherwise.
        BriteRexMain.StrSql = "alter table Form3CDPoint31Bc add [NameOfPayee] nvarchar(max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' AssessedAmt is created as text of up to 100 characters. A later batch also runs ALTER
        ' COLUMN AssessedAmt to this same type, which brings the column to this type whenever it
        ' exists under that name with another type.
        BriteRexMain.StrSql = "alter table Form3CDLandBuildingTransfer add [AssessedAmt] [nvarchar](100) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Five columns in one statement are added together or not at all. If any one of them, say
        ' OthAdjust, already exists, none of the five is added by this step. Identifiers written
        ' back to back, as in [AddPutToUseMore180Day][numeric], are accepted because the brackets
        ' delimit each token.
        BriteRexMain.StrSql = "alter table Form3CDDepreciationMain add [AddPutToUseLess180Day] [numeric](18, 0) Null,[AddPutToUseMore180Day][numeric](18, 0) Null,[Deletionmore180day] [numeric](18, 0) Null,[Deletionless180day] [numeric](18, 0) Null,[OthAdjust] [numeric](18, 0) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' adjustmentWDVIntan is added alone, so it does not depend on the five-column statement
        ' above succeeding.
        BriteRexMain.StrSql = "alter table Form3CDDepreciationMain add [adjustmentWDVIntan] [numeric](18, 0) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ' The same nvarchar(10) flag column goes to both depreciation deduction tables, the
        ' Form3CD one here and the Fin one next. Neither table's CREATE further down lists
        ' DeletionChk, so on a fresh database both are added on the second call.
        BriteRexMain.StrSql = "alter table Form3CDDepreciationDeduction add [DeletionChk] nvarchar(10) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ' This is the Fin-side partner of the DeletionChk column just added to
        ' Form3CDDepreciationDeduction. FinDepreciationDeduction is created near the end of this
        ' method.
        BriteRexMain.StrSql = "alter table FinDepreciationDeduction add [DeletionChk] nvarchar(10) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ''''''Start Form3CA''''''''
        BriteRexMain.StrSql = "alter table FormNo3CANew add CA3District [nvarchar] (max) Null,CA3Postoffice [nvarchar] (Max) NULL,[CA3Country][nvarchar] (Max) NULL,[CA3VerDistrict] [nvarchar] (Max) NULL,[CA3VerPostoffice] [nvarchar] (Max) NULL,[CA3VerCountry] [nvarchar] (Max) NULL"
        ' Six address columns for FormNo3CANew are added in one all-or-nothing statement. Some
        ' names are bracketed and some are not; both forms are valid identifiers here. Max and max
        ' are the same keyword to the server.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ''''''End Form3CA''''''''

        ''''''Start Form3CB''''''''
        BriteRexMain.StrSql = "alter table FormNo3CBNew add CB3District [nvarchar] (max) Null,CB3Postoffice [nvarchar] (Max) NULL,[CB3Country] [nvarchar] (Max) NULL,[CB3VerDistrict] [nvarchar] (Max) NULL,[CB3VerPostoffice] [nvarchar] (Max) NULL,[CB3VerCountry] [nvarchar] (Max) NULL"
        ' This is the FormNo3CBNew set with the same six address fields. It is also
        ' all-or-nothing, so a table that already has CB3Country gets none of these from this
        ' step.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ''''''End Form3CB''''''''

        BriteRexMain.StrSql = "alter table Form3CD40aiDetailsTaxNotDeducted add Aadhar [nvarchar] (max) Null"
        ' This is the first of a run of one-column ADDs that give each payment table an Aadhar
        ' column of type nvarchar(max). Each has its own statement so that a missing table skips
        ' only itself.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the Aadhar column, as nvarchar(max), for the 40ai tax-deducted-not-paid table.
        BriteRexMain.StrSql = "alter table Form3CD40aiDetailsTaxDeductedNotPaid add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the Aadhar column for the 40aii tax-not-deducted table.
        BriteRexMain.StrSql = "alter table Form3CD40aiiDetailsTaxNotDeducted add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the Aadhar column for the 40aii tax-deducted-not-paid table.
        BriteRexMain.StrSql = "alter table Form3CD40aiiDetailsTaxDeductedNotPaid add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Form3CD21iiiA is created near the end of this method. On a database without it, this ADD
        ' fails on the first call, and the CREATE builds the table without Aadhar until the next
        ' call.
        BriteRexMain.StrSql = "alter table Form3CD21iiiA add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The name differs from the Form3CD21iiiB used in the CREATE near the end only by letter
        ' case. Under a case-insensitive collation both refer to the same table.
        BriteRexMain.StrSql = "alter table Form3CD21iiib add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is a second ADD of Aadhar to Form3CDPoint31a, here as nvarchar(max). Both
        ' statements target the same table in the same run. Whenever the nvarchar(100) ADD above
        ' succeeded, this one is rejected and the column keeps width 100.
        BriteRexMain.StrSql = "alter table Form3CDPoint31a add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This adds Aadhar to the first 40A(3) disallowance table. Form3CDDisallowance40A3_A is
        ' created further down, so on a fresh database the column arrives on the second call.
        BriteRexMain.StrSql = "alter table Form3CDDisallowance40A3_A add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This adds Aadhar to the second 40A(3) disallowance table, which has the same layout as
        ' the _A table.
        BriteRexMain.StrSql = "alter table Form3CDDisallowance40A3_B add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This adds Aadhar to the related-party transaction table. Its CREATE further down has a
        ' PAN column but no Aadhar.
        BriteRexMain.StrSql = "alter table Form3CDRelatedPartyTransaction add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This adds Aadhar to Form3CDPoint28, and the next two steps do the same for Point29 and
        ' Point30. Each goes through its own statement.
        BriteRexMain.StrSql = "alter table Form3CDPoint28 add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This adds Aadhar to Form3CDPoint29.
        BriteRexMain.StrSql = "alter table Form3CDPoint29 add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This adds Aadhar to Form3CDPoint30. The address columns for that table are added
        ' separately further down.
        BriteRexMain.StrSql = "alter table Form3CDPoint30 add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Form3CDPoint31Ba, Bb, Bc and Bd are created near the end of this method. These four ADDs
        ' therefore take effect only on a call after those tables exist.
        BriteRexMain.StrSql = "alter table Form3CDPoint31Ba add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This adds Aadhar to Form3CDPoint31Bb.
        BriteRexMain.StrSql = "alter table Form3CDPoint31Bb add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Unlike the NameOfPayee ADD for this table above, Aadhar is not in the Form3CDPoint31Bc
        ' CREATE definition. This step therefore adds it to any existing Form3CDPoint31Bc.
        BriteRexMain.StrSql = "alter table Form3CDPoint31Bc add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This adds Aadhar to Form3CDPoint31Bd.
        BriteRexMain.StrSql = "alter table Form3CDPoint31Bd add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This adds Aadhar to Form3CDPoint31b. That table's CREATE defines PAN but not Aadhar.
        BriteRexMain.StrSql = "alter table Form3CDPoint31b add Aadhar [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Four columns are added in one statement: Aadhar, Country, PostOffice and AddArea. It is
        ' all-or-nothing. A Form3CDBooksMaintained that already has Aadhar from some earlier step
        ' would get none of the three address fields from this statement.
        BriteRexMain.StrSql = "alter table Form3CDBooksMaintained add Aadhar [nvarchar] (max) Null, [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The address parts for Form3CDMain. Extra spaces inside the SQL text, as after "add", are
        ' ignored by the parser.
        BriteRexMain.StrSql = "alter table Form3CDMain add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This adds the same three address parts to the land and building transfer table. Its
        ' CREATE further down already has City, State and Pin but not these.
        BriteRexMain.StrSql = "alter table Form3CDLandBuildingTransfer add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The 40ai and 40aii tables also receive State, because their CREATE definitions further
        ' down have City and Pin but no State. All four columns are added together or not at all.
        BriteRexMain.StrSql = "alter table Form3CD40aiDetailsTaxNotDeducted add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null,State [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same four-column address set for the 40ai tax-deducted-not-paid table.
        BriteRexMain.StrSql = "alter table Form3CD40aiDetailsTaxDeductedNotPaid add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null ,State [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same four-column address set for the 40aii tax-not-deducted table.
        BriteRexMain.StrSql = "alter table Form3CD40aiiDetailsTaxNotDeducted add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null,State [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same four-column address set for the 40aii tax-deducted-not-paid table.
        BriteRexMain.StrSql = "alter table Form3CD40aiiDetailsTaxDeductedNotPaid add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null,State [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same address set for Form3CD21iiiA, which is created near the end of the
        ' method. The set is therefore applied on a call after that table exists.
        BriteRexMain.StrSql = "alter table Form3CD21iiiA add  [Country] [nvarchar] (max) Null,PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null,State [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same address set for Form3CD21iiiB, spelled here with a lowercase final
        ' letter.
        BriteRexMain.StrSql = "alter table Form3CD21iiib add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null ,State [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Form3CDAmountInadmissible40a gets Aadhar together with the four address fields in one
        ' statement. Its CREATE further down has no Aadhar, so this step supplies it, but only if
        ' none of the five names exists yet.
        BriteRexMain.StrSql = "alter table Form3CDAmountInadmissible40a add [Aadhar] [nvarchar] (max) Null,  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null ,State [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' No State column is added here. The Form3CDPoint30 CREATE further down already defines
        ' State, so only Country, PostOffice and AddArea are added.
        BriteRexMain.StrSql = "alter table Form3CDPoint30 add  [Country] [nvarchar] (max) Null, PostOffice [nvarchar] (max) Null,AddArea [nvarchar] (max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' FinICDSMaster has no primary key or unique constraint. Nothing in the database stops two
        ' rows from sharing a SrNo, even though SrNo itself must not be NULL.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinICDSMaster] ([SrNo] [bigint] Not NULL,[Particulars] [nvarchar](max) NULL,[Disclosure] [nvarchar](max) NULL)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Two adjustment amounts for the depreciation main table are added as a pair. If either
        ' exists, neither is added here.
        BriteRexMain.StrSql = "alter table Form3CDDepreciationMain add adjustment [numeric](18, 0) Null,adjustmentWrittenDown [numeric](18, 0) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Two 20-character flag columns are added to Form3CDMain together.
        BriteRexMain.StrSql = "alter table Form3CDMain add assignFlag [nvarchar] (20) Null,assignFlagType [nvarchar] (20) NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Two whole-number amounts are added to the loss brought-forward table. numeric(18, 0)
        ' rounds any fraction, so 10.5 is stored as 11.
        BriteRexMain.StrSql = "alter table Form3CDPoint32a add allnotSection115baa [numeric](18, 0) Null,amtAdjusted [numeric](18, 0) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' AssesseeNo and FY are both NOT NULL, but there is no key over them. The database
        ' therefore allows more than one options row for the same assessee and year.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinDeskOption] ([AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](10) NOT NULL,[AutoDepPL] [nvarchar](10) NULL)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The FinDepreciationSheet CREATE further down already lists DepDisallow and
        ' NetDepreciation. This ADD matters only for a FinDepreciationSheet made without them;
        ' elsewhere it is rejected.
        BriteRexMain.StrSql = "Alter Table FinDepreciationSheet add [DepDisallow] [numeric](18, 0) Null,[NetDepreciation] [numeric](18, 0) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' MoreThan50 is text of up to 50 characters. It is not part of the FinDepreciationSheet
        ' CREATE, so it is added on the call after that table is first created.
        BriteRexMain.StrSql = "Alter Table FinDepreciationSheet add [MoreThan50] [nvarchar] (50) NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' RowId is an IDENTITY(1,1) clustered primary key. The server numbers rows 1, 2, 3 in
        ' insert order, and inserts must leave RowId out of the column list.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinAssetComAct]" &
                       "([RowId] [bigint] IDENTITY(1,1) NOT NULL," &
                       "[AssetName] [nvarchar](Max) NULL," &
                       "[Assetcategory] [nvarchar](Max) NULL," &
                       "[UseFullLife][nvarchar](4) Null," &
            " CONSTRAINT [PK_FinAssetComAct] PRIMARY KEY CLUSTERED " &
            "([RowId]Asc )" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ' FillDepListComAct is called immediately after the FinAssetComAct CREATE. It runs on
        ' every call of this method, whether that CREATE made the table now or was rejected
        ' because the table already existed.
        FillDepListComAct()
        ' FinDepComAct uses the same identity-key layout. Dates here are 10-character text, and
        ' UseFullLife is an int, unlike the nvarchar(4) UseFullLife of FinAssetComAct above.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinDepComAct]" &
                               "([RowId] [bigint] IDENTITY(1,1) NOT NULL," &
                               "[AssesseeNo] [bigint] NOT NULL,[FY] [nvarchar](10) NOT NULL,[AssetType] [nvarchar](max) NULL,[AssetName] [nvarchar](max) NULL," &
                               "[PurchaseDate] [nvarchar](10) NULL," &
                               "[OriginalCost] [numeric](18, 0) NULL," &
                               "[WDV] [numeric](18, 0) NULL," &
                               "[AdditionAmount] [numeric](18, 0) NULL," &
                               "[UseFullLife] [int] NULL," &
                               "[SalvageValue] [numeric](18, 0) NULL," &
                               "[DepreciableValue] [numeric](18, 0) NULL," &
                               "[SaleAmount] [numeric](18, 0) NULL," &
                               "[SaleDate] [nvarchar](10) NULL," &
                               "[BalanceDays] [bigint] NULL," &
                               "[DayUsed] [bigint] NULL," &
                               "[DepRate] [numeric](18, 0) NULL," &
                               "[DepAmount] [numeric](18, 0) NULL," &
                               "[NetBlock] [numeric](18, 0) NULL," &
             "CONSTRAINT [PK_FinDepComAct] PRIMARY KEY CLUSTERED " &
            "([RowId]Asc )" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Expenditure and, next, TotDepreciation are both in the FinDepreciationSheet CREATE
        ' definition further down. These ADDs therefore act only on a table that lacks them.
        BriteRexMain.StrSql = "Alter Table FinDepreciationSheet add Expenditure [numeric](18, 0) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' TotDepreciation is added by its own statement, so it does not depend on Expenditure
        ' being added.
        BriteRexMain.StrSql = "Alter Table FinDepreciationSheet add TotDepreciation [numeric](18, 0) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' AmtDeposit is float, which holds approximate binary values. A value like 0.1 is not
        ' stored exactly, unlike the numeric(18,0) columns used for most amounts in this file.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint31e]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[DepositorName] [nvarchar](max) NULL," &
                               "[DepositorAddress] [nvarchar](max) NULL," &
                               "[DepositorPanNo] [nvarchar](10) NULL," &
                               "[AmtDeposit] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This table has the same layout as Form3CDPoint31e above. The Aadhar ADD for it ran
        ' earlier in this method, before the table could exist on a fresh database.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint31d]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[DepositorName] [nvarchar](max) NULL," &
                               "[DepositorAddress] [nvarchar](max) NULL," &
                               "[DepositorPanNo] [nvarchar](10) NULL," &
                               "[AmtDeposit] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the receiver-side table, with LoanDepChqDrftType already part of its definition.
        ' The similar column for Form3CDPoint31a is added by the ALTER just below.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint31bNew]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[ReceiverName] [nvarchar](max) NULL," &
                               "[ReceiverAddress] [nvarchar](max) NULL," &
                               "[ReceiverPanNo] [nvarchar](10) NULL," &
                               "[AmtAccepted] [float] NULL," &
                               "[OsAccPy] [nvarchar](max) NULL," &
                               "[LoanDepChqDrftType] [nvarchar](max) NULL" &
                            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' LoanDepChqDrftType is added to Form3CDPoint31a as text of up to 200 characters.
        BriteRexMain.StrSql = "Alter Table Form3CDPoint31a add LoanDepChqDrftType nvarchar(200) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the repayment-side counterpart on Form3CDPoint31b, with the same width.
        BriteRexMain.StrSql = "Alter Table Form3CDPoint31b add RepaymentChqDraftType nvarchar(200) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Form3CDDetailsOfDeviation13F has no key. AssesseeNo and AY are required, and each row is
        ' one particular with its disclosure text.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDDetailsOfDeviation13F]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Particulars] [nvarchar](500) NULL," &
                               "[Disclosure] [nvarchar](max) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This ADD runs after the CREATE just above. On a fresh database the new table gets SrNo
        ' in the same call, unlike the tables whose ALTERs come before their CREATE.
        BriteRexMain.StrSql = "Alter Table Form3CDDetailsOfDeviation13F add SrNo [bigint] Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Form3CDDetailsOfDeviation is created further down. NetEffect is therefore added on a
        ' call after that table exists, as a float.
        BriteRexMain.StrSql = "alter table Form3CDDetailsOfDeviation add NetEffect float Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Description is added to Form3CDProfitIncluded, whose CREATE further down has only
        ' RelevantSection and Amount.
        BriteRexMain.StrSql = "alter table Form3CDProfitIncluded add Description nvarchar(max) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This converts ProfitRatio from int to text of up to 20 characters; for example 25
        ' becomes '25'. It runs before the Form3CDFirmProfitRatio CREATE further down, which
        ' defines the column as int. The conversion therefore applies on a call after the table
        ' exists.
        BriteRexMain.StrSql = "alter table Form3CDFirmProfitRatio alter column ProfitRatio nvarchar(20) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' ProfitAfterTax is already in the FinPLCompany CREATE definition further down. This ADD
        ' only changes a FinPLCompany made without it.
        BriteRexMain.StrSql = "alter table FinPLCompany add ProfitAfterTax [numeric](18, 0) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ' This ALTER COLUMN gives no NULL or NOT NULL, so nullability follows the session default
        ' rather than being stated here. Widening to nvarchar(max) keeps all stored text.
        BriteRexMain.StrSql = "alter table FinDepreciationSheet alter column Asset nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' These three firm P&L amounts are added in one statement, together or not at all. None of
        ' them is in the FinPLFirm CREATE definition further down.
        BriteRexMain.StrSql = "Alter Table [FinPLFirm] Add [SalaryRenumeration][numeric](18, 0) NULL,[InterestAmountInindia][numeric](18, 0) NULL,[InterestOthersInIndia][numeric](18, 0) NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Form3CDGoodsTraded as created further down already has PurchasePreviousYr and
        ' SalesPreviousYr. This two-column ADD therefore applies only to a table lacking both, and
        ' a trailing space in the text is harmless.
        BriteRexMain.StrSql = "alter table Form3CDGoodsTraded add  PurchasePreviousYr float Null,SalesPreviousYr float Null "
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Several ALTER COLUMN statements are joined into one string and sent as a single batch.
        ' No separator is needed: the text reads "...nvarchar(max)alter table ...", and the parser
        ' ends one statement at the closing parenthesis and starts the next at the keyword.
        ' Widening nvarchar(10) or nvarchar(250) to nvarchar(max) keeps every stored value.
        BriteRexMain.StrSql = "alter table Form3CD40aiDetailsTaxDeductedNotPaid alter column DateOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiDetailsTaxDeductedNotPaid alter column NatureOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiDetailsTaxDeductedNotPaid alter column NameOfPayee nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiDetailsTaxDeductedNotPaid alter column Address1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiDetailsTaxDeductedNotPaid alter column Address2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiDetailsTaxDeductedNotPaid alter column City nvarchar(max)"
        ' The six statements go to the server in one ExecuteNonQuery call. An error reported for
        ' any of them surfaces as a single SqlException for the whole call, which the error
        ' handler discards.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same six-column widening for the 40ai tax-not-deducted table. DateOfPayment
        ' was created as nvarchar(10) and City as nvarchar(250); both become unlimited text.
        BriteRexMain.StrSql = "alter table Form3CD40aiDetailsTaxNotDeducted alter column DateOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiDetailsTaxNotDeducted alter column NatureOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiDetailsTaxNotDeducted alter column NameOfPayee nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiDetailsTaxNotDeducted alter column Address1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiDetailsTaxNotDeducted alter column Address2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiDetailsTaxNotDeducted alter column City nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same six-column widening for the 40aii tax-deducted-not-paid table.
        BriteRexMain.StrSql = "alter table Form3CD40aiiDetailsTaxDeductedNotPaid alter column DateOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiiDetailsTaxDeductedNotPaid alter column NatureOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiiDetailsTaxDeductedNotPaid alter column NameOfPayee nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiiDetailsTaxDeductedNotPaid alter column Address1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiiDetailsTaxDeductedNotPaid alter column Address2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiiDetailsTaxDeductedNotPaid alter column City nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same six-column widening for the 40aii tax-not-deducted table.
        BriteRexMain.StrSql = "alter table Form3CD40aiiDetailsTaxNotDeducted alter column DateOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiiDetailsTaxNotDeducted alter column NatureOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiiDetailsTaxNotDeducted alter column NameOfPayee nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiiDetailsTaxNotDeducted alter column Address1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiiDetailsTaxNotDeducted alter column Address2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CD40aiiDetailsTaxNotDeducted alter column City nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The Form3CDAmountAdmissible CREATE already makes SectionName nvarchar(max). On a table
        ' built by it, this ALTER leaves the type as it is, and it changes only a table that had a
        ' narrower column.
        BriteRexMain.StrSql = "alter table Form3CDAmountAdmissible alter column SectionName nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Nature and Particular are widened in one two-statement batch. A failure in either is
        ' reported for the whole call.
        BriteRexMain.StrSql = "alter table Form3CDAmountDebited alter column Nature nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDAmountDebited alter column Particular nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens five text columns of the 40a inadmissible table. DateOfPayment moves from 10
        ' characters and City from 250 characters to unlimited.
        BriteRexMain.StrSql = "alter table Form3CDAmountInadmissible40a alter column DateOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDAmountInadmissible40a alter column NameOfPayee nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDAmountInadmissible40a alter column Address1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDAmountInadmissible40a alter column Address2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDAmountInadmissible40a alter column City nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens three text columns of the 40b/40ba table in one batch.
        BriteRexMain.StrSql = "alter table Form3CDAmountInadmissible40b40ba alter column Particular nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDAmountInadmissible40b40ba alter column SectionName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDAmountInadmissible40b40ba alter column Computation nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' ClauseSection is already nvarchar(max) in the Form3CDAuditClause CREATE. This step only
        ' changes a table with a narrower column.
        BriteRexMain.StrSql = "alter table Form3CDAuditClause alter column ClauseSection nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' BooksOfAccount is likewise already nvarchar(max) in its CREATE.
        BriteRexMain.StrSql = "alter table Form3CDBooksExamined alter column BooksOfAccount nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' City and State are widened from nvarchar(250) to unlimited, along with BooksMaintained,
        ' in one batch.
        BriteRexMain.StrSql = "alter table Form3CDBooksMaintained alter column BooksMaintained nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDBooksMaintained alter column City nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDBooksMaintained alter column State nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' BooksPrescribed is already defined as nvarchar(max) in its CREATE.
        BriteRexMain.StrSql = "alter table Form3CDBooksPrescribed alter column BooksPrescribed nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The Form3CDByProduct CREATE further down already has Unit as nvarchar(50), so this ADD
        ' is rejected wherever that table exists. In either case the batch right after widens Unit
        ' to nvarchar(max).
        BriteRexMain.StrSql = "alter table Form3CDByProduct Add Unit nvarchar(200) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens ItemName and Unit together. It succeeds whether Unit came from the CREATE
        ' definition at width 50 or from the ADD above at width 200.
        BriteRexMain.StrSql = "alter table Form3CDByProduct alter column ItemName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDByProduct alter column Unit nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens Description of Form3CDCapitalReceipt.
        BriteRexMain.StrSql = "alter table Form3CDCapitalReceipt alter column Description nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens two text columns of the CENVAT table in one batch.
        BriteRexMain.StrSql = "alter table Form3CDCENVATAvailedUtilized alter column CENVAT nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDCENVATAvailedUtilized alter column TreatmentInPL nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This batch widens four columns of Form3CDChangeInFirmProfitRatio. DateOfChange was 10
        ' characters and TypeOfChange was 100.
        BriteRexMain.StrSql = "alter table Form3CDChangeInFirmProfitRatio alter column DateOfChange nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDChangeInFirmProfitRatio alter column PartnerName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDChangeInFirmProfitRatio alter column TypeOfChange nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDChangeInFirmProfitRatio alter column Remarks nvarchar(max)"

        ' The last statement in this batch belongs to a different table,
        ' Form3CDLandBuildingTransfer. It shares this ExecuteNonQuery call only because it was
        ' appended before the command was built. A failure in any of the five statements is
        ' therefore reported for all of them together.
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDLandBuildingTransfer alter column AssessedAmt [nvarchar](100) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens the business, sector, subsector and code columns of the change-in-nature
        ' table in one batch.
        BriteRexMain.StrSql = "alter table Form3CDChangeInNatureofBusiness alter column Business nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDChangeInNatureofBusiness alter column Sector nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDChangeInNatureofBusiness alter column Subsector nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDChangeInNatureofBusiness alter column BusinessCode nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens Description of Form3CDCreditDrawbacks.
        BriteRexMain.StrSql = "alter table Form3CDCreditDrawbacks alter column Description nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens Description of Form3CDDeductionInadmissible14A.
        BriteRexMain.StrSql = "alter table Form3CDDeductionInadmissible14A alter column Description nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' SectionName moves from nvarchar(100) to unlimited, together with Description, in one
        ' batch.
        BriteRexMain.StrSql = "alter table Form3CDDeemedProfit32AC_33AB_33ABA_33AC alter column SectionName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDDeemedProfit32AC_33AB_33ABA_33AC alter column Description nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' DateOfDemandRefund was created as nvarchar(10). Widening it keeps existing values and
        ' lifts the 10-character limit.
        BriteRexMain.StrSql = "alter table Form3CDDemandAndRefund alter column DemadOrRefund nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDDemandAndRefund alter column DateOfDemandRefund nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens both date columns of the Form3CD depreciation additions table from 10
        ' characters.
        BriteRexMain.StrSql = "alter table Form3CDDepreciationAddition alter column DateOfPurchase nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDDepreciationAddition alter column DatePutToUse nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens SaleDate of the Form3CD deduction table from 10 characters.
        BriteRexMain.StrSql = "alter table Form3CDDepreciationDeduction alter column SaleDate nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens the block name and code columns of Form3CDDepreciationMain.
        BriteRexMain.StrSql = "alter table Form3CDDepreciationMain alter column BlockOfAsset nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDDepreciationMain alter column DeprCode nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens the payment date of Form3CDDetailsOf115O from 10 characters.
        BriteRexMain.StrSql = "alter table Form3CDDetailsOf115O alter column DateOfPayment nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens Particulars of Form3CDDetailsOfDeviation.
        BriteRexMain.StrSql = "alter table Form3CDDetailsOfDeviation alter column Particulars nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens three columns of the first 40A(3) table. DateOfPayment leaves its
        ' 10-character limit.
        BriteRexMain.StrSql = "alter table Form3CDDisallowance40A3_A alter column DateOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDDisallowance40A3_A alter column NatureOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDDisallowance40A3_A alter column NameOfPayee nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same three-column widening for the second 40A(3) table.
        BriteRexMain.StrSql = "alter table Form3CDDisallowance40A3_B alter column DateOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDDisallowance40A3_B alter column NatureOfPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDDisallowance40A3_B alter column NameOfPayee nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens the fund name and both date columns of the employee contribution table. The
        ' two dates were 10 characters.
        BriteRexMain.StrSql = "alter table Form3CDEmployeeContributionReceived alter column NatureOfFund nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDEmployeeContributionReceived alter column DueDateForPayment nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDEmployeeContributionReceived alter column ActualDateOfPayment nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens Description of Form3CDEscalationClaims.
        BriteRexMain.StrSql = "alter table Form3CDEscalationClaims alter column Description nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens ItemName and UnitOfMeasure of Form3CDFinishedProducts.
        BriteRexMain.StrSql = "alter table Form3CDFinishedProducts alter column ItemName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDFinishedProducts alter column UnitOfMeasure nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Form3CDFinishProduct is a separate table from Form3CDFinishedProducts above, with a Unit
        ' column instead of UnitOfMeasure. Its two text columns are widened here.
        BriteRexMain.StrSql = "alter table Form3CDFinishProduct alter column ItemName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDFinishProduct alter column Unit nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens PartnerName of Form3CDFirmProfitRatio.
        BriteRexMain.StrSql = "alter table Form3CDFirmProfitRatio alter column PartnerName nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens ItemName and UnitOfMeasure of Form3CDGoodsTraded.
        BriteRexMain.StrSql = "alter table Form3CDGoodsTraded alter column ItemName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDGoodsTraded alter column UnitOfMeasure nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens Type, Particulars and PriorPeriod of the income/expenditure table.
        ' PriorPeriod was 10 characters.
        BriteRexMain.StrSql = "alter table Form3CDIncomeExpenditureToPL alter column Type nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDIncomeExpenditureToPL alter column Particulars nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDIncomeExpenditureToPL alter column PriorPeriod nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' RegistrationNo and StateName were nvarchar(250). They become unlimited along with the
        ' two tax-type columns.
        BriteRexMain.StrSql = "alter table Form3CDIndirectTax alter column TypeOfIndirectTax nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDIndirectTax alter column RegistrationNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDIndirectTax alter column StateName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDIndirectTax alter column OtherIndirectTax nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens Description of Form3CDItemSection28.
        BriteRexMain.StrSql = "alter table Form3CDItemSection28 alter column Description nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' City and State of the land and building table are widened from 250 characters.
        BriteRexMain.StrSql = "alter table Form3CDLandBuildingTransfer alter column City nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDLandBuildingTransfer alter column State nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens Description of the contingent-liability table.
        BriteRexMain.StrSql = "alter table Form3CDLiabilityofContingentNature alter column Description nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Forty-seven ALTER COLUMN statements for Form3CDMain are built up in StrSql and sent as
        ' one batch. Names, city, state and every yes/no combo column move to nvarchar(max); for
        ' example cbo4YesNo leaves its 10-character limit. Columns such as txt21e, which the
        ' CREATE already defines as nvarchar(max), are not in this list.
        BriteRexMain.StrSql = "alter table Form3CDMain alter column FirstName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column MiddleName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column LastName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column City nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column CompanyState nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo4YesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cboStatus nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column txtFormPlace nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cboCAName2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column txtDesignation nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column txtCAFirstName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column txtCAMiddleName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column txtCALastName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column txtCAFirmName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column txtCACity nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cboCAState nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column txtCAMembershipNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column txtFRN nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo9aYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo9bYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo10bYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo11aYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo12YesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cboMethodOfAccounting nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo13cYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo13dYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo14bYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column txtMethodOfValuation nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo21dAYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo21dBYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo27aYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo28YesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo26YesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo29YesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo30YesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo31CYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo32bYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo32cYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo32dYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo32eYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo33YesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo34aYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo34bYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo34cYesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo37YesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo38YesNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDMain alter column cbo39YesNo nvarchar(max)"
        ' The whole Form3CDMain batch runs in this one call. Any error from the server is
        ' swallowed together with the rest of the batch's outcome.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens Particular of the method-of-accounting change table.
        BriteRexMain.StrSql = "alter table Form3CDMethodOfAccountingChange alter column Particular nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Particular in Form3CDMethodofDeviationChange was created as nvarchar(100) and becomes
        ' unlimited here.
        BriteRexMain.StrSql = "alter table Form3CDMethodofDeviationChange alter column Particular nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens the sector, subsector and code columns of Form3CDNatureOfBusiness.
        BriteRexMain.StrSql = "alter table Form3CDNatureOfBusiness alter column Sector nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDNatureOfBusiness alter column Subsector nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDNatureOfBusiness alter column BusinessCode nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens Description of Form3CDOtherItemOfIncome.
        BriteRexMain.StrSql = "alter table Form3CDOtherItemOfIncome alter column Description nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' AmountAssessed is text here, nvarchar(20) in the Form3CDPara25 CREATE, and is widened to
        ' unlimited text, not turned into a number. This sits beside AmountReturned, which stays
        ' numeric(18, 0).
        BriteRexMain.StrSql = "alter table Form3CDPara25 alter column NatureOfLoss nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDPara25 alter column AmountAssessed nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDPara25 alter column Remarks nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDPara25 alter column FormType nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens the name and nature columns of Form3CDPayment.
        BriteRexMain.StrSql = "alter table Form3CDPayment alter column PersonName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDPayment alter column NatureOfPayment nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' CIN moves from nvarchar(50) to unlimited, along with the two name columns of
        ' Form3CDPoint28.
        BriteRexMain.StrSql = "alter table Form3CDPoint28 alter column NameOfPerson nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDPoint28 alter column NameOfCompany nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDPoint28 alter column CIN nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens NameOfPerson of Form3CDPoint29.
        BriteRexMain.StrSql = "alter table Form3CDPoint29 alter column NameOfPerson nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens the name, City and State of Form3CDPoint30. City and State were 250
        ' characters.
        BriteRexMain.StrSql = "alter table Form3CDPoint30 alter column NameOfPerson nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDPoint30 alter column City nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDPoint30 alter column State nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' WhetherSquarUp was 10 characters and WhetherAccepted 250. Both become unlimited,
        ' together with NameOfLender.
        BriteRexMain.StrSql = "alter table Form3CDPoint31a alter column NameOfLender nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDPoint31a alter column WhetherSquarUp nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDPoint31a alter column WhetherAccepted nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' WhetherByCheque leaves its 10-character limit, together with NameOfPayee.
        BriteRexMain.StrSql = "alter table Form3CDPoint31b alter column NameOfPayee nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDPoint31b alter column WhetherByCheque nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' OrdeNoAndDate was nvarchar(100) in Form3CDPoint32a.
        BriteRexMain.StrSql = "alter table Form3CDPoint32a alter column OrdeNoAndDate nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Form3CDPoint33 is the one table here whose AssesseeNo is text. Only SectionName is
        ' widened.
        BriteRexMain.StrSql = "alter table Form3CDPoint33 alter column SectionName nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens two text columns of Form3CDPoint34a in one batch.
        BriteRexMain.StrSql = "alter table Form3CDPoint34a alter column SectionName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDPoint34a alter column NatureOfPayment nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens TypeOfForm of Form3CDPoint34b.
        BriteRexMain.StrSql = "alter table Form3CDPoint34b alter column TypeOfForm nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens the payment date of Form3CDPoint34c from 10 characters.
        BriteRexMain.StrSql = "alter table Form3CDPoint34c alter column DateOfPayment nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens RelevantSection of Form3CDProfitIncluded.
        BriteRexMain.StrSql = "alter table Form3CDProfitIncluded alter column RelevantSection nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' SectionName was nvarchar(100). All four text columns of the section 41 table become
        ' unlimited in one batch.
        BriteRexMain.StrSql = "alter table Form3CDProfitSection41 alter column NameOfParty nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDProfitSection41 alter column SectionName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDProfitSection41 alter column DescriptionOfTransaction nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDProfitSection41 alter column Computation nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens ItemName and Unit of Form3CDRawMaterial.
        BriteRexMain.StrSql = "alter table Form3CDRawMaterial alter column ItemName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDRawMaterial alter column Unit nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Form3CDRawMaterials, a separate table from Form3CDRawMaterial, names its unit column
        ' UnitOfMeasure. Its two text columns are widened here.
        BriteRexMain.StrSql = "alter table Form3CDRawMaterials alter column ItemName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDRawMaterials alter column UnitOfMeasure nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ''''''Start Form3CA''''''''
        BriteRexMain.StrSql = "alter table FormNo3CANew alter column txtCompName nvarchar(max)"
        ' Thirty statements for FormNo3CANew are appended to one string, covering the assessee,
        ' report-period and accountant fields. All go to the server in the single call below, so a
        ' rejected statement anywhere in them is reported for the whole batch.
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtAddress1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtAddress2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtCity nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column cboCompanyState nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column CboIWe nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column CboConductedBy nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column cboMyOurTheir nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column ConductedBy nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column Act nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column ReportDate nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column BeginingFrom nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column EndingOn nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column BalanceSheetAt nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column cboPLIncomeExpenditure1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column cboPLIncomeExpenditure2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column cboCAName2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtCAFirstName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtCAMiddleName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtCALastName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtCADesignation nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtCAFirmName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtMemberShipNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtFRN nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtCAAddress1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtCAAddress2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column txtCACity nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column cboCAState nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column FormPlace nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CANew alter column FormDate nvarchar(max)"
        ' The FormNo3CANew batch runs here in one ExecuteNonQuery call.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ''''''End Form3CA''''''''

        BriteRexMain.StrSql = "alter table FormNo3CAObservation alter column Observation nvarchar(max)"
        ' This widens Observation of the 3CA observation table.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ''''''Start Form3CB''''''''
        BriteRexMain.StrSql = "alter table FormNo3CBNew alter column cboIWe1 nvarchar(max)"
        ' Forty-six FormNo3CBNew columns are widened to nvarchar(max), from the I/We and my/our
        ' choice columns to the accountant details. For example cboIWe1 was 10 characters.
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column mskBSDate nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboPLExpenditure1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtBeginningFrom nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtEndingOn nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCompFirstName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCompMiddleName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCompLastName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCompAddress1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCompAddress2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCompCity nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboCompanyState nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboIWe2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboPLExpenditure2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtHeadOfficeAt nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtBranchNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboIWe3 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtObservation1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboIWe4 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboMyOur1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboMyOur2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboMyOur3 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboMyOur4 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboMyOur5 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboMeUs1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtYearEnd nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboPLExpenditure3 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboProfitLoss nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboDefit nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboMyOur6 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboMyOur7 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboMeUs2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column cboCAName2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCAFirstName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCAMiddleName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCALastName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCAFirmName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCAAddress1 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCAAddress2 nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCACity nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCAState nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCAMemNo nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCAFRN nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtPlace nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column mskDate nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table FormNo3CBNew alter column txtCADesignation nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ''''''End Form3CB''''''''

        BriteRexMain.StrSql = "alter table FormNo3CBObservation alter column Observation nvarchar(max)"
        ' This widens Observation of the 3CB observation table.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens Description of Form3CDSumPaidToEmployees.
        BriteRexMain.StrSql = "alter table Form3CDSumPaidToEmployees alter column Description nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' CostOfAcq stays text while being widened. DateOfAcquisition leaves its 10-character
        ' limit.
        BriteRexMain.StrSql = "alter table Form3CDStockInTrade alter column CapitalAsset nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDStockInTrade alter column DateOfAcquisition nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDStockInTrade alter column CostOfAcq nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing


        ' This widens Clause, SectionName and NatureOfLibility of Form3CDSection43B in one batch.
        BriteRexMain.StrSql = "alter table Form3CDSection43B alter column Clause nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDSection43B alter column SectionName nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDSection43B alter column NatureOfLibility nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This widens the three text columns of the related-party table in one batch.
        BriteRexMain.StrSql = "alter table Form3CDRelatedPartyTransaction alter column NameOfRelatedParty nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDRelatedPartyTransaction alter column Relation nvarchar(max)"
        BriteRexMain.StrSql = BriteRexMain.StrSql & "alter table Form3CDRelatedPartyTransaction alter column NatureOfTransaction nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' FinLHSAccountParticulars and FinRHSAccountParticulars are created here and again by
        ' identical statements further down. Whichever attempt comes first on a database without
        ' them creates the table, and the later one is rejected as already existing.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinLHSAccountParticulars](AccountGroupID bigint Null ,[AccountParticulars] [nvarchar](Max) NULL)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the right-hand counterpart, with the same two columns and no key.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinRHSAccountParticulars](AccountGroupID bigint NULL,[AccountParticulars] [nvarchar](Max) NULL)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This runs before the FinDepreciationSheet CREATE further down, whose column list
        ' includes Asset. The ADD therefore matters only for a FinDepreciationSheet that already
        ' exists without Asset.
        BriteRexMain.StrSql = "Alter Table [FinDepreciationSheet] Add [Asset][nvarchar](Max) NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing


        ' No NULL or NOT NULL is given, so nullability follows the session default.
        BriteRexMain.StrSql = "alter table Form3CDPoint34b Add [ListDetailsTransactions] nvarchar(max)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ' These two changes move the ratio columns from the int of the
        ' Form3CDChangeInFirmProfitRatio CREATE to numeric(18,2), so 33.33 keeps its two decimals.
        ' They run before that CREATE, so on a database without the table they take effect on the
        ' following call.
        BriteRexMain.StrSql = "Alter Table [Form3CDChangeInFirmProfitRatio] alter Column [OldProfitRatio] numeric(18,2)NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' NewProfitRatio gets the same two-decimal type by a separate statement. A failure on one
        ' column does not stop the other.
        BriteRexMain.StrSql = "Alter Table [Form3CDChangeInFirmProfitRatio] alter Column [NewProfitRatio] numeric(18,2)NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ' TablePrint holds one Description and ten generic text columns per row, keyed by assessee
        ' and assessment year. No key is declared, so the database does not limit how many rows
        ' one assessee and year may have.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[TablePrint]" &
                       "([AssesseeNo] [bigint] NOT NULL," &
                       "[AY] [nvarchar](10) NOT NULL," &
                       "[Description] [nvarchar](max) NULL," &
                       "[Col1] [nvarchar](max) NULL," &
                       "[Col2] [nvarchar](max) NULL," &
                       "[Col3] [nvarchar](max) NULL," &
                       "[Col4] [nvarchar](max) NULL," &
                       "[Col5] [nvarchar](max) NULL," &
                       "[Col6] [nvarchar](max) NULL," &
                       "[Col7] [nvarchar](max) NULL," &
                       "[Col8] [nvarchar](max) NULL," &
                       "[Col9] [nvarchar](max) NULL," &
                       "[Col10] [nvarchar](max) NULL" &
        ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' ColName and RowName are ints, and AccountFormula is unlimited text. There is no key, so
        ' duplicate cells for the same assessee and year are allowed by the database.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinAccountSheetFormula]" &
                        "([AssesseeNo] [bigint] NOT NULL," &
                        "[FY] [nvarchar](50) NOT NULL," &
                        "[AccountID] [nvarchar](max) NULL," &
                        "[ColName] [int] NULL," &
                        "[RowName] [int] NULL," &
                        "[AccountFormula] [nvarchar](max) NULL" &
                        ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The table name starts with a digit, so it must be written in brackets, as here, wherever
        ' it is used in SQL. Clause is limited to 100 characters.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[3CDDefaultValueOnPrint]" &
                        "([Clause] [nvarchar](100) NULL," &
                        "DefaultValue [nvarchar](Max) NULL" &
                        ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Amounts in FinAccountSheet are stored as text of up to 20 characters, not as numbers.
        ' Arithmetic on them needs conversion when read. LTo and RBy start at 10 characters and
        ' are widened by the ALTERs right below.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinAccountSheet]" &
                                "([AssesseeNo] [bigint] NULL," &
                        "[FY] [nvarchar](10) NULL," &
                        "AccountID [nvarchar](200) NULL," &
                        "LTo [nvarchar](10) NULL," &
                        "ToTag [nvarchar](10) NULL," &
                        "LParticulars [nvarchar](Max) NULL," &
                        "LPTag [nvarchar](10) NULL," &
                        "LAmt1 [nvarchar](20) NULL," &
                        "LAmt1Tag [nvarchar](10) NULL," &
                        "LAmt2 [nvarchar](20) NULL," &
                        "LAmt2Tag [nvarchar](10) NULL," &
                        "RBy [nvarchar](10) NULL," &
                        "ByTag [nvarchar](10) NULL," &
                        "RParticulars [nvarchar](Max) NULL," &
                        "RPTag [nvarchar](10) NULL," &
                        "RAmt1 [nvarchar](20) NULL," &
                        "RAmt1Tag [nvarchar](10) NULL," &
                        "RAmt2 [nvarchar](20) NULL," &
                        "RAmt2Tag [nvarchar](20) NULL" &
                        ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This runs after the FinAccountSheet CREATE above, so on a fresh database LTo becomes
        ' nvarchar(MAX) in the same call that created it.
        BriteRexMain.StrSql = "alter table [FinAccountSheet] alter column [LTo] nvarchar(MAX) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ' This widens RBy the same way, in its own statement.
        BriteRexMain.StrSql = "alter table [FinAccountSheet] alter column [RBy] nvarchar(MAX) Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' SrNo is added after the CREATE, so a newly made FinAccountSheet gets it in this same
        ' call. On an existing table with SrNo it is rejected as a duplicate.
        BriteRexMain.StrSql = "alter table FinAccountSheet add SrNo int Null"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' FinAmountDetails requires AssesseeNo but allows a NULL FY. Amount keeps no decimals.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinAmountDetails]" &
                       "([AssesseeNo] [bigint] NOT NULL," &
                       "[FY] [nvarchar](10) NULL," &
                       "[Header] [nvarchar](max) NULL," &
                       "[BusinessName] [nvarchar](max) NULL," &
                       "[AccountType] [nvarchar](max) NULL," &
                       "[Discription] [nvarchar](max) NULL," &
                       "[Amount] [numeric](18, 0) NULL" &
        ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' ID is an IDENTITY(1,1) clustered key. The WITH options listed spell out the server's
        ' defaults for a primary key index. The trailing semicolon ends the statement inside the
        ' batch.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinAccountNames]" &
                       "([ID] [int] IDENTITY(1,1) NOT NULL," &
                       "[AccountName] [nvarchar](50) NULL," &
                       "[AccountGroupID] [nvarchar](Max) NULL," &
         "CONSTRAINT [PK_FinAccountNames] PRIMARY KEY CLUSTERED" &
             "([ID] ASC)" &
             "WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON));"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Rates in FinAssetNames are stored as text, both DepreciationRate and DepRate2018. The
        ' numeric values in the seeding INSERTs at the end of this method are converted to strings
        ' on insert, so 40 is stored as '40'.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinAssetNames]" &
                                        "([ID] [bigint] IDENTITY(1,1) NOT NULL," &
                                        "[AssetNames] [nvarchar](Max) NULL," &
                                        "[AssetBlock] [nvarchar](Max) NULL," &
                                        "[DepreciationRate][nvarchar](Max) NULL," &
                                        "[DepRate2018][nvarchar](Max)," &
                    "CONSTRAINT [PK_FinAssetNames] PRIMARY KEY CLUSTERED" &
                    "([ID] ASC)" &
                    "WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON));"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the second CREATE for FinLHSAccountParticulars, identical to the first. It
        ' succeeds only if the earlier one failed for a reason other than the table existing.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinLHSAccountParticulars](AccountGroupID bigint NULL,[AccountParticulars] [nvarchar](Max) NULL)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the second CREATE for FinRHSAccountParticulars, with the same behaviour as the
        ' left-hand one just above.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinRHSAccountParticulars](AccountGroupID bigint NULL,[AccountParticulars] [nvarchar](Max) NULL)"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Index is a reserved word, so the column is bracketed as [Index]; queries must bracket it
        ' too. AssesseeNo is int here, where most tables in this file use bigint, and DepRate is
        ' real, an approximate type.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinDepreciationSheet]" &
                                    "([AssesseeNo] [int] NULL," &
                                    "[FY] [nvarchar](10) NULL," &
                                    "[Asset] [nvarchar](Max) NULL," &
                                    "[DepRate] [real] NULL," &
                                    "[OpeningBal] [numeric](18, 0) NULL," &
                                    "[AddBef30Sep] [numeric](18, 0) NULL," &
                                    "[AddAft30Sep] [numeric](18, 0) NULL," &
                                    "[Sale] [numeric](18, 0) NULL," &
                                    "[WDV] [numeric](18, 0) NULL," &
                                    "[Depreciation] [numeric](18, 0) NULL," &
                                    "[ClosingBal] [numeric](18, 0) NULL," &
                                    "[Index] [tinyint] NULL," &
                                    "[BlockOfAsset] [nvarchar](Max) NULL," &
                                    "[SaleBef30Sep] [numeric](18, 0) NULL," &
                                    "[SaleAft30Sep] [numeric](18, 0) NULL," &
                                    "[WDVOn30Sep] [numeric](18, 0) NULL," &
                                    "[WDVOn31Mar] [numeric](18, 0) NULL," &
                                    "[DeprOn30Sep] [numeric](18, 0) NULL," &
                                    "[DeprOn31Mar] [numeric](18, 0) NULL," &
                                    "[DeprOnBefore30Sep] [numeric](18, 0) NULL," &
                                    "[DeprOnAfter30Sep] [numeric](18, 0) NULL," &
                                    "[BlockExistsFlag] [varchar](10) NULL," &
                                    "[CapitalGainOrLoss] [numeric](18, 0) NULL," &
                                    "[Sheet] [nvarchar](MAX) NULL," &
                                    "[TotDepreciation] [numeric](18, 0) Null," &
                                    "[Expenditure] [numeric](18, 0) Null," &
                                    "[DepDisallow] [numeric](18, 0) Null," &
                                    "[NetDepreciation] [numeric](18, 0) Null);"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' FinPLIndOrHUF requires AssesseeNo, while FY and every amount may be NULL. The amounts
        ' are numeric(18, 0), so any fraction is rounded on store. Its GST columns are not in this
        ' list; the ALTER further down adds them in the same call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinPLIndOrHUF]" &
                "([AssesseeNo] [bigint] NOT NULL," &
                "[FY] nvarchar(20) NULL," &
                "[BusinessName] nvarchar(Max) NULL," &
                "[Salesofgoods] [numeric](18, 0) NULL," &
                "[Salesofservices] [numeric](18, 0) NULL," &
                "[Otheroperating] [numeric](18, 0) NULL," &
                "[UnionExciseDuties] [numeric](18, 0) NULL," &
                "[ServiceTax] [numeric](18, 0) NULL," &
                "[VAT] [numeric](18, 0) NULL," &
                "[AnyOtherDuty] [numeric](18, 0) NULL," &
                "[Rent] [numeric](18, 0) NULL," &
                "[CommissionOthIncome] [numeric](18, 0) NULL," &
                "[Dividend] [numeric](18, 0) NULL," &
                "[Interest] [numeric](18, 0) NULL," &
                "[ProfitOnSaleOfFixedAsset] [numeric](18, 0) NULL," &
                "[ProfitOnSaleOnInvest] [numeric](18, 0) NULL," &
                "[ProfitOnSaleOfOtherInvestment] [numeric](18, 0) NULL," &
                "[ProfitOnCurrencyFluctuation] [numeric](18, 0) NULL," &
                "[AgricultureIncome] [numeric](18, 0) NULL," &
                "[AnyOtherIncome] [numeric](18, 0) NULL," &
                "[ClosingStockRawMaterial] [numeric](18, 0) NULL," &
                "[ClosingStockWork] [numeric](18, 0) NULL," &
                "[ClosingStockFinished] [numeric](18, 0) NULL," &
                "[OpeningStockRawMaterial] [numeric](18, 0) NULL," &
                "[OpeningStockWork] [numeric](18, 0) NULL," &
                "[OpeningStockFinished] [numeric](18, 0) NULL," &
                "[Purchases] [numeric](18, 0) NULL," &
                "[CustomDuty] [numeric](18, 0) NULL," &
                "[CounterVailingDuty] [numeric](18, 0) NULL," &
                "[SpecialAdditionalDuty] [numeric](18, 0) NULL," &
                "[UnionExciseDutyOnPurchase] [numeric](18, 0) NULL," &
                "[ServiceTaxOnPurchase] [numeric](18, 0) NULL," &
                "[VATOnPurchase] [numeric](18, 0) NULL," &
                "[AnyOtherTaxPaid] [numeric](18, 0) NULL," &
                "[Freight] [numeric](18, 0) NULL," &
                "[Consumption] [numeric](18, 0) NULL," &
                "[PowerAndFuel] [numeric](18, 0) NULL," &
                "[Rents] [numeric](18, 0) NULL," &
                "[RepairsToBuilding] [numeric](18, 0) NULL," &
                "[RepairsToMachinery] [numeric](18, 0) NULL," &
                "[SalaryAndWages] [numeric](18, 0) NULL," &
                "[Bonus] [numeric](18, 0) NULL," &
                "[Reimbursement] [numeric](18, 0) NULL," &
                "[LeaveEncashment] [numeric](18, 0) NULL," &
                "[LeaveTravelBenefit] [numeric](18, 0) NULL," &
                "[ContributionToSuperAnnuation] [numeric](18, 0) NULL," &
                "[ContributionToRecgPF] [numeric](18, 0) NULL," &
                "[ContributionToGradutyFund] [numeric](18, 0) NULL," &
                "[ContributionToOtherFund] [numeric](18, 0) NULL," &
                "[AnyOtherBenefit] [numeric](18, 0) NULL," &
                "[FBTPaid] [numeric](18, 0) NULL," &
                "[CompenstionYesNo] nvarchar(50) NULL," &
                "[AmountIfYes] [numeric](18, 0) NULL," &
                "[MedicalInsurance] [numeric](18, 0) NULL," &
                "[LIP] [numeric](18, 0) NULL," &
                "[KeyMansInsurance] [numeric](18, 0) NULL," &
                "[OtherInsurance] [numeric](18, 0) NULL," &
                "[WorkExpences] [numeric](18, 0) NULL," &
                "[Entertainment] [numeric](18, 0) NULL," &
                "[Hospitality] [numeric](18, 0) NULL," &
                "[Conference] [numeric](18, 0) NULL," &
                "[SalesAndPromotion] [numeric](18, 0) NULL," &
                "[Advertisement] [numeric](18, 0) NULL," &
                "[CommissionPaid] [numeric](18, 0) NULL," &
                "[CommissionOthers] [numeric](18, 0) NULL," &
                "[RoyaltyPaid] [numeric](18, 0) NULL," &
                "[RoyaltyWork] [numeric](18, 0) NULL," &
                "[ProfesionalPaid] [numeric](18, 0) NULL," &
                "[ProfesionalWork] [numeric](18, 0) NULL," &
                "[HotelBoarding] [numeric](18, 0) NULL," &
                "[TravelingExpences] [numeric](18, 0) NULL," &
                "[Foreignexpenses] [numeric](18, 0) NULL," &
                "[ConveyanceExpences] [numeric](18, 0) NULL," &
                "[TelephoneExpences] [numeric](18, 0) NULL," &
                "[GuestHouseExpences] [numeric](18, 0) NULL," &
                "[ClubExpences] [numeric](18, 0) NULL," &
                "[FestivalCelebrationExpences] [numeric](18, 0) NULL," &
                "[ScholarShip] [numeric](18, 0) NULL," &
                "[Gift] [numeric](18, 0) NULL," &
                "[Donation] [numeric](18, 0) NULL," &
                "[UnionExciseDutyTaxPaid] [numeric](18, 0) NULL," &
                "[ServiceTaxPaid] [numeric](18, 0) NULL," &
                "[VATPaid] [numeric](18, 0) NULL," &
                "[CessPaid] [numeric](18, 0) NULL," &
                "[AnyOtherRatePaid] [numeric](18, 0) NULL," &
                "[AuditFee] [numeric](18, 0) NULL," &
                "[OtherExpences] [numeric](18, 0) NULL," &
                "[BadDebts] [numeric](18, 0) NULL," &
                "[BaddebtsOthersmorethanRsonelakh] [numeric](18, 0) NULL," &
                "[BaddebtsOtherslessthanRsonelakh] [numeric](18, 0) NULL," &
                "[ProvisionForBadDebts] [numeric](18, 0) NULL," &
                "[OtherProvision] [numeric](18, 0) NULL," &
                "[InterestAmount] [numeric](18, 0) NULL," &
                "[InterestOthers] [numeric](18, 0) NULL," &
                "[DepreciationAmount] [numeric](18, 0) NULL," &
                "[ProvisionForCurrentTax] [numeric](18, 0) NULL," &
                "[ProvisionForFBT] [numeric](18, 0) NULL," &
                "[ProfitForDeferredTax] [numeric](18, 0) NULL," &
                "[BalanceBFFromPreviousYear] [numeric](18, 0) NULL," &
                "[TransferToReserveSurplus] [numeric](18, 0) NULL," &
                "[GrossReceipts] [numeric](18, 0) NULL," &
                "[GrossProfit] [numeric](18, 0) NULL," &
                "[ExpencesPY] [numeric](18, 0) NULL," &
                "[NetProfitPY] [numeric](18, 0) NULL," &
                "[GrossProfession] [numeric](18, 0) NULL," &
                "[GrossReceiptsProfession] [numeric](18, 0) NULL," &
                "[GrossProfitProfession] [numeric](18, 0) NULL," &
                "[ExpencesPYProfession] [numeric](18, 0) NULL," &
                "[NetProfitPYProfession] [numeric](18, 0) NULL);"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Both AssesseeNo and FY may be NULL in FinBSIndOrHUF. Neither AdvOther nor AdvITAct is
        ' defined here; those come from the two-pass steps near the top of the method on a later
        ' call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinBSIndOrHUF]" &
                "([AssesseeNo] [bigint] NULL," &
                "[FY] [nvarchar](50) NULL," &
                "[BusinessName] [nvarchar](max) NULL," &
                "[PropritorCapital] [numeric](18, 0) NULL," &
                "[RevaluationReserve] [numeric](18, 0) NULL," &
                "[CapitalReserve] [numeric](18, 0) NULL," &
                "[StatutaryReserve] [numeric](18, 0) NULL," &
                "[AnyOtherReserve] [numeric](18, 0) NULL," &
                "[ForeginCurrencyLoan] [numeric](18, 0) NULL," &
                "[SecLoanFromBank] [numeric](18, 0) NULL," &
                "[SecLoanFromOther] [numeric](18, 0) NULL," &
                "[UnSecLoanFromBank] [numeric](18, 0) NULL," &
                "[UnSecLoanFromOther] [numeric](18, 0) NULL," &
                "[DeferredtaxLiability] [numeric](18, 0) NULL," &
                "[GrossBlock] [numeric](18, 0) NULL," &
                "[Depriciation] [numeric](18, 0) NULL," &
                "[CapitalWorkInProgress] [numeric](18, 0) NULL," &
                "[QuotedGovtOthSecurities] [numeric](18, 0) NULL," &
                "[UnquotedGovtOthSecurities] [numeric](18, 0) NULL," &
                "[EquityShare] [numeric](18, 0) NULL," &
                "[PreferenceShare] [numeric](18, 0) NULL," &
                "[Debenture] [numeric](18, 0) NULL," &
                "[PackagingMaterial] [numeric](18, 0) NULL," &
                "[RawMaterial] [numeric](18, 0) NULL," &
                "[StockInProcess] [numeric](18, 0) NULL," &
                "[FinishedGood] [numeric](18, 0) NULL," &
                "[SundryDebtors] [numeric](18, 0) NULL," &
                "[CashInHand] [numeric](18, 0) NULL," &
                "[BalanceWithBank] [numeric](18, 0) NULL," &
                "[OtherCurrentAsset] [numeric](18, 0) NULL," &
                "[AdvanceRecoverable] [numeric](18, 0) NULL," &
                "[Deposits] [numeric](18, 0) NULL," &
                "[BalanceWithTaxAuthorities] [numeric](18, 0) NULL," &
                "[SundryCreditors] [numeric](18, 0) NULL," &
                "[LiabilityForLeasedAsset] [numeric](18, 0) NULL," &
                "[InterestAccured] [numeric](18, 0) NULL," &
                "[InterestAccuredDueOnLoan] [numeric](18, 0) NULL," &
                "[ProvisionForIT] [numeric](18, 0) NULL," &
                "[ProvisionForFBT] [numeric](18, 0) NULL," &
                "[ProvisionForWT] [numeric](18, 0) NULL," &
                "[ProvisionForLeaveEncashment] [numeric](18, 0) NULL," &
                "[OtherProvision] [numeric](18, 0) NULL," &
                "[MiscExpend] [numeric](18, 0) NULL," &
                "[DeferredTaxAsset] [numeric](18, 0) NULL," &
                "[PLAccount] [numeric](18, 0) NULL," &
                "[AmtTotalSundryDebtors] [numeric](18, 0) NULL," &
                "[AmtTotalSundryCreaditors] [numeric](18, 0) NULL," &
                "[AmtTotalStockInTrade] [numeric](18, 0) NULL," &
                "[AmtCashBalance] [numeric](18, 0) NULL);"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Some column definitions in this string are prefixed with vbTab. A tab is whitespace to
        ' the SQL parser, so it has no effect on the table. CGST, SGST, IGST and UGST are defined
        ' here, which bears on the FinPLFirm GST ALTER further down.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinPLFirm]" &
                "([AssesseeNo] [bigint] NOT NULL," &
                "[FY] [nvarchar](50) NOT NULL," &
                "[BusinessName] [nvarchar](max) NULL," &
                "[SaleOfGoods] [numeric](18, 0) NULL," &
                "[SaleOfService] [numeric](18, 0) NULL," &
                "[OtherOperatingRevenue] [numeric](18, 0) NULL," &
                "[UnionExciseDuty] [numeric](18, 0) NULL," &
                "[ServiceTax] [numeric](18, 0) NULL," &
                "[VATSalesTax] [numeric](18, 0) NULL," &
                "[AnyOtherTax] [numeric](18, 0) NULL," &
                "[RentOI] [numeric](18, 0) NULL," &
                "[CommissionOI] [numeric](18, 0) NULL," &
                "[DividendOI] [numeric](18, 0) NULL," &
                "[InterestOI] [numeric](18, 0) NULL," &
                "[ProfitOnFixdAssetOI] [numeric](18, 0) NULL," &
                "[ProfitOnSaleOfInvestmentOI] [numeric](18, 0) NULL," &
                "[ProfitOnSaleOfOtherInvestmentOI] [numeric](18, 0) NULL," &
                "[ProfitOnCurrFluctationOI] [numeric](18, 0) NULL," &
                "[ProfitOnAgriIncome] [numeric](18, 0) NULL," &
                "[ProfitOnAnyOtherIncome] [numeric](18, 0) NULL," &
                "[RawMaterialCS] [numeric](18, 0) NULL," &
                "[WorkInProgressCS] [numeric](18, 0) NULL," &
                "[FinishedGoodsCS] [numeric](18, 0) NULL," &
                "[RawMaterialOS] [numeric](18, 0) NULL," &
                "[WorkInProgressOS] [numeric](18, 0) NULL," &
                "[FinishedGoodsOS] [numeric](18, 0) NULL," &
                "[Purchases] [numeric](18, 0) NULL," &
                "[CustomDuty] [numeric](18, 0) NULL," &
                "[CounterVailingDuty] [numeric](18, 0) NULL," &
                "[SplAdditionalDuty] [numeric](18, 0) NULL," &
                "[UnionExciseDutyDT] [numeric](18, 0) NULL," &
                "[ServiceTaxDT] [numeric](18, 0) NULL," &
                "[VatSalesTaxDT] [numeric](18, 0) NULL," &
                "[AnyOtherTaxDT] [numeric](18, 0) NULL," &
                "[Freight] [numeric](18, 0) NULL," &
                vbTab & "[ConsumptionToStores] [numeric](18, 0) NULL," &
                "[PowerAndFuels] [numeric](18, 0) NULL," &
                "[Rent] [numeric](18, 0) NULL," &
                "[RepairToBuilding] [numeric](18, 0) NULL," &
                "[RepairToMachinery] [numeric](18, 0) NULL," &
                "[SalariesAndWages] [numeric](18, 0) NULL," &
                "[Bonus] [numeric](18, 0) NULL," &
                "[ReimbursementOfMedicalExpense] [numeric](18, 0) NULL," &
                "[LeaveEncashment] [numeric](18, 0) NULL," &
                "[LeaveTravelBenefit] [numeric](18, 0) NULL," &
                "[ContSupernnuationFund] [numeric](18, 0) NULL," &
                "[ContProvidentFund] [numeric](18, 0) NULL," &
                "[ContGratuityFund] [numeric](18, 0) NULL," &
                "[ContOtherFund] [numeric](18, 0) NULL," &
                "[AnyOtherBenefitToEmp] [numeric](18, 0) NULL," &
                "[WhetherCompesionatAmtPaid] [numeric](18, 0) NULL," &
                "[MedicalInsurance] [numeric](18, 0) NULL," &
                "[LifeInsurance] [numeric](18, 0) NULL," &
                "[KeymanInsurance] [numeric](18, 0) NULL," &
                "[OtherInsurance] [numeric](18, 0) NULL," &
                "[WorkMenStaffExpense] [numeric](18, 0) NULL," &
                "[Entertainment] [numeric](18, 0) NULL," &
                "[Hospitality] [numeric](18, 0) NULL," &
                "[Conference] [numeric](18, 0) NULL," &
                "[SalesPromotion] [numeric](18, 0) NULL," &
                "[Advertisement] [numeric](18, 0) NULL," &
                "[CommissionForeignComp] [numeric](18, 0) NULL," &
                "[CommissionOther] [numeric](18, 0) NULL," &
                "[RoyaltyForeignComp] [numeric](18, 0) NULL," &
                "[RoyaltyOther] [numeric](18, 0) NULL," &
                "[ConsultForeignComp] [numeric](18, 0) NULL," &
                "[ConsultOther] [numeric](18, 0) NULL," &
                "[HotelLodging] [numeric](18, 0) NULL," &
                "[TravellingExpense] [numeric](18, 0) NULL," &
                "[ForeignTravellingExpense] [numeric](18, 0) NULL," &
                "[ConveyanceExpense] [numeric](18, 0) NULL," &
                "[TelephoneExpense] [numeric](18, 0) NULL," &
                "[GuestHouseExpense] [numeric](18, 0) NULL," &
                "[ClubExpense] [numeric](18, 0) NULL," &
                "[FestivalExpense] [numeric](18, 0) NULL," &
                "[Scholarship] [numeric](18, 0) NULL," &
                "[Gift] [numeric](18, 0) NULL," &
                "[Donation] [numeric](18, 0) NULL," &
                "[UnionExciseDutyGT] [numeric](18, 0) NULL," &
                "[ServiceTaxGT] [numeric](18, 0) NULL," &
                "[VatSalesGT] [numeric](18, 0) NULL," &
                "[CessGT] [numeric](18, 0) NULL," &
                "[AnyOtherCessGT] [numeric](18, 0) NULL," &
                vbTab & "[AuditFee] [numeric](18, 0) NULL," &
                "[OtherExpenses] [numeric](18, 0) NULL," &
                "[BadDebts] [numeric](18, 0) NULL," &
                "[BadDebtOneLakhMore] [numeric](18, 0) NULL," &
                "[BadDebtOneLakhLess] [numeric](18, 0) NULL," &
                "[ProvisoForDoubtfulDebt] [numeric](18, 0) NULL," &
                "[OtherProvision] [numeric](18, 0) NULL," &
                "[InterestForeignComp] [numeric](18, 0) NULL," &
                "[InterstOthers] [numeric](18, 0) NULL," &
                "[Depreciation] [numeric](18, 0) NULL," &
                "[CurrentTaxProvision] [numeric](18, 0) NULL," &
                vbTab & "[DeferredTaxProvision] [numeric](18, 0) NULL," &
                "[BFLossesFrmPreviousYr] [numeric](18, 0) NULL," &
                "[ReservedAndSurplus] [numeric](18, 0) NULL," &
                "[GrossReceipt] [numeric](18, 0) NULL," &
                "[GrossProfit] [numeric](18, 0) NULL," &
                "[GrossExpenses] [numeric](18, 0) NULL," &
                "[NetProfit] [numeric](18, 0) NULL," &
                "[CGST] [numeric](18, 0) NULL," &
                "[SGST] [numeric](18, 0) NULL," &
                "[IGST] [numeric](18, 0) NULL," &
                "[UGST] [numeric](18, 0) NULL);"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' FinBSFirm follows the same pattern: a required AssesseeNo, and optional FY and amounts
        ' of type numeric(18, 0). The tab prefixes on a few definitions are whitespace.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinBSFirm]" &
                "([AssesseeNo] [bigint] NOT NULL," &
                "[FY] [nvarchar](50) NULL," &
                "[BusinessName] [nvarchar](max) NULL," &
                "[PartenerCapital] [numeric](18, 0) NULL," &
                "[RevaluationReserve] [numeric](18, 0) NULL," &
                vbTab & "[CapitalReserve] [numeric](18, 0) NULL," &
                vbTab & "[StatutoryReserve] [numeric](18, 0) NULL," &
                "[AnyOtherReserve] [numeric](18, 0) NULL," &
                "[CreditBalPLAccount] [numeric](18, 0) NULL," &
                "[SecForeignCurrencyLoan] [numeric](18, 0) NULL," &
                "[SecBankLoan] [numeric](18, 0) NULL," &
                "[SecOthLoan] [numeric](18, 0) NULL," &
                "[UnSecForeignCurrencyLoan] [numeric](18, 0) NULL," &
                "[UnSecBankLoan] [numeric](18, 0) NULL," &
                "[UnSecFrmPersonSpecUS40A2b] [numeric](18, 0) NULL," &
                "[UnSecOthLoan] [numeric](18, 0) NULL," &
                "[DeferredTaxLiability] [numeric](18, 0) NULL," &
                "[AdvFrmPersonSpecUS40A2b] [numeric](18, 0) NULL," &
                "[AdvFrmOther] [numeric](18, 0) NULL," &
                "[FAGrossBlock] [numeric](18, 0) NULL," &
                "[FADepreciation] [numeric](18, 0) NULL," &
                vbTab & "[FACapWorkInProgress] [numeric](18, 0) NULL," &
                "[LTInvestInProperty] [numeric](18, 0) NULL," &
                "[LTListedEquity] [numeric](18, 0) NULL," &
                "[LTUnlistedEquity] [numeric](18, 0) NULL," &
                "[LTPreferenceShares] [numeric](18, 0) NULL," &
                "[LTGovtSecurities] [numeric](18, 0) NULL," &
                "[LTDebuntureBonds] [numeric](18, 0) NULL," &
                "[LTMutualFund] [numeric](18, 0) NULL," &
                "[LTOther] [numeric](18, 0) NULL," &
                "[STListedEquity] [numeric](18, 0) NULL," &
                "[STUnlistedEquity] [numeric](18, 0) NULL," &
                "[STPreferenceShares] [numeric](18, 0) NULL," &
                "[STGovtSecurities] [numeric](18, 0) NULL," &
                "[STDebuntureBonds] [numeric](18, 0) NULL," &
                "[STMutualFunds] [numeric](18, 0) NULL," &
                "[STOthers] [numeric](18, 0) NULL," &
                "[CARawMaterial] [numeric](18, 0) NULL," &
                "[CAWorkInProgress] [numeric](18, 0) NULL," &
                "[CAFinishedGoods] [numeric](18, 0) NULL," &
                "[CAStockInTrade] [numeric](18, 0) NULL," &
                "[CAStoreConsumable] [numeric](18, 0) NULL," &
                "[CALooseTools] [numeric](18, 0) NULL," &
                "[CAOthers] [numeric](18, 0) NULL," &
                "[CASDOutstandingMoreThanYr] [numeric](18, 0) NULL," &
                "[CASDOthers] [numeric](18, 0) NULL," &
                "[CABalanceWithBank] [numeric](18, 0) NULL," &
                "[CACashInHand] [numeric](18, 0) NULL," &
                "[CACBBOthers] [numeric](18, 0) NULL," &
                "[CAOthCurAssets] [numeric](18, 0) NULL," &
                "[CAAdvanceRecoverable] [numeric](18, 0) NULL," &
                "[CADeposits] [numeric](18, 0) NULL," &
                "[CABalWithRevenueAuth] [numeric](18, 0) NULL," &
                "[CAForBussPurpose] [numeric](18, 0) NULL," &
                "[CANotForBussPurpose] [numeric](18, 0) NULL," &
                "[CAOutstandingMoreThanYr] [numeric](18, 0) NULL," &
                "[CACurrentLiabilityOthers] [numeric](18, 0) NULL," &
                "[CALeasedLiabilityAssets] [numeric](18, 0) NULL," &
                "[CAInterestAccured] [numeric](18, 0) NULL," &
                "[CAIntrAccuredNotDueLoan] [numeric](18, 0) NULL," &
                "[CAIncomeRcvdInAdvance] [numeric](18, 0) NULL," &
                "[CAOTHERPayable] [numeric](18, 0) NULL," &
                "[CAIncomeTaxProvision] [numeric](18, 0) NULL," &
                "[CAWealthTaxProvision] [numeric](18, 0) NULL," &
                "[CALeaveEncashmentProvision] [numeric](18, 0) NULL," &
                "[CAOtherProvision] [numeric](18, 0) NULL," &
                "[MiscExpendNotWrittenOFF] [numeric](18, 0) NULL," &
                "[DeferredTaxAssets] [numeric](18, 0) NULL," &
                "[ProfitLossAccount] [numeric](18, 0) NULL," &
                "[TotalSundryDebtor] [numeric](18, 0) NULL," &
                "[TotalSundryCreditor] [numeric](18, 0) NULL," &
                "[TotalStockInTrade] [numeric](18, 0) NULL," &
                "[TotalCashBalance] [numeric](18, 0) NULL);"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' FinPLCompany defines ProfitAfterTax and the four GST columns directly. ALTERs elsewhere
        ' in this method that add those same names therefore conflict with a table created here.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinPLCompany]" &
                "([AssesseeNo] [bigint] NOT NULL," &
                "[FY] [nvarchar](50) NOT NULL," &
                "[BusinessName] [nvarchar](max) NULL," &
                "[GrossReceiptSales] [numeric](18, 0) NULL," &
                "[GrossReceiptService] [numeric](18, 0) NULL," &
                "[GrossReceiptRevenue] [numeric](18, 0) NULL," &
                "[GrossReceiptInterest] [numeric](18, 0) NULL," &
                "[GrossReceiptFinancial] [numeric](18, 0) NULL," &
                "[UnionExciseDuties] [numeric](18, 0) NULL," &
                "[ServiceTax] [numeric](18, 0) NULL," &
                "[VAT] [numeric](18, 0) NULL," &
                "[AnyOtherDuty] [numeric](18, 0) NULL," &
                "[Interest] [numeric](18, 0) NULL," &
                "[Dividend] [numeric](18, 0) NULL," &
                "[ProfitOnSaleOfFixedAsset] [numeric](18, 0) NULL," &
                "[ProfitOnSaleOnInvest] [numeric](18, 0) NULL," &
                "[ProfitOnSaleOfOtherInvestment] [numeric](18, 0) NULL," &
                "[Rent] [numeric](18, 0) NULL," &
                "[CommissionOthIncome] [numeric](18, 0) NULL," &
                "[ProfitOnCurrencyFluctuation] [numeric](18, 0) NULL," &
                "[AgricultureIncome] [numeric](18, 0) NULL," &
                "[AnyOtherIncome] [numeric](18, 0) NULL," &
                "[ClosingStock] [numeric](18, 0) NULL," &
                "[ClosingStockWorkInProgress] [numeric](18, 0) NULL," &
                "[ClosingStockFinishedGood] [numeric](18, 0) NULL," &
                "[OpeningStock] [numeric](18, 0) NULL," &
                "[OpeningStockWorkInProgress] [numeric](18, 0) NULL," &
                "[OpeningStockFinishedGood] [numeric](18, 0) NULL," &
                "[Purchases] [numeric](18, 0) NULL," &
                "[CustomDuty] [numeric](18, 0) NULL," &
                "[CounterVailingDuty] [numeric](18, 0) NULL," &
                "[SpecialAdditionalDuty] [numeric](18, 0) NULL," &
                "[UnionExciseDutyOnPurchase] [numeric](18, 0) NULL," &
                "[ServiceTaxOnPurchase] [numeric](18, 0) NULL," &
                "[VATOnPurchase] [numeric](18, 0) NULL," &
                "[AnyOtherTaxPaid] [numeric](18, 0) NULL," &
                "[Freight] [numeric](18, 0) NULL," &
                "[Consumption] [numeric](18, 0) NULL," &
                "[PowerAndFuel] [numeric](18, 0) NULL," &
                "[Rents] [numeric](18, 0) NULL," &
                "[RepairsToBuilding] [numeric](18, 0) NULL," &
                "[RepairsToMachinery] [numeric](18, 0) NULL," &
                "[SalaryAndWages] [numeric](18, 0) NULL," &
                "[Bonus] [numeric](18, 0) NULL," &
                "[Reimbursement] [numeric](18, 0) NULL," &
                "[LeaveEncashment] [numeric](18, 0) NULL," &
                "[LeaveTravelBenefit] [numeric](18, 0) NULL," &
                "[ContributionToSuperAnnuation] [numeric](18, 0) NULL," &
                "[ContributionToRecgPF] [numeric](18, 0) NULL," &
                "[ContributionToGradutyFund] [numeric](18, 0) NULL," &
                "[ContributionToOtherFund] [numeric](18, 0) NULL," &
                "[AnyOtherBenefit] [numeric](18, 0) NULL," &
                "[FBTPaid] [numeric](18, 0) NULL," &
                "[MedicalInsurance] [numeric](18, 0) NULL," &
                "[LIP] [numeric](18, 0) NULL," &
                "[KeyMansInsurance] [numeric](18, 0) NULL," &
                "[OtherInsurance] [numeric](18, 0) NULL," &
                "[WorkExpences] [numeric](18, 0) NULL," &
                "[Entertainment] [numeric](18, 0) NULL," &
                "[Hospitality] [numeric](18, 0) NULL," &
                "[Conference] [numeric](18, 0) NULL," &
                "[SalesAndPromotion] [numeric](18, 0) NULL," &
                "[Advertisement] [numeric](18, 0) NULL," &
                "[Commission] [numeric](18, 0) NULL," &
                "[CommissionOthers] [numeric](18, 0) NULL," &
                "[RoyaltyNonResident] [numeric](18, 0) NULL," &
                "[RoyaltyOthers] [numeric](18, 0) NULL," &
                "[ProfessionalNonResident] [numeric](18, 0) NULL," &
                "[ProfessionalOthers] [numeric](18, 0) NULL," &
                "[HotelBoarding] [numeric](18, 0) NULL," &
                "[TravelingExpences] [numeric](18, 0) NULL," &
                vbTab & "[TravelingExpencesInclude] [numeric](18, 0) NULL," &
                "[ConveyanceExpences] [numeric](18, 0) NULL," &
                "[TelephoneExpences] [numeric](18, 0) NULL," &
                "[GuestHouseExpences] [numeric](18, 0) NULL," &
                "[ClubExpences] [numeric](18, 0) NULL," &
                "[FestivalCelebrationExpences] [numeric](18, 0) NULL," &
                "[ScholarShip] [numeric](18, 0) NULL," &
                "[Gift] [numeric](18, 0) NULL," &
                "[Donation] [numeric](18, 0) NULL," &
                "[UnionExciseDutyTaxPaid] [numeric](18, 0) NULL," &
                "[ServiceTaxPaid] [numeric](18, 0) NULL," &
                vbTab & "[VATPaid] [numeric](18, 0) NULL," &
                vbTab & "[CessPaid] [numeric](18, 0) NULL," &
                "[AnyOtherRatePaid] [numeric](18, 0) NULL," &
                "[AuditFee] [numeric](18, 0) NULL," &
                "[OtherExpences] [numeric](18, 0) NULL," &
                "[BadDebts] [numeric](18, 0) NULL," &
                "[BadDebtsMoreThanLakh] [numeric](18, 0) NULL," &
                "[BadDebtsLessThanLakh] [numeric](18, 0) NULL," &
                "[ProvisionForBadDebts] [numeric](18, 0) NULL," &
                "[OtherProvision] [numeric](18, 0) NULL," &
                "[InterestAmount] [numeric](18, 0) NULL," &
                "[InterestOthers] [numeric](18, 0) NULL," &
                "[DepreciationAmount] [numeric](18, 0) NULL," &
                "[ProvisionForCurrentTax] [numeric](18, 0) NULL," &
                "[ProfitForDeferredTax] [numeric](18, 0) NULL," &
                "[BalanceBFFromPreviousYear] [numeric](18, 0) NULL," &
                "[TransferToReserveSurplus] [numeric](18, 0) NULL," &
                "[Proposeddividend] [numeric](18, 0) NULL," &
                "[taxondividend] [numeric](18, 0) NULL," &
                "[taxondividendearlyyrs] [numeric](18, 0) NULL," &
                "[RegularBookGrossReceipt] [numeric](18, 0) NULL," &
                "[RegularBookGrossProfit] [numeric](18, 0) NULL," &
                "[RegularBookExpenses] [numeric](18, 0) NULL," &
                "[RegularBookNetProfit] [numeric](18, 0) NULL," &
                "[ProfitAfterTax] [numeric](18, 0) NULL," &
                "[ProfitBeforeTax] [numeric](18, 0) NULL," &
                "[CGST] [numeric](18, 0) NULL," &
                "[SGST] [numeric](18, 0) NULL," &
                "[IGST] [numeric](18, 0) NULL," &
                "[UGST] [numeric](18, 0) NULL" &
                ");"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing
        ' FinBSCompany requires AssesseeNo, and every other column may be NULL. It has no key, so
        ' several rows per assessee and year are allowed.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinBSCompany]" &
                "([AssesseeNo] [bigint] NOT NULL," &
                "[FY] [nvarchar](50) NULL," &
                "[BusinessName] [nvarchar](max) NULL," &
                "[Authorised] [numeric](18, 0) NULL," &
                "[issuedsubscribepaidup] [numeric](18, 0) NULL," &
                "[Subscribed] [numeric](18, 0) NULL," &
                "[CapitalReserve] [numeric](18, 0) NULL," &
                "[CapitalRedemptionReserve] [numeric](18, 0) NULL," &
                "[securitypremiumaccount] [numeric](18, 0) NULL," &
                "[DebenturesRedemptionReserve] [numeric](18, 0) NULL," &
                "[RevaluationReserve] [numeric](18, 0) NULL," &
                "[ShareOptAmount] [numeric](18, 0) NULL," &
                "[OtherReserve] [numeric](18, 0) NULL," &
                "[Profitlossaccount] [numeric](18, 0) NULL," &
                "[MoneyShareWarrent] [numeric](18, 0) NULL," &
                "[SharePendingLessOne] [numeric](18, 0) NULL," &
                "[SharePendingMoreOne] [numeric](18, 0) NULL," &
                "[BondsForeignCurrency] [numeric](18, 0) NULL," &
                "[BondsRupee] [numeric](18, 0) NULL," &
                "[ForeginCurrencyLoan] [numeric](18, 0) NULL," &
                "[SecLoanFromBank] [numeric](18, 0) NULL," &
                "[SecLoanFromOther] [numeric](18, 0) NULL," &
                "[DeferredPaymentLiability] [numeric](18, 0) NULL," &
                "[DepositFromParties] [numeric](18, 0) NULL," &
                "[OtherDeposits] [numeric](18, 0) NULL," &
                "[LoansAndAdvanceFromParty] [numeric](18, 0) NULL," &
                "[OtherLoansAndAdvance] [numeric](18, 0) NULL," &
                "[LTMaturitiesFromParty] [numeric](18, 0) NULL," &
                "[DeferredtaxLiability] [numeric](18, 0) NULL," &
                "[OLTTradePayables] [numeric](18, 0) NULL," &
                "[OLTLiabilityOthers] [numeric](18, 0) NULL," &
                "[LTPForEmployee] [numeric](18, 0) NULL," &
                "[LTPFroOthers] [numeric](18, 0) NULL," &
                "[STLoanFromBank] [numeric](18, 0) NULL," &
                "[STLoanFromNonBank] [numeric](18, 0) NULL," &
                "[STLoanFromInstitute] [numeric](18, 0) NULL," &
                "[STLoanFromOthers] [numeric](18, 0) NULL," &
                "[STLoanPartyDeposits] [numeric](18, 0) NULL," &
                "[STLoanPartyLaonsAdv] [numeric](18, 0) NULL," &
                "[STLoanOtherLoansAdv] [numeric](18, 0) NULL," &
                "[STLoanOtherDeposits] [numeric](18, 0) NULL," &
                "[TPOutstandingMoreOne] [numeric](18, 0) NULL," &
                "[TPOthers] [numeric](18, 0) NULL," &
                "[Unpaidmatured] [numeric](18, 0) NULL," &
                "[LiabilityForLeasedAsset] [numeric](18, 0) NULL," &
                "[InterestAccured] [numeric](18, 0) NULL," &
                "[InterestAccuredDueOnLoan] [numeric](18, 0) NULL," &
                "[OCLIncomeRecInAdv] [numeric](18, 0) NULL," &
                "[Unpaiddividend] [numeric](18, 0) NULL," &
                "[Unpaidcallmoney] [numeric](18, 0) NULL," &
                "[OCLUnpaidDeposits] [numeric](18, 0) NULL," &
                "[OCLUnpaidDebenture] [numeric](18, 0) NULL," &
                "[OCLOtherPayable] [numeric](18, 0) NULL," &
                "[STPForEmployee] [numeric](18, 0) NULL," &
                "[ProvisionForIT] [numeric](18, 0) NULL," &
                "[ProvisionForWT] [numeric](18, 0) NULL," &
                "[Proposeddividend] [numeric](18, 0) NULL," &
                "[taxondividend] [numeric](18, 0) NULL," &
                "[OtherProvision] [numeric](18, 0) NULL," &
                "[GrossBlock] [numeric](18, 0) NULL," &
                "[Depriciation] [numeric](18, 0) NULL," &
                "[TangibleImpairmentLoss] [numeric](18, 0) NULL," &
                "[IntangibleGrossBlock] [numeric](18, 0) NULL," &
                "[IntagibleAmortization] [numeric](18, 0) NULL," &
                "[IntangibleImpairmentLoss] [numeric](18, 0) NULL," &
                "[CapitalWorkInProgress] [numeric](18, 0) NULL," &
                "[FixedIntagibleAssets] [numeric](18, 0) NULL," &
                "[InvestmentInProperty] [numeric](18, 0) NULL," &
                "[EquityShare] [numeric](18, 0) NULL," &
                "[UnListedEquity] [numeric](18, 0) NULL," &
                "[PreferenceShare] [numeric](18, 0) NULL," &
                "[QuotedGovtOthSecurities] [numeric](18, 0) NULL," &
                "[Debenture] [numeric](18, 0) NULL," &
                "[MutualFunds] [numeric](18, 0) NULL," &
                "[Partnership] [numeric](18, 0) NULL," &
                "[OtherInvestments] [numeric](18, 0) NULL," &
                "[DeferredTaxAsset] [numeric](18, 0) NULL," &
                "[LTCapitalAdvance] [numeric](18, 0) NULL," &
                "[LTSecurityDeposits] [numeric](18, 0) NULL," &
                "[LTLoansAdvances] [numeric](18, 0) NULL," &
                "[LTOtherLoansAdvances] [numeric](18, 0) NULL," &
                "[LTBusinessProfession] [numeric](18, 0) NULL," &
                "[LTNotBusinessProfession] [numeric](18, 0) NULL," &
                "[LTGivenToShareholder] [numeric](18, 0) NULL," &
                "[ONCASecuredGoods] [numeric](18, 0) NULL," &
                "[ONCAUnsecuredGoods] [numeric](18, 0) NULL," &
                "[ONCADoubtful] [numeric](18, 0) NULL," &
                "[ONCAOthers] [numeric](18, 0) NULL," &
                "[ONCANonAssets] [numeric](18, 0) NULL," &
                "[CIListedEquity] [numeric](18, 0) NULL," &
                "[CIUnListedEquity] [numeric](18, 0) NULL," &
                "[CIPreferenceShare] [numeric](18, 0) NULL," &
                "[CIGovnOrTrustSecurity] [numeric](18, 0) NULL," &
                "[CIDebentureOrBonds] [numeric](18, 0) NULL," &
                "[CIMutualFunds] [numeric](18, 0) NULL," &
                "[CIPartnerShipFirm] [numeric](18, 0) NULL," &
                "[CIOtherInvestments] [numeric](18, 0) NULL," &
                "[RawMaterial] [numeric](18, 0) NULL," &
                "[WorkInProcess] [numeric](18, 0) NULL," &
                "[FinishedGood] [numeric](18, 0) NULL," &
                "[StockInProcess] [numeric](18, 0) NULL," &
                "[StoresAndSpares] [numeric](18, 0) NULL," &
                "[LooseTools] [numeric](18, 0) NULL," &
                "[InventriesOthers] [numeric](18, 0) NULL," &
                "[Oversixmonth] [numeric](18, 0) NULL," &
                "[TradeRecOthers] [numeric](18, 0) NULL," &
                "[BalanceWithBank] [numeric](18, 0) NULL," &
                "[ChaqueDraftInHands] [numeric](18, 0) NULL," &
                "[CashInHand] [numeric](18, 0) NULL," &
                "[CashAndCashEquOthers] [numeric](18, 0) NULL," &
                "[STLALoansAndAdvance] [numeric](18, 0) NULL," &
                "[STLAOthers] [numeric](18, 0) NULL," &
                "[STLAForBusOrProf] [numeric](18, 0) NULL," &
                "[STLANotForBusOrProf] [numeric](18, 0) NULL," &
                "[STLAGivenShareHolder] [numeric](18, 0) NULL," &
                "[OtherCurrentAsset] [numeric](18, 0) NULL);"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The WDV amounts are float, unlike the numeric(18,0) amounts of the P&L and balance sheet
        ' tables. Sums over them can show small binary rounding differences.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinOpeningWDV]" &
                 "([AssesseeNo] [bigint] NULL,[FY] [nvarchar](10) NULL," &
                       "[Header] [nvarchar](max) NULL," &
                       "[Block] [nvarchar](max) NULL," &
                       "[OpeningWDV] [float] NULL," &
                        "[LessDepreciation] [float] NULL," &
                       "[ClosingWDV] [float] NULL," &
                       "[BusinessName] [nvarchar](max) NULL" &
                       ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This runs after the FinPLIndOrHUF CREATE above, and that definition has none of these
        ' twelve names. A table made in this call therefore receives all of them at once. Because
        ' it is one statement, any one name already present blocks all twelve.
        BriteRexMain.StrSql = "Alter Table FinPLIndOrHUF add [CGST] [numeric](18, 0) NULL,[SGST] [numeric](18, 0) NULL,[IGST] [numeric](18, 0) NULL,[UGST] [numeric](18, 0) NULL,[CGSTOnPurchase] [numeric](18, 0) NULL,[SGSTOnPurchase] [numeric](18, 0) NULL,[IGSTOnPurchase] [numeric](18, 0) NULL,[UGSTOnPurchase] [numeric](18, 0) NULL,[CGSTPaid] [numeric](18, 0) NULL,[SGSTPaid] [numeric](18, 0) NULL,[IGSTPaid] [numeric](18, 0) NULL,[UGSTPaid] [numeric](18, 0) NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The FinPLCompany CREATE above already defines CGST, SGST, IGST and UGST. On a table made
        ' there, this thirteen-column ADD is rejected as a whole, and none of its columns,
        ' AnyOtherApp included, is added by it.
        BriteRexMain.StrSql = "Alter Table FinPLCompany add [CGST] [numeric](18, 0) NULL,[SGST] [numeric](18, 0) NULL,[IGST] [numeric](18, 0) NULL,[UGST] [numeric](18, 0) NULL,[CGSTOnPurchase] [numeric](18, 0) NULL,[SGSTOnPurchase] [numeric](18, 0) NULL,[IGSTOnPurchase] [numeric](18, 0) NULL,[UGSTOnPurchase] [numeric](18, 0) NULL,[CGSTPaid] [numeric](18, 0) NULL,[SGSTPaid] [numeric](18, 0) NULL,[IGSTPaid] [numeric](18, 0) NULL,[UGSTPaid] [numeric](18, 0) NULL,[AnyOtherApp] [numeric](18, 0) NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' AnyOtherApp is added on its own. Trace: where the larger ADD above was rejected, this
        ' one adds the column. Where the larger ADD succeeded, this one is rejected as a
        ' duplicate.
        BriteRexMain.StrSql = "Alter Table FinPLCompany add [AnyOtherApp] [numeric](18, 0) NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The FinPLFirm CREATE above also defines CGST to UGST. On a table made there, this
        ' twelve-column ADD is rejected whole, and the purchase and paid GST columns are not added
        ' by this step.
        BriteRexMain.StrSql = "Alter Table FinPLFirm add [CGST] [numeric](18, 0) NULL,[SGST] [numeric](18, 0) NULL,[IGST] [numeric](18, 0) NULL,[UGST] [numeric](18, 0) NULL,[CGSTOnPurchase] [numeric](18, 0) NULL,[SGSTOnPurchase] [numeric](18, 0) NULL,[IGSTOnPurchase] [numeric](18, 0) NULL,[UGSTOnPurchase] [numeric](18, 0) NULL,[CGSTPaid] [numeric](18, 0) NULL,[SGSTPaid] [numeric](18, 0) NULL,[IGSTPaid] [numeric](18, 0) NULL,[UGSTPaid] [numeric](18, 0) NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing


        ' The 40ai, 40aii and 21iii payment tables are created here, after the Aadhar, address and
        ' widening steps for them near the top. On a fresh database they start with their narrow
        ' date and city widths and no Aadhar. The next call then applies those changes to the
        ' existing tables.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CD40aiDetailsTaxDeductedNotPaid]" &
                               "([AssesseeNo] [bigint] NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[DateOfPayment] [nvarchar](10) NULL," &
                               "[AmountOfPayment] [float] NULL," &
                               "[NatureOfPayment] [nvarchar](max) NULL," &
                               "[NameOfPayee] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[Address1] [nvarchar](max) NULL," &
                               "[Address2] [nvarchar](max) NULL," &
                               "[City] [nvarchar](250) NULL," &
                               "[Pin] [nvarchar](15) NULL," &
                               "[TaxDeducted] [float] NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same payment layout without the TaxDeducted amount. AssesseeNo and AY may be
        ' NULL here.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CD40aiDetailsTaxNotDeducted]" &
                               "([AssesseeNo] [bigint] NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[DateOfPayment] [nvarchar](10) NULL," &
                               "[AmountOfPayment] [float] NULL," &
                               "[NatureOfPayment] [nvarchar](max) NULL," &
                               "[NameOfPayee] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[Address1] [nvarchar](max) NULL," &
                               "[Address2] [nvarchar](max) NULL," &
                               "[City] [nvarchar](250) NULL," &
                               "[Pin] [nvarchar](15) NULL" &
            ")"

        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The 40aii deducted-not-paid variant adds both TaxDeducted and TaxDeposited as float.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CD40aiiDetailsTaxDeductedNotPaid]" &
                               "([AssesseeNo] [bigint] NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[DateOfPayment] [nvarchar](10) NULL," &
                               "[AmountOfPayment] [float] NULL," &
                               "[NatureOfPayment] [nvarchar](max) NULL," &
                               "[NameOfPayee] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[Address1] [nvarchar](max) NULL," &
                               "[Address2] [nvarchar](max) NULL," &
                               "[City] [nvarchar](250) NULL," &
                               "[Pin] [nvarchar](15) NULL," &
                               "[TaxDeducted] [float] NULL," &
                               "[TaxDeposited] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Unlike its siblings, this table requires AssesseeNo and AY. It stores AmountOfPayment as
        ' numeric(18, 0) rather than float, so amounts are rounded to whole units.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CD40aiiDetailsTaxNotDeducted]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[DateOfPayment] [nvarchar](10) NULL," &
                               "[AmountOfPayment] [numeric](18, 0) NULL," &
                               "[NatureOfPayment] [nvarchar](max) NULL," &
                               "[NameOfPayee] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[Address1] [nvarchar](max) NULL," &
                               "[Address2] [nvarchar](max) NULL," &
                               "[City] [nvarchar](250) NULL," &
                               "[Pin] [nvarchar](15) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This table has one row per section, with the debited and admissible amounts as float.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDAmountAdmissible]" &
                               "([AssesseeNo] [bigint] NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[SectionName] [nvarchar](max) NULL," &
                               "[AmountDebited] [float] NULL," &
                               "[AmountAdmissible] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' SrNo orders the rows inside one Nature group. Nothing enforces uniqueness of SrNo.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDAmountDebited]" &
                               "([AssesseeNo] [bigint] NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[Nature] [nvarchar](max) NULL," &
                               "[SrNo] [int] NULL," &
                               "[Particular] [nvarchar](max) NULL," &
                               "[Amount] [numeric](18, 0) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the 40a layout without Aadhar or address extras. Those are added by the combined
        ' ALTER near the top on a call after this table exists.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDAmountInadmissible40a]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[DateOfPayment] [nvarchar](10) NULL," &
                               "[AmountOfPayment] [numeric](18, 0) NULL," &
                               "[NameOfPayee] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[Address1] [nvarchar](max) NULL," &
                               "[Address2] [nvarchar](max) NULL," &
                               "[City] [nvarchar](250) NULL," &
                               "[Pin] [nvarchar](15) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' AmountInadmissible is stored beside AmountDebitedToPL and AmountAdmissible rather than
        ' computed, so the three values are kept consistent only by the code that writes them.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDAmountInadmissible40b40ba]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[Particular] [nvarchar](max) NULL," &
                               "[SectionName] [nvarchar](max) NULL," &
                               "[AmountDebitedToPL] [float] NULL," &
                               "[AmountAdmissible] [float] NULL," &
                               "[AmountInadmissible] [float] NULL," &
                               "[Computation] [nvarchar](max) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This table holds one clause text per row.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDAuditClause]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[ClauseSection] [nvarchar](max) NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This table holds one book name per row for the assessee and year.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDBooksExamined]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[BooksOfAccount] [nvarchar](max) NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' City and State start at 250 characters and are widened to nvarchar(max) by the batch
        ' near the top, on the call after this table is created.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDBooksMaintained]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[BooksMaintained] [nvarchar](max) NULL," &
                               "[Address1] [nvarchar](max) NULL," &
                               "[Address2] [nvarchar](max) NULL," &
                               "[City] [nvarchar](250) NULL," &
                               "[State] [nvarchar](250) NULL," &
                               "[Pin] [nvarchar](10) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' AssesseeNo and AY may be NULL in this table, unlike most Form3CD tables.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDBooksPrescribed]" &
                               "([AssesseeNo] [bigint] NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[BooksPrescribed] [nvarchar](max) NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Unit starts as nvarchar(50). That is why the ADD of Unit near the top is rejected
        ' wherever this table exists.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDByProduct]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[ItemName] [nvarchar](max) NULL," &
                               "[Unit] [nvarchar](50) NULL," &
                               "[OpeningStock] [float] NULL," &
                               "[PurchaseDuringTheYear] [float] NULL," &
                               "[QuantityManufacture] [float] NULL," &
                               "[SaleDuringTheYear] [float] NULL," &
                               "[ClosingStock] [float] NULL," &
                               "[ShortageOrExcess] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is a description-and-amount pair per row.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDCapitalReceipt]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[Description] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This table holds the CENVAT text, its amount and its treatment in P&L per row.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDCENVATAvailedUtilized]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[CENVAT] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL," &
                               "[TreatmentInPL] [nvarchar](max) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The ratios start as int, so a ratio of 33.33 would be stored as 33. The earlier ALTERs
        ' to numeric(18,2) act on this table only from the next call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDChangeInFirmProfitRatio]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[DateOfChange] [nvarchar](10) NULL," &
                               "[PartnerName] [nvarchar](max) NULL," &
                               "[TypeOfChange] [nvarchar](100) NULL," &
                               "[OldProfitRatio] [int] NULL," &
                               "[NewProfitRatio] [int] NULL," &
                               "[Remarks] [nvarchar](max) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This stores the business text with sector, subsector and code as unlimited text.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDChangeInNatureofBusiness]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Business] [nvarchar](max) NULL," &
                               "[Sector] [nvarchar](max) NULL," &
                               "[Subsector] [nvarchar](max) NULL," &
                               "[BusinessCode] [nvarchar](max) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' DescriptionOth is not defined here. The ALTER near the end of this method adds it in
        ' this same call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDCreditDrawbacks]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Description] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL" &
            ")"

        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is a description-and-amount pair for the 14A deduction.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDDeductionInadmissible14A]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Description] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' SectionName starts at 100 characters and is widened later on the next call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDDeemedProfit32AC_33AB_33ABA_33AC]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[SectionName] [nvarchar](100) NULL," &
                               "[Description] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' StateName and OtherTaxLaw are already in this definition. The ALTER that adds them near
        ' the end of the method is then rejected for a table made here.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDDemandAndRefund]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[FY] [nvarchar](10) NULL," &
                               "[TaxLaw] [nvarchar](max) NULL," &
                               "[DemadOrRefund] [nvarchar](max) NULL," &
                               "[DateOfDemandRefund] [nvarchar](10) NULL," &
                               "[Amount] [float] NULL," &
                               "[Remarks] [nvarchar](max) NULL," &
                               "[StateName] [nvarchar](max) NULL," &
                               "[OtherTaxLaw] [nvarchar](max) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' DetailRowNo and SrNo together place each addition under a row of the depreciation main
        ' table. The link is not declared as a foreign key.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDDepreciationAddition]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[DetailRowNo] [int] NULL," &
                               "[SrNo] [int] NULL," &
                               "[DateOfPurchase] [nvarchar](10) NULL," &
                               "[DatePutToUse] [nvarchar](10) NULL," &
                               "[Amount] [float] NULL," &
                               "[CENVAT] [float] NULL," &
                               "[ExchangeRate] [float] NULL," &
                               "[SubsidyGrant] [float] NULL," &
                               "[TotalAmount] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the deduction counterpart of the additions table. Its DeletionChk column comes
        ' from the ALTER near the top on a later call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDDepreciationDeduction]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[DetailRowNo] [int] NULL," &
                               "[SrNo] [int] NULL," &
                               "[SaleDate] [nvarchar](10) NULL," &
                               "[Amount] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Rate is int, so a rate of 15 is stored as 15 but a rate of 7.5 would become 8 after
        ' rounding. The five add/delete columns and the adjustment columns are added by ALTERs
        ' near the top on a later call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDDepreciationMain]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[SrNo] [int] NULL," &
                               "[BlockOfAsset] [nvarchar](max) NULL," &
                               "[Rate] [int] NULL," &
                               "[DeprCode] [nvarchar](max) NULL," &
                               "[ActualCost] [float] NULL," &
                               "[PurchaseValue] [float] NULL," &
                               "[CENVAT] [float] NULL," &
                               "[ExchangeRate] [float] NULL," &
                               "[Subsidy] [float] NULL," &
                               "[TotalAddition] [float] NULL," &
                               "[TotalDeduction] [float] NULL," &
                               "[Depreciation] [float] NULL," &
                               "[WDV] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The two reduction amounts and the tax paid are float. DateOfPayment starts at 10
        ' characters.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDDetailsOf115O]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[TotalAmount] [float] NULL," &
                               "[AmountOfReduction1] [float] NULL," &
                               "[AmountOfReduction2] [float] NULL," &
                               "[TotalTaxPaid] [float] NULL," &
                               "[AmountPaid] [float] NULL," &
                               "[DateOfPayment] [nvarchar](10) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' NetEffect is added by the ALTER near the top on the call after this table first appears.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDDetailsOfDeviation]" &
                               "([AssesseeNo] [bigint] NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[Particulars] [nvarchar](max) NULL," &
                               "[IncreaseInProfit] [float] NULL," &
                               "[DecreaseInProfit] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' PANOfPayee is limited to 10 characters, and the Aadhar column comes from a separate
        ' ALTER.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDDisallowance40A3_A]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[DateOfPayment] [nvarchar](10) NULL," &
                               "[NatureOfPayment] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL," &
                               "[NameOfPayee] [nvarchar](max) NULL," &
                               "[PANOfPayee] [nvarchar](10) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same layout as the _A table, kept as a separate table.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDDisallowance40A3_B]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[DateOfPayment] [nvarchar](10) NULL," &
                               "[NatureOfPayment] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL," &
                               "[NameOfPayee] [nvarchar](max) NULL," &
                               "[PANOfPayee] [nvarchar](10) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Both dates start at 10 characters and are widened later.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDEmployeeContributionReceived]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[NatureOfFund] [nvarchar](max) NULL," &
                               "[SumReceived] [float] NULL," &
                               "[DueDateForPayment] [nvarchar](10) NULL," &
                               "[ActualAmountPaid] [float] NULL," &
                               "[ActualDateOfPayment] [nvarchar](10) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is a description-and-amount pair for escalation claims.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDEscalationClaims]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Description] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This table records quantities per item for the finished products, as floats.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDFinishedProducts]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[ItemName] [nvarchar](max) NULL," &
                               "[OpeningStock] [float] NULL," &
                               "[PurchasePreviousYr] [float] NULL," &
                               "[QuanMfgPreviousYr] [float] NULL," &
                               "[SalesPreviousYr] [float] NULL," &
                               "[ClosingStock] [float] NULL," &
                               "[ShortageOrExcess] [float] NULL," &
                               "[UnitOfMeasure] [nvarchar](max) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the finished product variant with a Unit column and the during-the-year quantity
        ' names.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDFinishProduct]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[ItemName] [nvarchar](max) NULL," &
                               "[Unit] [nvarchar](max) NULL," &
                               "[OpeningStock] [float] NULL," &
                               "[PurchaseDuringTheYear] [float] NULL," &
                               "[QuantityManufacture] [float] NULL," &
                               "[SaleDuringTheYear] [float] NULL," &
                               "[ClosingStock] [float] NULL," &
                               "[ShortageOrExcess] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' ProfitRatio starts as int. The ALTER to nvarchar(20) near the top converts it on a later
        ' call, for example 40 to '40'.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDFirmProfitRatio]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[PartnerName] [nvarchar](max) NULL," &
                               "[ProfitRatio] [int] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' PurchasePreviousYr and SalesPreviousYr are already here, which makes the two-column ADD
        ' near the top redundant for this table.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDGoodsTraded]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[ItemName] [nvarchar](max) NULL," &
                               "[OpeningStock] [float] NULL," &
                                "[PurchasePreviousYr] [float] NULL," &
                              "[SalesPreviousYr] [float] NULL," &
                               "[ClosingStock] [float] NULL," &
                               "[ShortageOrExcess] [float] NULL," &
                               "[UnitOfMeasure] [nvarchar](max) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' PriorPeriod starts at 10 characters of text.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDIncomeExpenditureToPL]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Type] [nvarchar](max) NULL," &
                               "[Particulars] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL," &
                               "[PriorPeriod] [nvarchar](10) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' RegistrationNo and StateName start at 250 characters.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDIndirectTax]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[TypeOfIndirectTax] [nvarchar](max) NULL," &
                               "[RegistrationNo] [nvarchar](250) NULL," &
                               "[StateName] [nvarchar](250) NULL," &
                               "[OtherIndirectTax] [nvarchar](max) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is a description-and-amount pair for section 28 items.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDItemSection28]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Description] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This table has City, State and Pin but not Country, PostOffice, AddArea or AssessedAmt.
        ' Those arrive through ALTERs near the top on a later call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDLandBuildingTransfer]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[DetailsOfProperty] [nvarchar](max) NULL," &
                               "[Address1] [nvarchar](max) NULL," &
                               "[Address2] [nvarchar](max) NULL," &
                               "[City] [nvarchar](250) NULL," &
                               "[State] [nvarchar](250) NULL," &
                               "[Pin] [nvarchar](15) NULL," &
                               "[ConsiderationReceived] [float] NULL," &
                               "[ValueAdopted] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is a description-and-amount pair for contingent liabilities.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDLiabilityofContingentNature]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Description] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' ID is an IDENTITY(1,1) clustered key placed on the PRIMARY filegroup. The many cbo and
        ' txt columns start at their listed widths, and the long Form3CDMain batch near the top
        ' widens them on a later call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDMain]" &
                               "([ID] [int] IDENTITY(1,1) NOT NULL," &
                               "[AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[FirstName] [nvarchar](100) NULL," &
                               "[MiddleName] [nvarchar](100) NULL," &
                               "[LastName] [nvarchar](100) NULL," &
                               "[Address1] [nvarchar](max) NULL," &
                               "[Address2] [nvarchar](max) NULL," &
                               "[City] [nvarchar](250) NULL," &
                               "[Pincode] [nvarchar](15) NULL," &
                               "[CompanyState] [nvarchar](250) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[cbo4YesNo] [nvarchar](10) NULL," &
                               "[cboStatus] [nvarchar](max) NULL," &
                               "[mskFromDate] [nvarchar](10) NULL," &
                               "[mskToDate] [nvarchar](10) NULL," &
                               "[txtFormPlace] [nvarchar](250) NULL," &
                               "[cboCAName2] [nvarchar](max) NULL," &
                               "[txtDesignation] [nvarchar](max) NULL," &
                               "[txtCAFirstName] [nvarchar](100) NULL," &
                               "[txtCAMiddleName] [nvarchar](100) NULL," &
                               "[txtCALastName] [nvarchar](100) NULL," &
                               "[txtCAFirmName] [nvarchar](max) NULL," &
                               "[txtCAAddress1] [nvarchar](max) NULL," &
                               "[txtCAAddress2] [nvarchar](max) NULL," &
                               "[txtCACity] [nvarchar](250) NULL," &
                               "[txtCAPin] [nvarchar](15) NULL," &
                               "[cboCAState] [nvarchar](250) NULL," &
                               "[txtCAMembershipNo] [nvarchar](100) NULL," &
                               "[txtFRN] [nvarchar](100) NULL," &
                               "[cbo9aYesNo] [nvarchar](10) NULL," &
                               "[cbo9bYesNo] [nvarchar](10) NULL," &
                               "[cbo10bYesNo] [nvarchar](10) NULL," &
                               "[cbo11aYesNo] [nvarchar](10) NULL," &
                               "[chk11b] [int] NULL," &
                               "[chk11c] [int] NULL," &
                               "[cbo12YesNo] [nvarchar](10) NULL," &
                               "[cboMethodOfAccounting] [nvarchar](250) NULL," &
                               "[cbo13cYesNo] [nvarchar](10) NULL," &
                               "[cbo13dYesNo] [nvarchar](10) NULL," &
                               "[cbo14bYesNo] [nvarchar](10) NULL," &
                               "[txtMethodOfValuation] [nvarchar](100) NULL," &
                               "[txt21biii] [nvarchar](max) NULL," &
                               "[txt21biv] [nvarchar](max) NULL," &
                               "[txt21bv] [nvarchar](max) NULL," &
                               "[txt21bvii] [nvarchar](max) NULL," &
                               "[txt21bviii] [nvarchar](max) NULL," &
                               "[cbo21dAYesNo] [nvarchar](10) NULL," &
                               "[cbo21dBYesNo] [nvarchar](10) NULL," &
                               "[txt21e] [nvarchar](max) NULL," &
                               "[txt21f] [nvarchar](max) NULL," &
                               "[txt21i] [nvarchar](max) NULL," &
                               "[txt22] [nvarchar](max) NULL," &
                               "[txt26] [nvarchar](max) NULL," &
                               "[cbo27aYesNo] [nvarchar](10) NULL," &
                               "[cbo28YesNo] [nvarchar](10) NULL," &
                               "[cbo26YesNo] [nvarchar](10) NULL," &
                               "[cbo29YesNo] [nvarchar](10) NULL," &
                               "[cbo30YesNo] [nvarchar](10) NULL," &
                               "[cbo31CYesNo] [nvarchar](10) NULL," &
                               "[cbo32bYesNo] [nvarchar](10) NULL," &
                               "[cbo32cYesNo] [nvarchar](10) NULL," &
                               "[cbo32dYesNo] [nvarchar](10) NULL," &
                               "[cbo32eYesNo] [nvarchar](10) NULL," &
                               "[txt32c] [nvarchar](max) NULL," &
                               "[txt32d] [nvarchar](max) NULL," &
                               "[txt32e] [nvarchar](max) NULL," &
                               "[cbo33YesNo] [nvarchar](10) NULL," &
                               "[cbo34aYesNo] [nvarchar](10) NULL," &
                               "[cbo34bYesNo] [nvarchar](10) NULL," &
                               "[cbo34cYesNo] [nvarchar](10) NULL," &
                               "[cbo37YesNo] [nvarchar](10) NULL," &
                               "[cbo38YesNo] [nvarchar](10) NULL," &
                               "[cbo39YesNo] [nvarchar](10) NULL," &
                               "[txt37] [nvarchar](max) NULL," &
                               "[txt38] [nvarchar](max) NULL," &
                               "[txt39] [nvarchar](max) NULL," &
                               "[txtCYTurnover] [float] NULL," &
                               "[txtPYTurnover] [float] NULL," &
                               "[txtCYGrossProfit] [float] NULL," &
                               "[txtPYGrossProfit] [float] NULL," &
                               "[txtCYGPTurnoved] [float] NULL," &
                               "[txtPYGPTurnoved] [float] NULL," &
                               "[txtCYGPPercent] [float] NULL," &
                               "[txtPYGPPercent] [float] NULL," &
                               "[txtCYNetProfit] [float] NULL," &
                               "[txtPYNetProfit] [float] NULL," &
                               "[txtCYNetTurnover] [float] NULL," &
                               "[txtPYNetTurnover] [float] NULL," &
                               "[txtCYNetProfitPercent] [float] NULL," &
                               "[txtPYNetProfitPercent] [float] NULL," &
                               "[txtCYStockInTrade] [float] NULL," &
                               "[txtPYStockInTrade] [float] NULL," &
                               "[txtCYStockTurnover] [float] NULL," &
                               "[txtPYStockTurnover] [float] NULL," &
                               "[txtCYStockPercent] [float] NULL," &
                               "[txtPYStockPercent] [float] NULL," &
                               "[txtCYFinishGood] [float] NULL," &
                               "[txtPYFinishGood] [float] NULL," &
                               "[txtCYMaterialConsumed] [float] NULL," &
                               "[txtPYMaterialConsumed] [float] NULL," &
                               "[txtCYFinishPercent] [float] NULL," &
                               "[txtPYFinishPercent] [float] NULL," &
                "CONSTRAINT [PK_Form3CDMain] PRIMARY KEY CLUSTERED" &
                "([ID] Asc)" &
                "WITH " &
                "(PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON)" &
                         " ON [PRIMARY]" &
                       ");"
        ' This is the largest CREATE in the method. If it fails for any reason other than the
        ' table existing, every Form3CDMain ALTER near the top also fails on the next call.
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This stores the increase and decrease in profit per particular as float.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDMethodOfAccountingChange]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Particular] [nvarchar](max) NULL," &
                               "[IncreaseProfit] [float] NULL," &
                               "[DecreaseProfit] [float] NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Particular starts at nvarchar(100) in this table.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDMethodofDeviationChange]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Particular] [nvarchar](100) NULL," &
                               "[IncreaseProfit] [float] NULL," &
                               "[DecreaseProfit] [float] NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This stores the sector, subsector and code as unlimited text.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDNatureOfBusiness]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Sector] [nvarchar](max) NULL," &
                               "[Subsector] [nvarchar](max) NULL," &
                               "[BusinessCode] [nvarchar](max) NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is a description-and-amount pair for other income items.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDOtherItemOfIncome]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Description] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' SrNo is text of exactly one character at most. '9' fits but '10' is rejected, whereas
        ' AmountAssessed is a 20-character text field.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPara25]" &
                               "([AssesseeNo] [bigint] NULL," &
                               "[SrNo] [nvarchar](1) NULL," &
                               "[AssessmentYear] [nvarchar](10) NULL," &
                               "[NatureOfLoss] [nvarchar](max) NULL," &
                               "[AmountReturned] [numeric](18, 0) NULL," &
                               "[AmountAssessed] [nvarchar](20) NULL," &
                               "[Remarks] [nvarchar](max) NULL," &
                               "[FormType] [nvarchar](max) NULL," &
                               "[AY] [nvarchar](10) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Amount keeps no decimals in this table.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPayment]" &
                               "([AssesseeNo] [bigint] NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[PersonName] [nvarchar](max) NULL," &
                               "[NatureOfPayment] [nvarchar](max) NULL," &
                               "[Amount] [numeric](18, 0) NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' CIN starts at 50 characters and NumberOfShare is int.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint28]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[NameOfPerson] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[NameOfCompany] [nvarchar](max) NULL," &
                               "[CIN] [nvarchar](50) NULL," &
                               "[NumberOfShare] [int] NULL," &
                               "[AmountOfConsideration] [float] NULL," &
                               "[FairMarketValue] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the same share layout as Point28 without the company fields.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint29]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[NameOfPerson] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[NumberOfShare] [int] NULL," &
                               "[AmountOfConsideration] [float] NULL," &
                               "[FairMarketValue] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' State is defined here, which is why the address ALTER for Form3CDPoint30 near the top
        ' adds only Country, PostOffice and AddArea.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint30]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[NameOfPerson] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[Address1] [nvarchar](max) NULL," &
                               "[Address2] [nvarchar](max) NULL," &
                               "[City] [nvarchar](250) NULL," &
                               "[State] [nvarchar](250) NULL," &
                               "[Pin] [nvarchar](10) NULL," &
                               "[AmountBorrowed] [float] NULL," &
                               "[DateOfBorrowing] [nvarchar](10) NULL," &
                               "[AmountDue] [float] NULL," &
                               "[AmountRepaid] [float] NULL," &
                               "[DateOfPayment] [nvarchar](10) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' WhetherSquarUp is 10 characters and WhetherAccepted 250 at creation.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint31a]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[NameOfLender] [nvarchar](max) NULL," &
                               "[Address] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[AmountOfLoan] [float] NULL," &
                               "[WhetherSquarUp] [nvarchar](10) NULL," &
                               "[MaxAmtOutstanding] [float] NULL," &
                               "[WhetherAccepted] [nvarchar](250) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' WhetherByCheque is 10 characters at creation.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint31b]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[NameOfPayee] [nvarchar](max) NULL," &
                               "[Address] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[AmountOfRepayment] [float] NULL," &
                               "[MaxAmtOutstanding] [float] NULL," &
                               "[WhetherByCheque] [nvarchar](10) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' BFAY is the year text for each brought-forward loss row.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint32a]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[BFAY] [nvarchar](10) NULL," &
                               "[NatureOfLoss] [nvarchar](max) NULL," &
                               "[AmountAsReturned] [float] NULL," &
                               "[AmountAsAssessed] [float] NULL," &
                               "[OrdeNoAndDate] [nvarchar](100) NULL," &
                               "[Remarks] [nvarchar](max) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Both AssesseeNo and AY are nvarchar(255) here. Comparisons with the bigint AssesseeNo of
        ' other tables involve implicit conversion.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint33]" &
                               "([AssesseeNo] [nvarchar](255) NOT NULL," &
                               "[AY] [nvarchar](255) NOT NULL," &
                               "[SectionName] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The deducted and collected amounts are float, one row per TAN and section.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint34a]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[TAN] [nvarchar](10) NULL," &
                               "[SectionName] [nvarchar](max) NULL," &
                               "[NatureOfPayment] [nvarchar](max) NULL," &
                               "[TotalAmtOfPayment] [float] NULL," &
                               "[TotalAmtOnWhichTaxDeducted] [float] NULL," &
                               "[TotalAmtOnWhichTaxDeductedSplRate] [float] NULL," &
                               "[AmountOfTaxDeductedOrCollected] [float] NULL," &
                               "[TotalAmtOnWhichTaxDeductedLessSplRate] [float] NULL," &
                               "[TaxDeductedSplRate] [float] NULL," &
                               "[TDSNotDeposited] [float] NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The due and actual furnishing dates are 10-character text.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint34b]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[TAN] [nvarchar](10) NULL," &
                               "[TypeOfForm] [nvarchar](max) NULL," &
                               "[DueDateOfFurnishing] [nvarchar](10) NULL," &
                               "[DateOfFurnishing] [nvarchar](10) NULL," &
                               "[WhetherYesNo] [nvarchar](10) NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This table has one interest row per TAN.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint34c]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[TAN] [nvarchar](10) NULL," &
                               "[AmountOfInterest] [float] NULL," &
                               "[AmountPaid] [float] NULL," &
                               "[DateOfPayment] [nvarchar](10) NULL" & ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Description is not in this list. It is added by the ALTER near the top on a later call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDProfitIncluded]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[RelevantSection] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL" & ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Explicit "& _" line continuation and implicit continuation after "&" are both valid
        ' here, so the mix does not change the resulting string.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDProfitSection41]" & _
                               "([AssesseeNo] [bigint] NOT NULL," & _
                               "[AY] [nvarchar](10) NOT NULL," & _
                               "[NameOfParty] [nvarchar](max) NULL," & _
                               "[AmountOfIncome] [float] NULL," & _
                               "[SectionName] [nvarchar](100) NULL," & _
                               "[DescriptionOfTransaction] [nvarchar](max) NULL," & _
                               "[Computation] [nvarchar](max) NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This table has the yield columns and a Unit column, for raw materials.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDRawMaterial]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[ItemName] [nvarchar](max) NULL," &
                               "[Unit] [nvarchar](max) NULL," &
                               "[OpeningStock] [float] NULL," &
                               "[PurchaseDuringTheYear] [float] NULL," &
                               "[ConsumptionDuringYear] [float] NULL," &
                               "[SaleDuringTheYear] [float] NULL," &
                               "[ClosingStock] [float] NULL," &
                               "[YieldOfFinishProduct] [float] NULL," &
                               "[YieldPercentage] [float] NULL," &
                               "[ShortageOrExcess] [float] NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the plural-named raw materials table, which uses numeric(18, 0) quantities
        ' instead of float. For example, a yield of 92.5 is stored as 93.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDRawMaterials]" &
                               "([AssesseeNo] [bigint] NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[ItemName] [nvarchar](max) NULL," &
                               "[OpeningStock] [numeric](18, 0) NULL," &
                               "[PurchasePreviousYr] [numeric](18, 0) NULL," &
                               "[ConsumptionPreviousYr] [numeric](18, 0) NULL," &
                               "[SalesPreviousYr] [numeric](18, 0) NULL," &
                               "[ClosingStock] [numeric](18, 0) NULL," &
                               "[FinishedProdYield] [numeric](18, 0) NULL," &
                               "[PercentYield] [numeric](18, 0) NULL," &
                               "[ShortageOrExcess] [numeric](18, 0) NULL," &
                               "[UnitOfMeasure] [nvarchar](max) NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' PAN is 10 characters here, while Aadhar is added by a separate ALTER.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDRelatedPartyTransaction]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[NameOfRelatedParty] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[Relation] [nvarchar](max) NULL," &
                               "[NatureOfTransaction] [nvarchar](max) NULL," &
                               "[PaymentMade] [float] NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This stores the clause, section and liability nature as unlimited text.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDSection43B]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Clause] [nvarchar](max) NULL," &
                               "[SectionName] [nvarchar](max) NULL," &
                               "[NatureOfLibility] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' CostOfAcq is text, not a number, while ConvertedAmount is float.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDStockInTrade]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[CapitalAsset] [nvarchar](max) NULL," &
                               "[DateOfAcquisition] [nvarchar](10) NULL," &
                               "[CostOfAcq] [nvarchar](max) NULL," &
                               "[ConvertedAmount] [float] NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is a description-and-amount pair for sums paid to employees.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDSumPaidToEmployees]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[Description] [nvarchar](max) NULL," &
                               "[Amount] [float] NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Every column of FormAuditReportMaster may be NULL, including AssesseeNo, and no key is
        ' declared.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FormAuditReportMaster]" &
                              "([AssesseeNo] [bigint] NULL," &
                               "[FY] [nvarchar](10) NULL," &
                               "[GroupOrNot] [nvarchar](100) NULL," &
                                "[ExaminedYear] [nvarchar](100) NULL," &
                               "[AccountType] [nvarchar](max) NULL," &
                               "[AssesseeName] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](100) NULL," &
                               "[Address] [nvarchar](max) NULL," &
                               "[HeadOfficeLocation] [nvarchar](max) NULL," &
                               "[NoOfBranches] [nvarchar](100) NULL," &
                               "[Remark] [nvarchar](max) NULL," &
                               "[Point3aCii2] [nvarchar](max) NULL," &
                               "[Place] [nvarchar](max) NULL," &
                               "[SignedDate] [nvarchar](100) NULL," &
                               "[SignName] [nvarchar](max) NULL," &
                               "[SignAddress] [nvarchar](max) NULL," &
                               "[MembershipNo] [nvarchar](100) NULL," &
                               "[GroupOrNot2] [nvarchar](100) NULL," &
                               "[ConductedByName] [nvarchar](max) NULL," &
                               "[Provision1] [nvarchar](max) NULL," &
                               "[ProvisionDate] [nvarchar](100) NULL," &
                               "[AuditAccountType] [nvarchar](100) NULL," &
                               "[Status] [nvarchar](100) NULL," &
                               "[NegativeList] [nvarchar](max) NULL," &
                               "[FirmRegNo] [nvarchar](max) NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' ID is an IDENTITY(1,1) clustered key. The FormNo3CANew batch near the top widens the
        ' text columns of a table made here on a later call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FormNo3CANew]" &
                                "([ID] [int] IDENTITY(1,1) NOT NULL," &
                                "[AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[txtCompName] [nvarchar](250) NULL," &
                               "[txtAddress1] [nvarchar](max) NULL," &
                               "[txtAddress2] [nvarchar](max) NULL," &
                               "[txtCity] [nvarchar](250) NULL," &
                               "[txtPin] [nvarchar](10) NULL," &
                               "[cboCompanyState] [nvarchar](250) NULL," &
                               "[CompPAN] [nvarchar](10) NULL," &
                               "[CboIWe] [nvarchar](10) NULL," &
                               "[CboConductedBy] [nvarchar](10) NULL," &
                               "[cboMyOurTheir] [nvarchar](10) NULL," &
                               "[ConductedBy] [nvarchar](Max) NULL," &
                               "[Act] [nvarchar](100) NULL," &
                               "[ReportDate] [nvarchar](10) NULL," &
                               "[BeginingFrom] [nvarchar](10) NULL," &
                               "[EndingOn] [nvarchar](10) NULL," &
                               "[BalanceSheetAt] [nvarchar](100) NULL," &
                               "[cboPLIncomeExpenditure1] [nvarchar](100) NULL," &
                               "[cboPLIncomeExpenditure2] [nvarchar](100) NULL," &
                               "[cboCAName2] [nvarchar](250) NULL," &
                               "[txtCAFirstName] [nvarchar](100) NULL," &
                               "[txtCAMiddleName] [nvarchar](100) NULL," &
                               "[txtCALastName] [nvarchar](100) NULL," &
                               "[txtCADesignation] [nvarchar](100) NULL," &
                               "[txtCAFirmName] [nvarchar](250) NULL," &
                               "[txtMemberShipNo] [nvarchar](50) NULL," &
                               "[txtFRN] [nvarchar](100) NULL," &
                               "[txtCAAddress1] [nvarchar](max) NULL," &
                               "[txtCAAddress2] [nvarchar](max) NULL," &
                               "[txtCACity] [nvarchar](250) NULL," &
                               "[txtCAPin] [nvarchar](10) NULL," &
                               "[cboCAState] [nvarchar](250) NULL," &
                               "[FormPlace] [nvarchar](250) NULL," &
                                "[FormDate] [nvarchar](10) NULL," &
                                 "CONSTRAINT [PK_FormNo3CANew] PRIMARY KEY CLUSTERED" &
                                "([ID] Asc)" &
                                "WITH " &
                                "(PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON)" &
                         ");"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' ObservationCode and SrNo are ints, and the text is unlimited.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FormNo3CAObservation]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[SrNo] [int] NULL," &
                               "[ObservationCode] [int] NULL," &
                               "[Observation] [nvarchar](max) NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' AssesseeNo is float here rather than bigint. Joins with other tables on AssesseeNo
        ' compare across types.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FormNo3CBNew]" &
                                "([ID] [int] IDENTITY(1,1) NOT NULL," &
                               "[AssesseeNo] [float] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[cboIWe1] [nvarchar](10) NULL," &
                               "[mskBSDate] [nvarchar](10) NULL," &
                               "[cboPLExpenditure1] [nvarchar](100) NULL," &
                               "[txtBeginningFrom] [nvarchar](10) NULL," &
                               "[txtEndingOn] [nvarchar](10) NULL," &
                               "[txtCompFirstName] [nvarchar](100) NULL," &
                               "[txtCompMiddleName] [nvarchar](100) NULL," &
                               "[txtCompLastName] [nvarchar](100) NULL," &
                               "[txtCompAddress1] [nvarchar](max) NULL," &
                               "[txtCompAddress2] [nvarchar](max) NULL," &
                               "[txtCompCity] [nvarchar](250) NULL," &
                               "[txtCompPin] [nvarchar](10) NULL," &
                               "[cboCompanyState] [nvarchar](250) NULL," &
                               "[txtCompPAN] [nvarchar](10) NULL," &
                               "[cboIWe2] [nvarchar](10) NULL," &
                               "[cboPLExpenditure2] [nvarchar](100) NULL," &
                               "[txtHeadOfficeAt] [nvarchar](max) NULL," &
                               "[txtBranchNo] [nvarchar](50) NULL," &
                               "[cboIWe3] [nvarchar](10) NULL," &
                               "[txtObservation1] [nvarchar](max) NULL," &
                               "[cboIWe4] [nvarchar](10) NULL," &
                               "[cboMyOur1] [nvarchar](10) NULL," &
                               "[cboMyOur2] [nvarchar](10) NULL," &
                               "[cboMyOur3] [nvarchar](10) NULL," &
                               "[cboMyOur4] [nvarchar](10) NULL," &
                               "[cboMyOur5] [nvarchar](10) NULL," &
                               "[cboMeUs1] [nvarchar](10) NULL," &
                               "[txtYearEnd] [nvarchar](10) NULL," &
                               "[cboPLExpenditure3] [nvarchar](100) NULL," &
                               "[cboProfitLoss] [nvarchar](50) NULL," &
                               "[cboDefit] [nvarchar](50) NULL," &
                               "[cboMyOur6] [nvarchar](10) NULL," &
                               "[cboMyOur7] [nvarchar](10) NULL," &
                               "[cboMeUs2] [nvarchar](10) NULL," &
                               "[cboCAName2] [nvarchar](250) NULL," &
                               "[txtCAFirstName] [nvarchar](100) NULL," &
                               "[txtCAMiddleName] [nvarchar](100) NULL," &
                               "[txtCALastName] [nvarchar](100) NULL," &
                               "[txtCAFirmName] [nvarchar](250) NULL," &
                               "[txtCAAddress1] [nvarchar](max) NULL," &
                               "[txtCAAddress2] [nvarchar](max) NULL," &
                               "[txtCACity] [nvarchar](250) NULL," &
                               "[txtCAPin] [nvarchar](15) NULL," &
                               "[txtCAState] [nvarchar](250) NULL," &
                               "[txtCAMemNo] [nvarchar](50) NULL," &
                               "[txtCAFRN] [nvarchar](50) NULL," &
                               "[txtPlace] [nvarchar](100) NULL," &
                               "[mskDate] [nvarchar](10) NULL," &
                               "[txtCADesignation] [nvarchar](250) NULL," &
                               "CONSTRAINT [PK_FormNo3CBNew] PRIMARY KEY CLUSTERED" &
                                "([ID] Asc)" &
                                "WITH " &
                                "(PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON)" &
                         ");"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the 3CB observation table, with the same layout as the 3CA one.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FormNo3CBObservation]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[SrNo] [int] NULL," &
                               "[ObservationCode] [int] NULL," &
                               "[Observation] [nvarchar](max) NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing


        ' The amount column is NatureOfAmount, stored as float.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint29Aa]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[NatureOfIncome] [nvarchar](max) NULL," &
                               "[NatureOfAmount] [float] NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This has the same layout as Point29Aa.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint29Ba]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[NatureOfIncome] [nvarchar](max) NULL," &
                               "[NatureOfAmount] [float] NULL" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' All adjustment amounts and the expected date are text.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint30Aa]" & _
                               "([AssesseeNo] [bigint] NOT NULL," & _
                               "[AY] [nvarchar](10) NOT NULL," & _
                               "[UnderSec92CE] [nvarchar](max) NULL," &
                               "[PrimaryAdjAmt] [nvarchar](max) NULL ," &
                               "[ExcessRepatriatedAmt] [nvarchar](max) Null," &
                               "[ImputedRepatriatedAmt] [nvarchar](max) Null," &
                               "[ImputedInterestIncome][nvarchar](max) Null," &
                               "[ExpectedDate] [nvarchar](max) Null" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Amt30PerEBITDA is the only float. The other amounts and years are text.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint30Ba]" & _
                               "([AssesseeNo] [bigint] NOT NULL," & _
                               "[AY] [nvarchar](10) NOT NULL," & _
                               "[NatureIncurredAmt] [nvarchar](max) NULL," &
                               "[EBITDAAmt] [nvarchar](max) NULL ," &
                               "[Amt30PerEBITDA][float] Null," &
                               "[Sec94BAssmntYearBfwd] [nvarchar](max) Null," &
                               "[Sec94BAmtBFwd][nvarchar](max) Null," &
                               "[Sec94BAssmntYearCfwd] [nvarchar](max) Null," &
                               "[Sec94BAmtCFwd] [nvarchar](max) Null " &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The interest amount is stored as text.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint30Ca]" & _
                               "([AssesseeNo] [bigint] NOT NULL," & _
                               "[AY] [nvarchar](10) NOT NULL," & _
                               "[NatureImpermissible] [nvarchar](max) NULL," &
                               "[Others] [nvarchar](max) Null," &
                               "[InterestExp94BAmt][nvarchar](max) Null" &
                               ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Receipt amounts and dates are unlimited text, so ordering or summing them needs
        ' conversion when read.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint31Ba]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[NameOfPayer] [nvarchar](max) NULL," &
                               "[AddressOfPayer] [nvarchar](max) NULL," &
                               "[PANOfPayer] [nvarchar](max) NULL," &
                               "[NatureOfTransaction] [nvarchar](max) NULL," &
                               "[ReceiptAmount] [nvarchar](max) NULL," &
                               "[ReceiptDate] [nvarchar](max) NULL" & ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the Bb variant without nature or date columns.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint31Bb]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[NameOfPayer] [nvarchar](max) NULL," &
                               "[AddressOfPayer] [nvarchar](max) NULL," &
                               "[PANOfPayer] [nvarchar](max) NULL," &
                               "[ReceiptAmount] [nvarchar](max) NULL" & ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' NameOfPayee is defined here. That is why the NameOfPayee ADD near the top is rejected
        ' for a table made by this statement.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint31Bc]" &
                               "([AssesseeNo] [bigint] NOT NULL," &
                               "[AY] [nvarchar](10) NOT NULL," &
                               "[NameOfPayee] [nvarchar](max) NULL  ," &
                               "[AddressOfPayee] [nvarchar](max) NULL," &
                               "[PANOfPayee] [nvarchar](max) NULL," &
                               "[NatureOfTransaction] [nvarchar](max) NULL," &
                               "[PaymentAmount] [nvarchar](max) NULL," &
                               "[PaymentDate] [nvarchar](max) NULL" & ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the Bd variant, with payee details and amount only.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDPoint31Bd]" &
                              "([AssesseeNo] [bigint] NOT NULL," &
                              "[AY] [nvarchar](10) NOT NULL," &
                              "[NameOfPayee] [nvarchar](max) NULL," &
                              "[AddressOfPayee] [nvarchar](max) NULL," &
                              "[PANOfPayee] [nvarchar](max) NULL," &
                              "[PaymentAmount] [nvarchar](max) NULL" & ")"

        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' All statement details are kept as unlimited text.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDFurnishStatemnt]" &
                                "([AssesseeNo] [bigint] NOT NULL," &
                                "[AY] [nvarchar](10) NOT NULL," &
                                "[EntityIdNumber] [nvarchar](max) NULL," &
                                "[FormType] [nvarchar](max) NULL," &
                                "[DueDateOfFurnish] [nvarchar](max) NULL," &
                                "[DateOfFurnish] [nvarchar](max) NULL," &
                                "[UnderSubSec286] [nvarchar](max) NULL," &
                                "[ListOrTransactions] [nvarchar](max) NULL" & ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This holds the alternate-report details as unlimited text per assessee and year.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDFurnishAltReportSec286]" &
                         "([AssesseeNo] [bigint] NOT NULL," &
                                                                      "[AY] [nvarchar](10) NOT NULL," &
                                                                      "[FurnishAltReport] [nvarchar](max) NULL," &
                                                                      "[NameOfParEntity] [nvarchar](max) NULL," &
                                                                      "[NameOfAltEntity] [nvarchar](max) NULL," &
                                                                      "[DateOfFurnish] [nvarchar](max) NULL" & ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing


        ' The GST break-up amounts are stored as text.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3cdBreakUpGST]" &
                         "([AssesseeNo] [bigint] NOT NULL," &
                                            "[AY] [nvarchar](10) NOT NULL," &
                                            "[TotAmtExp] [nvarchar](max) NULL," &
                                            "[GoodOrSerGST] [nvarchar](max) NULL," &
                                            "[CompSchme] [nvarchar](max) NULL," &
                                            "[OthRegEntities] [nvarchar](max) NULL," &
                                            "[RegEntities] [nvarchar](max) NULL," &
                                            "[ExpNonRegGST] [nvarchar](max) NULL" & ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The dividend amount and its date are text.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CDNatureOfDividend]" &
                        "([AssesseeNo] [bigint] NOT NULL," &
                                   "[AY] [nvarchar](10) NOT NULL," &
                                   "[AmountRecieved] [nvarchar](max) NULL," &
                                   "[ReceiptDate] [nvarchar](max) NULL" & ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' Eight clause columns are added to Form3CDMain in one statement, together or not at all.
        ' It runs after the Form3CDMain CREATE, so a table made in this call gets them at once.
        BriteRexMain.StrSql = "Alter Table [Form3CDMain] Add [cls43Date]nvarchar(max)NULL,[cls29Aa]nvarchar(max)NULL,[cls29Ba]nvarchar(max)NULL,[cls30A]nvarchar(max)NULL,[cls30B]nvarchar(max)NULL,[cls30Ca]nvarchar(max)NULL,[cls42]nvarchar(max)NULL,[cls43]nvarchar(max)NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing


        ' This has the same payment layout as the 40ai table without TaxDeducted. Aadhar and the
        ' address extras come from ALTERs near the top on a later call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CD21iiiA]" &
                               "([AssesseeNo] [bigint] NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[DateOfPayment] [nvarchar](10) NULL," &
                               "[AmountOfPayment] [float] NULL," &
                               "[NatureOfPayment] [nvarchar](max) NULL," &
                               "[NameOfPayee] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[Address1] [nvarchar](max) NULL," &
                               "[Address2] [nvarchar](max) NULL," &
                               "[City] [nvarchar](250) NULL," &
                               "[Pin] [nvarchar](15) NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This variant carries TaxDeducted and TaxDeposited as float.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[Form3CD21iiiB]" &
                               "([AssesseeNo] [bigint] NULL," &
                               "[AY] [nvarchar](10) NULL," &
                               "[DateOfPayment] [nvarchar](10) NULL," &
                               "[AmountOfPayment] [float] NULL," &
                               "[NatureOfPayment] [nvarchar](max) NULL," &
                               "[NameOfPayee] [nvarchar](max) NULL," &
                               "[PAN] [nvarchar](10) NULL," &
                               "[Address1] [nvarchar](max) NULL," &
                               "[Address2] [nvarchar](max) NULL," &
                               "[City] [nvarchar](250) NULL," &
                               "[Pin] [nvarchar](15) NULL," &
                               "[TaxDeducted] [float] NULL," &
                               "[TaxDeposited] [float] NULL" &
            ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' The leading space in the SQL text is harmless. The Form3CDDemandAndRefund CREATE above
        ' already has both columns, so this ADD changes only a table made without them.
        BriteRexMain.StrSql = " Alter Table [Form3CDDemandAndRefund] Add [StateName] [nvarchar](max) NULL,[OtherTaxLaw] [nvarchar](max) NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This runs after the Form3CDCreditDrawbacks CREATE, so DescriptionOth is added in the
        ' same call on a fresh database.
        BriteRexMain.StrSql = " Alter Table [Form3CDCreditDrawbacks] Add [DescriptionOth] [nvarchar](max) NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' DepRate2018 is already in the FinAssetNames CREATE above. This ADD acts only on a
        ' FinAssetNames made without it, which the count query below relies on.
        BriteRexMain.StrSql = "Alter Table [FinAssetNames] Add [DepRate2018]nvarchar(max)NULL"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' FinDepreciationAddition mirrors the Form3CD additions table, but with AddAmount in place
        ' of Amount and date columns that are unlimited text from the start.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinDepreciationAddition]" &
                                "([AssesseeNo] [bigint] NOT NULL," &
                                "[AY] [nvarchar](10) NOT NULL," &
                                "[DetailRowNo] [int] NULL," &
                                "[SrNo] [int] NULL," &
                                "[DateOfPurchase] [nvarchar](Max) NULL," &
                                "[DatePutToUse] [nvarchar](Max) NULL," &
                                "[AddAmount] [float] NULL," &
                                "[CENVAT] [float] NULL," &
                                "[ExchangeRate] [float] NULL," &
                                "[SubsidyGrant] [float] NULL," &
                                "[TotalAmount] [float] NULL" &
                                ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' This is the Fin-side deduction table, with DedAmount and an unlimited SaleDate.
        ' DeletionChk comes from the ALTER near the top on a later call.
        BriteRexMain.StrSql = "CREATE TABLE [dbo].[FinDepreciationDeduction]" &
                                "([AssesseeNo] [bigint] NOT NULL," &
                                "[AY] [nvarchar](10) NOT NULL," &
                                "[DetailRowNo] [int] NULL," &
                                "[SrNo] [int] NULL," &
                                "[SaleDate] [nvarchar](Max) NULL," &
                                "[DedAmount] [float] NULL" &
                                ")"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        cmdTPIT.ExecuteNonQuery()
        cmdTPIT = Nothing

        ' COUNT over a column counts only its non-null values. An aggregate with no GROUP BY
        ' returns exactly one row even on an empty table. Example: five rows with AssetBlock set
        ' and two with DepRate2018 set give AssetBlock = 5 and DepRate2018 = 2.
        BriteRexMain.StrSql = "Select count(AssetBlock) as AssetBlock,count(DepRate2018) as DepRate2018 from FinAssetNames"
        cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
        ' The reader is opened on the same shared connection as the commands. It must be closed
        ' before any other command runs on that connection.
        Dim drTPIT As SqlDataReader = cmdTPIT.ExecuteReader()
        ' Both counts are carried as strings, and Val turns them back into numbers below.
        Dim RowCount As String
        Dim DepRate2018 As String
        ' HasRows is true whenever the query ran, because of the single aggregate row.
        If drTPIT.HasRows Then
            drTPIT.Read()
            ' The count comes back as an integer and is turned into text such as "21" by ToString.
            RowCount = drTPIT.Item("AssetBlock").ToString
            DepRate2018 = drTPIT.Item("DepRate2018").ToString
        End If
        ' The reader is closed before the INSERT or UPDATE below, which use the same connection.
        ' Without this, the server-side reader would still occupy it when the next command runs.
        drTPIT.Close()
        ' A count of zero non-null AssetBlock values means the lookup has no usable rows, so the
        ' full standard list is inserted. Otherwise only the DepRate2018 column is adjusted.
        If Val(RowCount) <= 0 Then
            BriteRexMain.StrSql = Nothing
            ' Twenty-one INSERT statements are concatenated into one batch, each giving the block,
            ' the asset description, the older rate and the DepRate2018 rate. For example,
            ' computers carry 60 and 40. ID is not listed, so the identity column numbers the
            ' rows.
            BriteRexMain.StrSql = "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Building', 'All Residential buildings except hotels and boarding houses',5,5)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Building', 'Other than Residential buildings',10,10)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Building', 'Building at the Rate,Purely temporary erections such as wooden structures',100,40)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Furniture & Fittings', 'Furniture - Any furniture / fittings including electrical fittings',10,10)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Motor cars other than those used in a business of running them on hire',15,15)"
            ' ChrW(160) appends a non-breaking space inside the quoted description. That character
            ' is stored as part of AssetNames, so exact-text comparisons against this name must
            ' include it.
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Motor buses/taxies/lorries used in a business of running them on hire,Moulds used in plastic and rubber factories,P&M used in semi-conductor industry" & ChrW(160) & "'," &
                     "30,30)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Motor buses/taxies/lorries used in a business of running them on hire, acquired on or after the 23/08/2019 but before the 01/04/2020 and is put to use before the 01/04/2020',15,45)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Aero planes-Aero engines,Commercial vehicle ,Specified lifesaving medical equipment',40,40)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'P&M at the rate (New commercial vehicle )',50,40)"
            ' Here too the description ends with the non-breaking space, followed by the two rates
            ' 60 and 40.
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Computers and computer software,Books owned by professional,Gas cylinder , valves and regulators. Direct fire glass melting furnaces, Plant used in filed operations distribution" & ChrW(160) & "'," &
                     "60,40)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Energy saving and renewal energy devices, Rollers used in flour mills and sugar works, Rolling mill rolls used in iron and steel industry" & ChrW(160) & "'," &
                     "80,40)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'P&M  a water treatment system and put to use for the purpose of business of providing infrastructure facility u/s 80-IA(4)(i)',100,40)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Wooden parts used in artificial silk manufacturing machinery" & ChrW(160) & "',100,40)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Cinematograph films- bulbs of studio lights',100,40)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Mach factories-wooden match frames" & ChrW(160) & "',100,40)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Windnig ropes , Tubes , haulage ropes and sand stowing pipes, and safety lamps used in mines and quarries',100,40)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Salt works-Salt pans, reservoirs and condensers , etc. made of earthy, sandy or clayey material or any other similar material" & ChrW(160) & "'," &
                     "100,40)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Books owned by assesses carrying on a profession , being annual publications',100,40)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Water pollution, Air Pollution control equipment, control equipment, solid waste control equipment, solid waste recycling and resource recovery systems." & ChrW(160) & "',100,40)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Ships', 'Ocean going ships,Vessels ordinarily operating on inland waters, not covered in below items',20,20)"
            BriteRexMain.StrSql = BriteRexMain.StrSql & "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Intangible Assets', 'Know-how, patents, copyrights, trademarks, licences, franchisees or any other business or commercial rights of similar nature" & ChrW(160) & "'," &
                     "25,25)"
            ' All 21 rows go to the server in this one call, and this code opens no transaction
            ' around them.
            cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
            cmdTPIT.ExecuteNonQuery()
            cmdTPIT = Nothing
        Else
            ' Rows exist, but none has a DepRate2018 value, so the column is filled from
            ' DepreciationRate and then capped. When the count of non-null DepRate2018 values is
            ' between 1 and 21, the ElseIf branch below runs instead.
            If Val(DepRate2018) <= 0 Then
                ' This copies each row's older rate into DepRate2018. Both columns are text, so
                ' the value is copied unchanged.
                BriteRexMain.StrSql = "UPDATE FinAssetNames SET DepRate2018=DepreciationRate"
                cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
                cmdTPIT.ExecuteNonQuery()
                cmdTPIT = Nothing

                ' DepRate2018 is nvarchar and 40 is int. Because int has higher precedence, the
                ' server compares the values numerically after converting the text. Trace: '100'
                ' becomes 40, '60' becomes 40, and '15' stays 15. A stored value that is not a
                ' number makes the conversion, and so this UPDATE, fail.
                BriteRexMain.StrSql = "UPDATE FinAssetNames SET DepRate2018=40 where DepRate2018>40"
                cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
                cmdTPIT.ExecuteNonQuery()
                cmdTPIT = Nothing
            ElseIf Val(DepRate2018) <= 21 Then
                ' This is the same motor bus row as in the full list, with rates 15 and 45. It is
                ' inserted on its own for a table that already holds other rows.
                BriteRexMain.StrSql = "INSERT [dbo].[FinAssetNames] ([AssetBlock], [AssetNames], [DepreciationRate],[DepRate2018]) VALUES ('Plant & Machinery', 'Motor buses/taxies/lorries used in a business of running them on hire, acquired on or after the 23/08/2019 but before the 01/04/2020 and is put to use before the 01/04/2020',15,45)"
                cmdTPIT = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
                cmdTPIT.ExecuteNonQuery()
                cmdTPIT = Nothing
            End If
        End If
    End Sub

End Class
