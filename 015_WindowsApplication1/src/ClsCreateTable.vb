' Brings the application's database schema up to a target version on SQL Server or MySQL, choosing
' the path from the shared blnIsMySql flag. UpdateDataBase reads the stored minor number from
' DatabaseVersion. When that number is behind, it runs the engine's table-creation and
' column-adding routines and some one-off data fixes, then stamps the new version and calls the
' migration helpers below. The helpers move rows into newer tables (UDIN entries out of Master,
' Form-10IE returns into Form10IEDetls) or rebuild ITRUTaxDetails, and each first checks whether
' its target is already in place. All SQL goes through the shared StrSql text and the RunSql,
' GetTable and GetSqlvalue helpers.
Imports MySql.Data.MySqlClient
Partial Public Class ClsCreateTable
    Public Shared dtBusCode As New DataTable
    Public Shared Sub UpdateDatabaseNew()
        ' Only the shared query text is set here; the schema routines under errExit run only when
        ' an error is raised before Exit Sub.
        On Error GoTo errExit
        StrSql = "Select Version,Minor from DatabaseVersion"
        Exit Sub
errExit:
        CreateTable()
        AddColumnTable()
    End Sub
    Public Shared Sub UpdateDataBase()
        Dim intVersion As Integer
        ' Any failure below jumps to errExit, which still runs the engine's schema routines but
        ' skips every later step, including the version stamp.
        On Error GoTo errExit
        StrSql = "Select Version,Minor from DatabaseVersion"
        ' Target schema number; a database whose stored Minor is below it gets the upgrade steps,
        ' and Minor is then set to this value.
        Dim intMinor As Integer = 339
        Dim strVersion As String = ""
        If Not (blnIsMySql) Then
            Dim dataReader As SqlClient.SqlDataReader = GetReader(StrSql)
            If dataReader.HasRows = True Then
                dataReader.Read()
                ' Val turns empty or non-numeric text into 0, so a missing row and a Minor of 0
                ' both look like a brand-new database.
                intVersion = CInt(Val(dataReader("Minor").ToString))
                strVersion = dataReader("Version").ToString
            End If
            dataReader.Close()
            ' No Version text means no version row was read, so the base SQL Server tables are
            ' created from the registry connection string before upgrading.
            If strVersion = "" Then
                Dim objCreateDb As New clsCreateDataBase
                objCreateDb.CreateSQLTable(strRegConnectionString)
            End If
            If intVersion < intMinor Then
                CreateTable()
                AddColumnTable()
                CreateTableFinancialDesktop()
                ' Older databases still carry the long dividend income-head label in SchedulePTI;
                ' it is shortened to 'Dividend' once.
                If intVersion < 300 Then
                    StrSql = "update SchedulePTI set IncomeHead='Dividend' where IncomeHead='Dividend (referred to in section 115O)'"
                    RunSql(StrSql)
                End If
            End If
        Else
            Dim dataReader As MySqlDataReader
            dataReader = GetReaderMysql(StrSql)
            If dataReader.HasRows = True Then
                dataReader.Read()
                intVersion = CInt(Val(dataReader("Minor").ToString))
                strVersion = dataReader("Version").ToString
            End If
            dataReader.Close()
            If intVersion < intMinor Then
                CreateTableMySql()
                AddColumnTableMySql()
                CreateTableFinancialDesktopMySql()
                If intVersion < 300 Then
                    StrSql = "update SchedulePTI set IncomeHead='Dividend' where IncomeHead='Dividend (referred to in section 115O)'"
                    RunSql(StrSql)
                End If
            End If
        End If
        ' Each pass deletes only the highest-rowid row for each assessee that has more than one
        ' row in that assessment year, so an assessee with three rows is left with two.
        If intVersion < 324 Then
            If Not (blnIsMySql) Then

                StrSql = "delete from NewTaxRegimeInc where AY='2023-24' and RowId in(select Max(rowid) from NewTaxRegimeInc where AY='2023-24' group by Assesseeno having count(*)>1)"
                RunSql(StrSql)
            Else

                ' MySQL rejects a subquery that reads the table being deleted from, so the
                ' Max(rowid) list is wrapped in the derived table t.
                StrSql = "delete from NewTaxRegimeInc where AY='2023-24' and RowId in(select * from (select Max(rowid) from  NewTaxRegimeInc where AY='2023-24' group by Assesseeno having count(*)>1) as t );"
                RunSql(StrSql)

            End If
        End If

        ' Example: stored Minor 320 gives Version '23.0.339' and Minor 339 through the Update;
        ' stored 0 clears the table and inserts a single fresh row.
        If intVersion < intMinor Then
            strVersion = "23.0." & intMinor.ToString()
            If intVersion = 0 Then
                intVersion = intMinor
                StrSql = "Delete from DatabaseVersion"
                RunSql(StrSql)
                StrSql = "Insert INTO DatabaseVersion(Version,Major,Minor) Values ('" & strVersion & "','0'," & intVersion.ToString() & ")"
                RunSql(StrSql)
            Else
                intVersion = intMinor
                StrSql = "Update DatabaseVersion set Version='" & strVersion & "',Major='0',Minor=" & intVersion.ToString() & ""
                RunSql(StrSql)
            End If
        End If
        ChangeUdinDetails()
        ChangeColumnITRUTaxDetails()
        AddUpdateApplicationSetting("DataBaseVersion", Application.ProductVersion)
        ' These schema routines run again on every start, whether or not the version check above
        ' ran them.
        If Not (blnIsMySql) Then
            CreateTable()
            AddColumnTable()
            CreateTableFinancialDesktop()
            Exit Sub
        Else
            CreateTableMySql()
            AddColumnTableMySql()
            CreateTableFinancialDesktopMySql()
        End If
        Exit Sub
errExit:
        If Not (blnIsMySql) Then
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
    ''' SQL Server only: if Amt is not numeric, the table is rebuilt with Amt as numeric(18,0) and
    ''' its rows are copied back.
    ''' </summary>
    Private Shared Sub ChangeColumnITRUTaxDetails()
        If Not blnIsMySql Then
            StrSql = "SELECT DATA_TYPE FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ITRUTaxDetails' AND COLUMN_NAME = 'Amt';"
            Dim strDataType As String = GetSqlvalue(StrSql, Nothing)
            If strDataType <> "numeric" Then
                ' Rows are held in memory before the Drop, since the recreate leaves the table
                ' empty.
                StrSql = "select * from ITRUTaxDetails"
                Dim dtITRU As DataTable = GetTable(StrSql)
                StrSql = "Drop table ITRUTaxDetails"
                RunSql(StrSql)
                StrSql = "CREATE TABLE [ITRUTaxDetails]([AssesseeNo] [nvarchar](50) NULL,[AY] [varchar](50) NULL,[PaymentType] [varchar](50) NULL,[Bsrcode] [nvarchar](50) NOT NULL,[Paymdate] [nvarchar](50) NULL,[Challanno] [nvarchar](50) NULL,[Amt] [numeric](18, 0) NULL)"
                RunSql(StrSql)
                For s As Int16 = 0 To dtITRU.Rows.Count - 1
                    ' AssesseeNo is written without quotes, so its text must be numeric; Amt is
                    ' sent as quoted text for SQL Server to convert to numeric.
                    StrSql = "Insert into ITRUTaxDetails (AssesseeNo,AY,PaymentType,Bsrcode,Paymdate,Challanno,Amt)values(" & dtITRU.Rows(s)("AssesseeNo").ToString() & ",'" & dtITRU.Rows(s)("AY").ToString().Replace("'", "''") & "','" & dtITRU.Rows(s)("PaymentType").ToString().Replace("'", "''") & "','" & dtITRU.Rows(s)("Bsrcode").ToString().Replace("'", "''") & "','" & dtITRU.Rows(s)("Paymdate").ToString().Replace("'", "''") & "','" & dtITRU.Rows(s)("Challanno").ToString().Replace("'", "''") & "','" & dtITRU.Rows(s)("Amt").ToString().Replace("'", "''") & "')"
                    RunSql(StrSql)
                Next


            End If
        End If
    End Sub
    Public Shared Sub changeForm10ETable()
        StrSql = "select Count(*) from Form10IEDetls"
        ' Runs only while Form10IEDetls is empty, so the copy happens once after rows arrive.
        If Val(GetSqlvalue(StrSql, Nothing).ToString) = 0 Then
            ' UNION merges both return tables and drops identical rows; FilledOn is stored as
            ' AckDate.
            StrSql = "select AssesseeNo,AY,FilledOn,AckNo from ReturnInfo25 where ITR='Form-10IE'" &
                " UNION " &
                "select AssesseeNo,AY,FilledOn,AckNo from ReturnInfo where ITR='Form-10IE'"
            Dim dt As DataTable = GetTable(StrSql)
            For i As Int16 = 0 To dt.Rows.Count - 1
                StrSql = "Insert Into Form10IEDetls(AssesseeNo,AY,Ackno,AckDate) values (" & dt.Rows(i)("AssesseeNo").ToString & "," & _
                    "'" & dt.Rows(i)("AY").ToString.Replace("'", "''") & "','" & dt.Rows(i)("AckNo").ToString.Replace("'", "''") & "','" & dt.Rows(i)("FilledOn").ToString.Replace("'", "''") & "') "
                RunSql(StrSql)
            Next
            ' String comparison of assessment years, e.g. '2023-24' sorts below '2024-25', picks
            ' which single source table loses its Form-10IE rows.
            If strAY < "2024-25" Then
                StrSql = "delete from ReturnInfo where ITR='Form-10IE'"
            Else
                StrSql = "delete from ReturnInfo25 where ITR='Form-10IE'"
            End If
            RunSql(StrSql)
        End If

    End Sub
    Public Shared Sub ChangeUdinDetails()
        StrSql = "select Count(*) from UdinDetails"
        ' Copies only while UdinDetails is empty; once rows exist, later calls do nothing.
        If Val(GetSqlvalue(StrSql, Nothing).ToString) = 0 Then
            StrSql = "select * from Master where Description ='udin'"
            Dim dt As DataTable = GetTable(StrSql)
            For i As Int16 = 0 To dt.Rows.Count - 1
                ' Each of the eleven Master columns is copied as quoted text, with single quotes
                ' doubled.
                StrSql = "Insert Into UdinDetails(col1,col2,col3,col4,col5,col6,col7,col8,col9,col10,col11) values (" & _
                                    "'" & dt.Rows(i)("col1").ToString.Replace("'", "''") & "','" & dt.Rows(i)("col2").ToString.Replace("'", "''") & "','" & dt.Rows(i)("col3").ToString.Replace("'", "''") & "'," & _
                                    "'" & dt.Rows(i)("col4").ToString.Replace("'", "''") & "','" & dt.Rows(i)("col5").ToString.Replace("'", "''") & "','" & dt.Rows(i)("col6").ToString.Replace("'", "''") & "'," & _
                                    "'" & dt.Rows(i)("col7").ToString.Replace("'", "''") & "','" & dt.Rows(i)("col8").ToString.Replace("'", "''") & "','" & dt.Rows(i)("col9").ToString.Replace("'", "''") & "'," & _
                                    "'" & dt.Rows(i)("col10").ToString.Replace("'", "''") & "','" & dt.Rows(i)("col11").ToString.Replace("'", "''") & "') "
                RunSql(StrSql)
            Next
            ' Removing the source rows keeps the UDIN entries from being copied a second time.
            StrSql = "delete from Master where Description ='udin'"
            RunSql(StrSql)
        End If
    End Sub

End Class
