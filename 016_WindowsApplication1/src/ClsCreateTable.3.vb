' Brings a MySQL database up to a fixed column layout by running a long series of ALTER TABLE
' statements over the shared connection BriteRexMain.cnTPITMysql. Each statement is written into
' the shared field BriteRexMain.StrSql and run through a fresh MySqlCommand. The schema method
' runs under On Error Resume Next, so a statement that fails, for example because its column
' already exists, is skipped and the next one still runs. Running it again on a database that
' already has the columns therefore ends without an exception. A separate private helper passes
' work to a clsListItem instance.
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Data.Odbc
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ClsCreateTable

    ''' <summary>
    ''' Creates a new clsListItem and calls its SetNewTaxRegimeIfCheckBlank on that object, so no
    ''' clsListItem state carries over between calls of this helper.
    ''' </summary>
    Private Shared Sub UpdateNewTaxRegimeTable()
        Dim ObjListItem As New clsListItem
        ObjListItem.SetNewTaxRegimeIfCheckBlank()
    End Sub

    ''' <summary>
    ''' Adds columns to many existing tables, one ALTER TABLE per step. Except for the
    ''' add-then-modify pair on AssessedAmt, the steps do not depend on each other, so their order
    ''' hardly matters. BriteRexMain.StrSql keeps the last statement after the sub returns. The
    ''' connection is opened here if needed but is not closed by this sub.
    ''' </summary>
    Public Shared Sub CreateTableFinancialDesktopMySql()
        ' Every runtime error from here on, including MySQL errors for a duplicate column or a
        ' missing table, moves execution to the next statement, and the caller gets no error.
        ' Nothing in the sub reads Err, so a failed step cannot be told apart from a skipped one.
        On Error Resume Next
        ' The connection is opened only when its state is not Open. If Open itself fails, the
        ' error is suppressed, every ExecuteNonQuery below fails in turn, and the sub returns with
        ' no columns added.
        If BriteRexMain.cnTPITMysql.State <> ConnectionState.Open Then BriteRexMain.cnTPITMysql.Open()

        ' A command is created per statement against the same shared connection; the text is
        ' copied from StrSql when the command is built, so overwriting StrSql afterwards does not
        ' affect it.
        BriteRexMain.StrSql = "alter table FormNo3CANew Add COLUMN txtCAPAN3CA nvarchar (100) NULL"
        Dim cmd4 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd4.ExecuteNonQuery()
        ' Setting the variable to Nothing only drops this local reference; each later step
        ' declares its own command variable.
        cmd4 = Nothing

        BriteRexMain.StrSql = "alter table FormNo3CBNew Add COLUMN txtCAPAN3CB nvarchar (100) NULL"
        Dim cmd5 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd5.ExecuteNonQuery()
        cmd5 = Nothing

        ' Backtick-quoted names let MySQL accept identifiers regardless of case or reserved words.
        ' Both columns are added in one statement, so if either already exists MySQL rejects the
        ' whole statement and neither is added.
        BriteRexMain.StrSql = "Alter TABLE `FinPLIndOrHUF` Add COLUMN `IntraDayTurnover` numeric(18, 0) NULL, Add COLUMN `IntraDayIncome` numeric(18, 0) NULL"
        Dim cmd6 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd6.ExecuteNonQuery()
        cmd6 = Nothing

        ' The missing space before numeric is accepted because the closing backtick already ends
        ' the identifier.
        BriteRexMain.StrSql = "Alter TABLE `FinPLFirm` Add COLUMN `IntraDayTurnover`numeric(18, 0) Null, Add COLUMN `IntraDayIncome` numeric(18, 0) Null"
        Dim cmd7 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd7.ExecuteNonQuery()
        cmd7 = Nothing

        BriteRexMain.StrSql = "Alter TABLE `FinBSIndOrHUF` Add COLUMN `AdvITAct` numeric(18, 0) Null,Add COLUMN `AdvOther` numeric(18, 0) Null"
        Dim cmd8 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd8.ExecuteNonQuery()
        cmd8 = Nothing

        ' The COLUMN keyword is optional in MySQL, so "add clause44" has the same effect as "Add
        ' COLUMN clause44".
        BriteRexMain.StrSql = "alter table Form3CDMain add clause44 nvarchar(100) Null"
        Dim cmd9 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd9.ExecuteNonQuery()
        cmd9 = Nothing

        ' numeric(18, 0) holds whole numbers of up to 18 digits; any fractional part is rounded
        ' away on storage.
        BriteRexMain.StrSql = "alter table FinDepreciationSheet add  PropAggDep numeric(18, 0) Null"
        Dim cmd10 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd10.ExecuteNonQuery()
        cmd10 = Nothing

        BriteRexMain.StrSql = "alter table FormNo3CANew add Other_Act nvarchar(500) Null"
        Dim cmd11 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd11.ExecuteNonQuery()
        cmd11 = Nothing

        ' The CB3Aadhar and CD3Aadhar columns go to different tables in separate statements, so
        ' one failing does not stop the other.
        BriteRexMain.StrSql = "alter table FormNo3CBNew add CB3Aadhar nvarchar(100) Null"
        Dim cmd4B As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd4B.ExecuteNonQuery()
        cmd4B = Nothing

        BriteRexMain.StrSql = "alter table Form3CDMain add CD3Aadhar nvarchar(100) Null"
        Dim cmd5B As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd5B.ExecuteNonQuery()
        cmd5B = Nothing

        BriteRexMain.StrSql = "alter table FormNo3CANew add CA3DateofSigning nvarchar(100) Null"
        Dim cmd6B As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd6B.ExecuteNonQuery()
        cmd6B = Nothing

        ' Each Aadhar column gets its own statement, so a table that already has the column, or
        ' does not exist, affects only its own step.
        BriteRexMain.StrSql = "alter table Form3CDPoint31a Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd14 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd14.ExecuteNonQuery()
        cmd14 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDPoint31bNew Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd15 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd15.ExecuteNonQuery()
        cmd15 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDPoint31d Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd16 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd16.ExecuteNonQuery()
        cmd16 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDPoint31e Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd17 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd17.ExecuteNonQuery()
        cmd17 = Nothing

        ' NameOfPayee, DeletionChk and, further down, Aadhar are added to Form3CDPoint31Bc in
        ' three separate statements, so each can succeed or fail independently.
        BriteRexMain.StrSql = "alter table Form3CDPoint31Bc add NameOfPayee nvarchar(200) Null"
        Dim cmdNew As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmdNew.ExecuteNonQuery()
        cmdNew = Nothing

        BriteRexMain.StrSql = "alter table Form3CDPoint31Bc add DeletionChk nvarchar(200) Null"
        Dim cmdDel As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmdDel.ExecuteNonQuery()
        cmdDel = Nothing

        ' If AssessedAmt already exists this add fails silently. The modify that follows still
        ' runs and redefines the column as nvarchar(100) NULL, so an older column of another type
        ' is converted.
        BriteRexMain.StrSql = "alter table Form3CDLandBuildingTransfer add AssessedAmt nvarchar(100) Null"
        Dim cmdAss As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmdAss.ExecuteNonQuery()
        cmdAss = Nothing

        ' This step must come after the add: on a database without the column, a modify run first
        ' would fail, and only the add would then create it.
        BriteRexMain.StrSql = "ALTER TABLE Form3CDLandBuildingTransfer modify AssessedAmt nvarchar(100) Null"
        Dim cmdModAss As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmdModAss.ExecuteNonQuery()
        cmdModAss = Nothing

        ' Country, PostOffice and AddArea on Form3CDMain are three separate statements, unlike the
        ' combined multi-column statements used for other tables, so any one can be added even if
        ' another already exists.
        BriteRexMain.StrSql = "alter table Form3CDMain add Country nvarchar (200) Null"
        Dim cmdMain1 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmdMain1.ExecuteNonQuery()
        cmdMain1 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDMain add PostOffice nvarchar (100) Null"
        Dim cmdMain2 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmdMain2.ExecuteNonQuery()
        cmdMain2 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDMain add AddArea nvarchar (200) Null"
        Dim cmdMain3 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmdMain3.ExecuteNonQuery()
        cmdMain3 = Nothing

        ' All five depreciation columns are in one statement: if any of them already exists, MySQL
        ' rejects the statement and none of the five is added. decimal and numeric are the same
        ' type in MySQL.
        BriteRexMain.StrSql = "alter table Form3CDDepreciationMain add AddPutToUseLess180Day decimal(18, 0) Null,Add AddPutToUseMore180Day decimal(18, 0) Null,Add Deletionmore180day decimal(18, 0) Null,Add Deletionless180day decimal(18, 0) Null,Add OthAdjust decimal(18, 0) Null"
        Dim cmdDepMain As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmdDepMain.ExecuteNonQuery()
        cmdDepMain = Nothing

        BriteRexMain.StrSql = "alter table Form3CDDepreciationMain add adjustmentWDVIntan decimal(18, 0) Null"
        Dim cmdDepMain2 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmdDepMain2.ExecuteNonQuery()
        cmdDepMain2 = Nothing

        ' DeletionChk is sized nvarchar(10) here and in FinDepreciationDeduction, but
        ' nvarchar(200) on Form3CDPoint31Bc.
        BriteRexMain.StrSql = "alter table Form3CDDepreciationDeduction add DeletionChk nvarchar(10) Null"
        Dim cmdDepD As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmdDepD.ExecuteNonQuery()
        cmdDepD = Nothing

        BriteRexMain.StrSql = "alter table FinDepreciationDeduction add DeletionChk nvarchar(10) Null"
        Dim cmdHome As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmdHome.ExecuteNonQuery()
        cmdHome = Nothing

        ' Six address columns are added in a single statement. On a table that already has any one
        ' of them, none of the six is added, and the error is suppressed.
        BriteRexMain.StrSql = "alter table FormNo3CANew Add COLUMN CA3District nvarchar (200) NULL, Add COLUMN CA3Postoffice nvarchar (200) NULL,Add COLUMN CA3Country nvarchar (200) NULL,Add COLUMN CA3VerDistrict nvarchar (200) NULL,Add COLUMN CA3VerPostoffice nvarchar (200) NULL,Add COLUMN CA3VerCountry nvarchar (200) NULL"
        Dim cmd18 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd18.ExecuteNonQuery()
        cmd18 = Nothing

        BriteRexMain.StrSql = "alter table FormNo3CBNew Add COLUMN CB3District nvarchar (200) NULL,Add COLUMN CB3Postoffice nvarchar (200) NULL,Add COLUMN CB3Country nvarchar (200) NULL,Add COLUMN CB3VerDistrict nvarchar (200) NULL,Add COLUMN CB3VerPostoffice nvarchar (200) NULL,Add COLUMN CB3VerCountry nvarchar (200) NULL"
        Dim cmd19 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd19.ExecuteNonQuery()
        cmd19 = Nothing

        ' The 40a(i) and 40a(ii) tables each come in a "TaxNotDeducted" and a "TaxDeductedNotPaid"
        ' variant, and every variant gets the same Aadhar column in its own statement.
        BriteRexMain.StrSql = "alter table Form3CD40aiDetailsTaxNotDeducted Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd20 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd20.ExecuteNonQuery()
        cmd20 = Nothing

        BriteRexMain.StrSql = "alter table Form3CD40aiDetailsTaxDeductedNotPaid Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd21 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd21.ExecuteNonQuery()
        cmd21 = Nothing

        BriteRexMain.StrSql = "alter table Form3CD40aiiDetailsTaxNotDeducted Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd22 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd22.ExecuteNonQuery()
        cmd22 = Nothing

        BriteRexMain.StrSql = "alter table Form3CD40aiiDetailsTaxDeductedNotPaid Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd23 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd23.ExecuteNonQuery()
        cmd23 = Nothing

        ' The names Form3CD21iiiA and Form3CD21iiib differ in case. Whether MySQL treats table
        ' names case-sensitively depends on the server setting, so these strings must match the
        ' tables as they were created.
        BriteRexMain.StrSql = "alter table Form3CD21iiiA Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd24 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd24.ExecuteNonQuery()
        cmd24 = Nothing

        BriteRexMain.StrSql = "alter table Form3CD21iiib Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd25 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd25.ExecuteNonQuery()
        cmd25 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDDisallowance40A3_A Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd26 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd26.ExecuteNonQuery()
        cmd26 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDDisallowance40A3_B Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd27 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd27.ExecuteNonQuery()
        cmd27 = Nothing

        ' Each of these single-column statements adds an nvarchar(200) NULL column, so existing
        ' rows get NULL in the new column.
        BriteRexMain.StrSql = "alter table Form3CDRelatedPartyTransaction Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd28 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd28.ExecuteNonQuery()
        cmd28 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDPoint28 Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd29 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd29.ExecuteNonQuery()
        cmd29 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDPoint29 Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd30 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd30.ExecuteNonQuery()
        cmd30 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDPoint30 Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd31 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd31.ExecuteNonQuery()
        cmd31 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDPoint31Ba Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd32 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd32.ExecuteNonQuery()
        cmd32 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDPoint31Bb Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd33 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd33.ExecuteNonQuery()
        cmd33 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDPoint31Bc Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd34 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd34.ExecuteNonQuery()
        cmd34 = Nothing

        BriteRexMain.StrSql = "alter table Form3CDPoint31Bd Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd35 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd35.ExecuteNonQuery()
        cmd35 = Nothing

        ' Form3CDPoint31b is a different table from Form3CDPoint31bNew, which was altered earlier,
        ' and each gets its own Aadhar column.
        BriteRexMain.StrSql = "alter table Form3CDPoint31b Add COLUMN Aadhar nvarchar (200) NULL"
        Dim cmd36 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd36.ExecuteNonQuery()
        cmd36 = Nothing

        ' Aadhar and three address columns are added in one statement, so any one of them already
        ' existing blocks all four.
        BriteRexMain.StrSql = "alter table Form3CDBooksMaintained Add COLUMN Aadhar nvarchar (200) NULL, Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL"
        Dim cmd37 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd37.ExecuteNonQuery()
        cmd37 = Nothing

        ' State is not among the columns added here, unlike the 40a and 21 tables that follow.
        BriteRexMain.StrSql = "alter table Form3CDLandBuildingTransfer Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL"
        Dim cmd38 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd38.ExecuteNonQuery()
        cmd38 = Nothing

        ' Four address columns per table: Country, PostOffice, AddArea and State. Each table's
        ' statement either adds all four or, if any already exists, none.
        BriteRexMain.StrSql = "alter table Form3CD40aiDetailsTaxNotDeducted Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL, Add COLUMN State nvarchar (200) NULL"
        Dim cmd39 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd39.ExecuteNonQuery()
        cmd39 = Nothing

        BriteRexMain.StrSql = "alter table Form3CD40aiDetailsTaxDeductedNotPaid Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL ,Add COLUMN State nvarchar (200) NULL"
        Dim cmd40 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd40.ExecuteNonQuery()
        cmd40 = Nothing

        BriteRexMain.StrSql = "alter table Form3CD40aiiDetailsTaxNotDeducted Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL, Add COLUMN State nvarchar (200) NULL"
        Dim cmd41 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd41.ExecuteNonQuery()
        cmd41 = Nothing

        BriteRexMain.StrSql = "alter table Form3CD40aiiDetailsTaxDeductedNotPaid Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL, Add COLUMN State nvarchar (200) NULL"
        Dim cmd42 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd42.ExecuteNonQuery()
        cmd42 = Nothing

        BriteRexMain.StrSql = "alter table Form3CD21iiiA Add COLUMN  Country nvarchar (200) NULL, Add COLUMN PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL, Add COLUMN State nvarchar (200) NULL"
        Dim cmd43 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd43.ExecuteNonQuery()
        cmd43 = Nothing

        BriteRexMain.StrSql = "alter table Form3CD21iiib Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL ,Add COLUMN State nvarchar (200) NULL"
        Dim cmd44 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd44.ExecuteNonQuery()
        cmd44 = Nothing

        ' This table gets Aadhar together with the four address columns in one statement, whereas
        ' the other tables got Aadhar in a statement of its own, so here a duplicate address
        ' column also blocks the Aadhar column.
        BriteRexMain.StrSql = "alter table Form3CDAmountInadmissible40a Add COLUMN Aadhar nvarchar (200) NULL, Add COLUMN   Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL ,Add COLUMN State nvarchar (200) NULL"
        Dim cmd45 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd45.ExecuteNonQuery()
        cmd45 = Nothing

        ' Form3CDPoint30 got Aadhar in its own earlier statement, so that column is independent of
        ' whether these three address columns can be added.
        BriteRexMain.StrSql = "alter table Form3CDPoint30 Add COLUMN  Country nvarchar (200) NULL, Add COLUMN  PostOffice nvarchar (200) NULL, Add COLUMN AddArea nvarchar (200) NULL "
        Dim cmd46 As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
        cmd46.ExecuteNonQuery()
        cmd46 = Nothing

    End Sub

End Class
