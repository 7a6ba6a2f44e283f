' Brings the database schema up to the program's current version on either SQL Server or MySQL,
' with the shared blnIsMySql flag choosing the engine. UpdateDataBase reads the stored Minor
' version from DatabaseVersion and runs the create-table and add-column routines when it is below
' the target. It then applies data fixes gated on older versions, writes the new version back, and
' moves UDIN rows and rebuilds ITRUTaxDetails. SQL is built as text in the shared StrSql and run
' through RunSql or GetReader helpers, with text values quoted through SqlText.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class ClsCreateTable
    Public Shared dtBusCode As New DataTable


    Public Shared Sub UpdateDatabaseNew()
        On Error GoTo l1
        StrSql = "Select Version,Minor from DatabaseVersion"
        Exit Sub
l1:
        CreateTable()
        AddColumnTable()
    End Sub
    Public Shared Sub UpdateDataBase()
        Dim intCurrentversion As Integer
        ' Target Minor version; a stored Minor of 330, for example, is below 339, so the create
        ' routines run and the row is rewritten to 339.
        Dim intNewversion As Integer = 339
        Dim strcurrentVersion As String = ""

        On Error GoTo l1
        StrSql = "Select Version,Minor from DatabaseVersion"
        If blnIsMySql = False Then
            Dim dtr As SqlDataReader
            dtr = GetReader(StrSql)
            If dtr.HasRows Then
                dtr.Read()
                ' Val turns an empty or non-numeric Minor into 0, so a missing value counts as the
                ' oldest version and triggers every gated step.
                intCurrentversion = Val(dtr("Minor").ToString)
                strcurrentVersion = dtr("Version").ToString
            End If
            dtr.Close()
            ' An empty Version means no row was read, so the full SQL Server schema is created
            ' through clsCreateDataBase before the upgrade routines run.
            If strcurrentVersion = "" Then
                Dim c As New clsCreateDataBase
                c.CreateSQLTable(strRegConnectionString)
            End If
            If intCurrentversion < intNewversion Then
                CreateTable()
                AddColumnTable()
                CreateTableFinancialDesktop()
                ' Relabels the old dividend income head only for databases older than Minor 300.
                If intCurrentversion < 300 Then
                    StrSql = "update SchedulePTI set IncomeHead='Dividend' where IncomeHead='Dividend (referred to in section 115O)'"
                    RunSql(StrSql)
                End If
            End If
        Else
            Dim dtr As MySqlDataReader
            dtr = GetReaderMysql(StrSql)
            If dtr.HasRows Then
                dtr.Read()
                intCurrentversion = Val(dtr("Minor").ToString)
                strcurrentVersion = dtr("Version").ToString
            End If
            dtr.Close()
            If intCurrentversion < intNewversion Then
                CreateTableMySql()
                AddColumnTableMySql()
                CreateTableFinancialDesktopMySql()
                If intCurrentversion < 300 Then
                    StrSql = "update SchedulePTI set IncomeHead='Dividend' where IncomeHead='Dividend (referred to in section 115O)'"
                    RunSql(StrSql)
                End If
            End If
        End If
        ' For databases older than 324, removes one duplicate NewTaxRegimeInc row per assessee for
        ' AY 2023-24, namely the one with the highest rowid. An assessee with three rows keeps two
        ' after one run.
        If intCurrentversion < 324 Then
            If blnIsMySql = False Then
                StrSql = "delete from NewTaxRegimeInc where AY='2023-24' and RowId in(select Max(rowid) from NewTaxRegimeInc where AY='2023-24' group by Assesseeno having count(*)>1)"
                RunSql(StrSql)
            Else
                ' The subquery is wrapped in a derived table because MySQL rejects a DELETE whose
                ' subquery reads the same table directly.
                StrSql = "delete from NewTaxRegimeInc where AY='2023-24' and RowId in(select * from (select Max(rowid) from  NewTaxRegimeInc where AY='2023-24' group by Assesseeno having count(*)>1) as t );"
                RunSql(StrSql)
            End If
        End If
        If intCurrentversion < intNewversion Then
            ' Builds the Version text, for example "23.0.339".
            Dim a As String = "23.0." + intNewversion.ToString
            ' Minor 0 means no usable version row, so the table is emptied and one row inserted;
            ' otherwise the existing row is updated in place.
            If intCurrentversion = 0 Then
                intCurrentversion = intNewversion
                StrSql = "Delete from DatabaseVersion"
                RunSql(StrSql)
                StrSql = "Insert INTO DatabaseVersion(Version,Major,Minor) Values ('" & a & "','" & "0" & "'" & "," & intCurrentversion.ToString & ")"
                RunSql(StrSql)
            Else
                intCurrentversion = intNewversion
                StrSql = "Update DatabaseVersion set Version='" & a & "'" & ",Major=" & "'0'" & ",Minor=" & intCurrentversion.ToString & ""
                RunSql(StrSql)
            End If
        End If
        ' These run on every call regardless of version, and each decides for itself whether work
        ' is needed.
        ChangeUdinDetails()
        ChangeColumnITRUTaxDetails()
        If blnIsMySql = False Then
            CreateTable()
            AddColumnTable()
            CreateTableFinancialDesktop()
        Else
            CreateTableMySql()
            AddColumnTableMySql()
            CreateTableFinancialDesktopMySql()
        End If
        Exit Sub
' Reached on any runtime error above, so the schema routines for the active engine still run even
' if reading or writing the version fails.
l1:
        If blnIsMySql = False Then
            CreateTable()
            AddColumnTable()
            CreateTableFinancialDesktop()
        Else
            CreateTableMySql()
            AddColumnTableMySql()
            CreateTableFinancialDesktopMySql()
        End If
    End Sub

    ''' <summary>
    ''' Doubles single quotes so text can sit inside '...' literals, turning O'Neil into O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' SQL Server only. When Amt is not numeric, the rows are copied into memory, the table is
    ''' dropped and recreated with Amt as numeric(18,0), and the rows are reinserted.
    ''' </summary>
    Private Shared Sub ChangeColumnITRUTaxDetails()
        If blnIsMySql = False Then
            StrSql = "SELECT DATA_TYPE FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ITRUTaxDetails' AND COLUMN_NAME = 'Amt';"
            Dim dtrdatyp As String = Connect.GetSqlvalue(StrSql, Nothing)
            If dtrdatyp <> "numeric" Then
                StrSql = "select * from ITRUTaxDetails"
                ' The rows must be read before the drop, since dropping the table discards them.
                Dim dt As DataTable = GetTable(StrSql)


                StrSql = "Drop table ITRUTaxDetails"
                Connect.RunSql(StrSql)

                StrSql = "CREATE TABLE [ITRUTaxDetails](" +
          "[AssesseeNo] [nvarchar](50) NULL," +
          "[AY] [varchar](50) NULL," +
          "[PaymentType] [varchar](50) NULL," +
          "[Bsrcode] [nvarchar](50) NOT NULL," +
          "[Paymdate] [nvarchar](50) NULL," +
          "[Challanno] [nvarchar](50) NULL," +
          "[Amt] [numeric](18, 0) NULL)"
                Connect.RunSql(StrSql)

                For m As Int16 = 0 To dt.Rows.Count - 1
                    ' AssesseeNo is written without quotes, so its text must be a numeric literal.
                    ' Amt is passed as quoted text for SQL Server to convert to numeric on insert.
                    StrSql = "Insert into ITRUTaxDetails (AssesseeNo,AY,PaymentType,Bsrcode,Paymdate,Challanno,Amt)values(" +
                 dt.Rows(m)("AssesseeNo").ToString & ",'" +
            SqlText(dt.Rows(m)("AY").ToString) & "','" +
            SqlText(dt.Rows(m)("PaymentType").ToString) & "','" +
            SqlText(dt.Rows(m)("Bsrcode").ToString) & "','" +
            SqlText(dt.Rows(m)("Paymdate").ToString) & "','" +
            SqlText(dt.Rows(m)("Challanno").ToString) & "','" +
         SqlText(dt.Rows(m)("Amt").ToString) & "'" + ")"
                    Connect.RunSql(StrSql)

                Next
            End If

        End If

    End Sub
    ''' <summary>
    ''' Runs only while Form10IEDetls is empty. It copies Form-10IE rows from ReturnInfo, mapping
    ''' FilledOn to AckDate, then deletes them from ReturnInfo, so the move happens once.
    ''' </summary>
    Public Shared Sub changeForm10ETable()
        StrSql = "select Count(*) from Form10IEDetls"
        If Val(Connect.GetSqlvalue(StrSql, Nothing).ToString) = 0 Then
            StrSql = "select AssesseeNo,AY,FilledOn,AckNo from ReturnInfo where ITR='Form-10IE'"
            Dim dt1 As DataTable = Connect.GetTable(StrSql)
            For m As Int16 = 0 To dt1.Rows.Count - 1
                StrSql = "Insert Into Form10IEDetls(AssesseeNo,AY,Ackno,AckDate) values (" & dt1.Rows(m)("AssesseeNo").ToString & ",'" & SqlText(dt1.Rows(m)("AY").ToString) & "','" & SqlText(dt1.Rows(m)("AckNo").ToString) & "','" & SqlText(dt1.Rows(m)("FilledOn").ToString) & "') "
                Connect.RunSql(StrSql)
            Next
            StrSql = "delete from ReturnInfo where ITR='Form-10IE'"
            Connect.RunSql(StrSql)

        End If


    End Sub
    ''' <summary>
    ''' Runs only while UdinDetails is empty. It copies col1 to col11 of Master rows described as
    ''' 'udin', then deletes those rows from Master, so later calls find data and do nothing.
    ''' </summary>
    Public Shared Sub ChangeUdinDetails()
        StrSql = "select Count(*) from UdinDetails"
        If Val(Connect.GetSqlvalue(StrSql, Nothing).ToString) = 0 Then
            StrSql = "select * from Master where Description ='udin'"
            Dim dt1 As DataTable = Connect.GetTable(StrSql)
            For m As Int16 = 0 To dt1.Rows.Count - 1
                StrSql = "Insert Into UdinDetails(col1,col2,col3,col4,col5,col6,col7,col8,col9,col10,col11) values ('" & SqlText(dt1.Rows(m)("col1").ToString) & "','" & SqlText(dt1.Rows(m)("col2").ToString) & "','" & SqlText(dt1.Rows(m)("col3").ToString) & "','" & SqlText(dt1.Rows(m)("col4").ToString) & "','" & SqlText(dt1.Rows(m)("col5").ToString) & "','" & SqlText(dt1.Rows(m)("col6").ToString) & "','" & SqlText(dt1.Rows(m)("col7").ToString) & "','" & SqlText(dt1.Rows(m)("col8").ToString) & "','" & SqlText(dt1.Rows(m)("col9").ToString) & "','" & SqlText(dt1.Rows(m)("col10").ToString) & "','" & SqlText(dt1.Rows(m)("col11").ToString) & "') "
                Connect.RunSql(StrSql)
            Next
            StrSql = "delete from Master where Description ='udin'"
            Connect.RunSql(StrSql)

        End If


    End Sub

End Class
