' Reads application settings from an XML file beside the executable, chooses SQL Server or MySQL
' from them, opens a shared connection, and offers static helpers that run queries, bind combo
' boxes and sheet columns, and write records through that connection. MakeConnection must run
' first, because it sets blnIsMySql and strSqlConnection. Every data helper uses those values to
' pick a provider and to rebuild the connection when it is not open. Some helpers close the shared
' connection after use and others leave it open, so the next call may find it either way. The
' remaining members build Jet connections, tidy forms, filter keystrokes, list panel names and
' start a RAR extraction.
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome

Public Class Connect
    Private Shared database As String = "BriteRex"
    Private Shared user As String = "sa"
    Shared server As String
    Shared pw As String
    Shared cn As SqlConnection
    Shared intInstallationType As String
    Shared strOleAudit As String
    ''' <summary>
    ''' Each setting is a row in the first table of dsApplicationSetting, with KeyName and KeyValue
    ''' columns. A lookup takes the first matching row, and a missing key either blanks the target
    ''' or leaves it as it was. The connection is opened at the end, so a bad connection string
    ''' fails here rather than on the first query.
    ''' </summary>
    Public Shared Sub MakeConnection()
        Dim ServerPCName As String
        ' Dir yields no file name when the XML is missing, and then nothing is loaded; the lookups
        ' below still read Tables(0).
        If Dir(Application.StartupPath & "\ApplicationSetting.xml") <> "" Then
            Dim XMLFilePath As String = Application.StartupPath & "\ApplicationSetting.xml"
            dsApplicationSetting.ReadXml(XMLFilePath)
        End If

        ' Only an exact match on MySQL switches the provider; any other value, or no DbType row,
        ' keeps SQL Server. This method only ever sets blnIsMySql to True.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DbType'").Length > 0 Then
            Dim strDbType As String = dsApplicationSetting.Tables(0).Select("KeyName ='DbType'")(0).Item("KeyValue")
            If strDbType = "MySQL" Then blnIsMySql = True
        End If

        If Not blnIsMySql Then
            ' On the SQL Server path the connection string is used as stored, and only a
            ' SaveFileDB value of exactly Yes turns blnSaveinDB on; otherwise the flag keeps its
            ' earlier value.
            If dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'").Length > 0 Then
                strRegConnectionString = dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'")(0).Item("KeyValue")

            End If
            If dsApplicationSetting.Tables(0).Select("KeyName ='SaveFileDB'").Length > 0 Then
                Dim strSaveinDB As String = dsApplicationSetting.Tables(0).Select("KeyName ='SaveFileDB'")(0).Item("KeyValue")
                If strSaveinDB = "Yes" Then blnSaveinDB = True
            End If
        Else

            If dsApplicationSetting.Tables(0).Select("KeyName ='MYSQLConnectionString'").Length > 0 Then
                strRegConnectionString = dsApplicationSetting.Tables(0).Select("KeyName ='MYSQLConnectionString'")(0).Item("KeyValue")

                ' The MySQL string is stored either plain or encrypted; a plain one is recognised
                ' by containing BRITEREX in any case, and anything else is decrypted first.
                If Not UCase(strRegConnectionString).Contains("BRITEREX") Then
                    strRegConnectionString = DecryptString(strRegConnectionString)
                End If

            End If

            ' With MySQL, saving files in the database is forced on whatever SaveFileDB says.
            blnSaveinDB = True
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'").Length > 0 Then
            strSQLServerName = dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'")(0).Item("KeyValue")
        Else
            strSQLServerName = ""

        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='InstallationType'").Length > 0 Then
            ' Val reads the leading number of the text, so abc gives 0 and 2x gives 2; the result
            ' then goes into a String field.
            intInstallationType = Val(dsApplicationSetting.Tables(0).Select("KeyName ='InstallationType'")(0).Item("KeyValue"))
        Else
            intInstallationType = 0
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='UserName'").Length > 0 Then
            strUserID = dsApplicationSetting.Tables(0).Select("KeyName ='UserName'")(0).Item("KeyValue")
        Else
            strUserID = ""

        End If
        ' Unlike the other keys, a missing Password leaves strPassword unchanged instead of
        ' blanking it.
        If dsApplicationSetting.Tables(0).Select("KeyName ='Password'").Length > 0 Then
            strPassword = dsApplicationSetting.Tables(0).Select("KeyName ='Password'")(0).Item("KeyValue")
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then
            ServerPCName = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0).Item("KeyValue")
        Else
            ' With no ServerPCName setting, the local machine name in upper case is used.
            ServerPCName = UCase(SystemInformation.ComputerName)
        End If


        ' strSqlConnection keeps the string so the helpers below can build a fresh connection
        ' object whenever the shared one is not open.
        strSqlConnection = strRegConnectionString
        If Not blnIsMySql Then
            cnTPIT = New SqlClient.SqlConnection(strSqlConnection)
            cnTPIT.Open()
        Else
            cnTPITMysql = New MySqlConnection(strSqlConnection)
            cnTPITMysql.Open()
        End If

    End Sub
    ''' <summary>
    ''' Builds five Jet 4.0 OLE DB connections to .mdb files that share one folder read from the
    ''' registry. The server path is used when the installation value reads Client, and the local
    ''' path otherwise. The connections are created but not opened here.
    ''' </summary>
    Public Shared Sub OledbMakeConnection()
        Dim strExPath As String
        Dim blnClient As Boolean = False
        If RegistryAccess.GetKeyValue("Software\Chartered Information System\TaxPro IT", "IT Installation") = "Client" Then
            blnClient = True
        End If
        If blnClient Then
            ' The trailing backslash lets file names be appended directly, so a folder C:\Data
            ' gives C:\Data\TPIT.mdb.
            strExPath = RegistryAccess.GetKeyValue("Software\Chartered Information System\Shared", "TPDBPathServer") & "\"
        Else
            strExPath = RegistryAccess.GetKeyValue("Software\Chartered Information System\Shared", "TPDBPath") & "\"
        End If
        ' The five strings differ only in file name and database password; each names the
        ' provider, the data source and the Jet password property.
        Dim strOleAssesse As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strExPath & "Assessee.mdb" & ";Jet OLEDB:Database Password=<ASSESSEE_DB_PASSWORD>"
        Dim strOleTPAdmin As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strExPath & "TPAdmin.mdb" & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        Dim StrOleTPIT As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strExPath & "TPIT.mdb" & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        Dim strOleAudit As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strExPath & "TPAudit.mdb" & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        Dim strOleFinancialDesktop As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strExPath & "Financial Desktop.mdb" & ";Jet OLEDB:Database Password=<DB_PASSWORD>"

        cnOleAssessee = New OleDbConnection(strOleAssesse)
        cnOleTPAdmin = New OleDbConnection(strOleTPAdmin)
        cnOleTPIT = New OleDbConnection(StrOleTPIT)
        cnOleAudit = New OleDbConnection(strOleAudit)
        cnOleFinDeskTop = New OleDbConnection(strOleFinancialDesktop)
    End Sub

    Public Shared Function connects() As SqlConnection
        Return cn
    End Function

    ''' <summary>
    ''' Runs sql into a new DataSet under the table name Ttbl and binds the combo box to that
    ''' table's default view. Tvalue is the shown column and TMember the value column. The shared
    ''' connection is opened if needed and closed afterwards; the binding still works because a
    ''' filled DataSet holds its own copy of the rows.
    ''' </summary>
    Public Shared Sub Combofill(ByVal sql As String, ByVal cb As ComboBox, ByVal Ttbl As String, ByVal Tvalue As String, ByVal TMember As String)
        If Not blnIsMySql Then
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT.Open()
            End If
            Dim cmd As New SqlDataAdapter(sql, cnTPIT)
            Dim ds As New DataSet

            cmd.Fill(ds, Ttbl)

            cb.DataSource = ds.Tables(Ttbl).DefaultView
            cb.DisplayMember = Tvalue
            cb.ValueMember = TMember
            cnTPIT.Close()
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlDataAdapter(sql, cnTPITMysql)
            Dim ds As New DataSet

            cmd.Fill(ds, Ttbl)

            cb.DataSource = ds.Tables(Ttbl).DefaultView
            cb.DisplayMember = Tvalue
            cb.ValueMember = TMember
            cnTPITMysql.Close()
        End If
    End Sub


    ''' <summary>
    ''' Turns the first column of the query result into the item list of one combo cell type and
    ''' applies it to the whole sheet column col. An empty result gives a zero-length array, so the
    ''' column gets a combo with no items.
    ''' </summary>
    Public Shared Sub SprComboFill(ByRef spr As SheetView, ByVal col As Integer, ByVal query As String)
        Dim dt = GetTable(query)

        Dim str(dt.Rows.Count - 1) As String
        Dim ct As CellType.ComboBoxCellType
        For i = 0 To dt.Rows.Count - 1
            str(i) = dt.Rows(i)(0).ToString
        Next
        ct = New CellType.ComboBoxCellType
        ct.Items = str
        spr.Columns(col).CellType = ct
    End Sub


    ''' <summary>
    ''' Doubles every single quote and wraps the text in quotes, so O'Neil becomes 'O''Neil', ready
    ''' to concatenate into SQL as a literal.
    ''' </summary>
    Public Shared Function sqlString(ByVal s As String) As String
        s = s.Replace("'", "''")
        Return ("'" & s & "'")
    End Function

    ''' <summary>
    ''' f is late-bound, so any object with a controls collection works. Only direct children are
    ''' visited, which means boxes inside panels or group boxes keep their text. Text and combo
    ''' boxes are blanked and date pickers are set to today's date.
    ''' </summary>
    Public Shared Sub clearFrom(ByVal f As Object)

        For Each c As Control In f.controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.Text = ""
            End If
            If TypeOf c Is DateTimePicker Then
                c.Text = Today
            End If
        Next

    End Sub

    ''' <summary>
    ''' When the shared connection is not open, a new connection object is built from
    ''' strSqlConnection instead of reopening the old one. The rows are then read into a DataTable
    ''' and the connection is closed, so the next helper call will build yet another.
    ''' </summary>
    Public Shared Function GetTable(ByVal sql As String) As DataTable
        If Not blnIsMySql Then
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT = New SqlClient.SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If
            Dim cmd As New SqlDataAdapter(sql, cnTPIT)
            Dim dt As New DataTable

            cmd.Fill(dt)
            cnTPIT.Close()
            Return dt
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlDataAdapter(sql, cnTPITMysql)
            Dim dt As New DataTable

            cmd.Fill(dt)
            cnTPITMysql.Close()
            Return dt
        End If
    End Function
    ''' <summary>
    ''' Leaves the active provider's shared connection open, replacing the object with a new open
    ''' one when it is not already open.
    ''' </summary>
    Public Shared Sub OpenConnection()
        If Not blnIsMySql Then
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT = New SqlClient.SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Does not check the connection state: a data adapter opens a closed connection for Fill and
    ''' closes it again, but leaves an open one open. Each result set of the batch becomes its own
    ''' table, named Table, Table1 and so on.
    ''' </summary>
    Public Shared Function FillDataSet(ByVal sql As String) As DataSet
        If Not blnIsMySql Then
            Dim cmd As New SqlDataAdapter(sql, cnTPIT)
            Dim ds As New DataSet
            cmd.Fill(ds)
            Return ds
        Else
            Dim cmd As New MySqlDataAdapter(sql, cnTPITMysql)
            Dim ds As New DataSet
            cmd.Fill(ds)
            Return ds
        End If
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as text, or an empty string when there are no
    ''' rows; a database NULL also comes back empty through ToString. The connection stays open
    ''' afterwards. On the SQL Server path the optional transaction is attached to the command,
    ''' which SqlCommand needs while the connection has a pending local transaction.
    ''' </summary>
    Public Shared Function Getsqlvalue(ByVal sql As String, Optional t As SqlClient.SqlTransaction = Nothing) As String
        If Not blnIsMySql Then
            Dim command As New SqlCommand
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT = New SqlClient.SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If
            If t Is Nothing Then
                command = New SqlCommand(sql, cnTPIT)
            Else
                command = New SqlCommand(sql, cnTPIT, t)
            End If
            Dim dr As SqlDataReader = command.ExecuteReader()
            Dim strVl As String = ""
            If dr.Read Then
                strVl = dr.Item(0).ToString
            End If
            command.Dispose()
            command = Nothing
            ' The reader is closed before returning so that the shared connection is free for the
            ' next command.
            dr.Close()
            Return strVl
        Else
            Dim command As New MySqlCommand
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If
            If t Is Nothing Then
                command = New MySqlCommand(sql, cnTPITMysql)
            Else
                command = New MySqlCommand(sql, cnTPITMysql)
            End If
            Dim dr As MySqlDataReader = command.ExecuteReader()
            Dim strVl As String = ""
            If dr.Read Then
                strVl = dr.Item(0).ToString
            End If
            command.Dispose()
            command = Nothing
            dr.Close()
            Return strVl
        End If
    End Function


    ''' <summary>
    ''' Executes a statement that returns no rows on the shared connection, opening a fresh one if
    ''' needed and leaving it open; the affected-row count is discarded.
    ''' </summary>
    Public Shared Sub RunSql(ByVal sql As String)
        If Not blnIsMySql Then
            Dim command As New SqlCommand
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT = New SqlClient.SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If
            command = New SqlCommand(sql, cnTPIT)
            command.ExecuteNonQuery()
            command.Dispose()
            command = Nothing
        Else
            Dim command As New MySqlCommand
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If
            command = New MySqlCommand(sql, cnTPITMysql)
            command.ExecuteNonQuery()
            command.Dispose()
            command = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Pads the caption with leading spaces so it sits roughly in the middle of the title bar. x is
    ''' the distance from the left edge to where centred text would start, and y is the width of one
    ''' space. Example: a 400-wide form, a 100-wide caption and a 4-wide space give x = 150. The
    ''' loop runs until 4 + temp reaches 150, at temp = 148, which leaves 38 spaces. temp is an
    ''' Integer, so each addition of y is rounded.
    ''' </summary>
    Public Shared Sub centerform(ByVal f As Form)
        Dim g As Graphics = f.CreateGraphics
        Dim x As Double = f.Width / 2 - g.MeasureString(f.Text.Trim, f.Font).Width / 2
        Dim y As Double = g.MeasureString(" ", f.Font).Width
        Dim blanks As String = " "
        Dim temp As Integer = 0

        Do
            blanks = blanks & " "
            temp = temp + y
        Loop While (y + temp < x)
        ' A second call adds another run of spaces in front of the existing padding, because the
        ' width was measured on the trimmed caption.
        f.Text = blanks & f.Text
    End Sub

    ''' <summary>
    ''' For use in a KeyPress handler. Backspace (Chr(8)), the period and digits pass through. Any
    ''' other key is marked handled, so the control drops it.
    ''' </summary>
    Public Shared Sub OnlyNumber(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(8) Or e.KeyChar = "." Then
            Exit Sub
        ElseIf Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The command builder derives INSERT, UPDATE and DELETE commands from the strsql select. That
    ''' select must therefore read a single table that has a primary or unique key. da.Update then
    ''' writes each added, changed or deleted row of dtDataTable. The first builder is replaced at
    ''' once by one tied to the adapter.
    ''' </summary>
    Public Shared Sub UpdateDataSet(ByVal strsql As String, ByVal dtDataTable As DataTable)
        If Not blnIsMySql Then
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT = New SqlClient.SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If

            Dim cb As New SqlClient.SqlCommandBuilder
            Dim da As New SqlClient.SqlDataAdapter(strsql, cnTPIT)
            cb = New SqlClient.SqlCommandBuilder(da)

            da.Update(dtDataTable)
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If

            Dim cb As New MySqlCommandBuilder
            Dim da As New MySqlDataAdapter(strsql, cnTPITMysql)
            cb = New MySqlCommandBuilder(da)

            da.Update(dtDataTable)
        End If
    End Sub
    ''' <summary>
    ''' Inserts or updates one UdinDetails row keyed by the PAN in Col2; a UDIN shorter than five
    ''' characters is ignored. From 2020-21 the key also includes col7 = strAY, and the CA name and
    ''' member number go into Col3 and Col4. For earlier years only rows with a NULL col7 are
    ''' matched, and only col1, col5 and Col2 are written.
    ''' </summary>
    Public Shared Sub SaveUDIN(strUDIN As String, strComPAN As String, strCAName As String, strCAMember As String, Optional strComName As String = "")
        If Len(strUDIN) < 5 Then
            Exit Sub
        Else
            strUDIN = Replace(strUDIN, "'", "''")
            strComPAN = Replace(strComPAN, "'", "''")
            strCAName = Replace(strCAName, "'", "''")
            strCAMember = Replace(strCAMember, "'", "''")
            strComName = Replace(strComName, "'", "''")
            ' With strAY as text in YYYY-YY form, this string comparison orders the years
            ' correctly: 2021-22 passes and 2019-20 does not.
            If strAY >= "2020-21" Then
                StrSql = "select count(*) from UdinDetails where Col2='" & strComPAN & "' and col7='" & strAY.ToString() & "'"
                ' The count comes back as text, so anything but 0 means a matching row exists and
                ' is updated in place; otherwise a new row is inserted.
                If (Getsqlvalue(StrSql).ToString <> "0") Then
                    StrSql = "Update UdinDetails set col1= '" & strComName & "',col5= '" & strUDIN & "',Col2='" & strComPAN & "',Col3='" & strCAName & "',Col4='" & strCAMember & "' where Col2='" & strComPAN & "' and col7='" & strAY.ToString & "'"
                    RunSql(StrSql)

                Else
                    StrSql = "Insert into UdinDetails (col1,col5,Col2,col7,col3,col4) values('" & strComName & "','" & strUDIN & "', '" & strComPAN & "','" & strAY.ToString() & "','" & strCAName & "','" & strCAMember & "')"
                    RunSql(StrSql)
                End If
            Else
                StrSql = "select count(*) from UdinDetails where Col2='" & strComPAN & "'and col7 is Null"
                If Getsqlvalue(StrSql).ToString <> "0" Then
                    StrSql = "Update UdinDetails set col1= '" & strComName & "',col5= '" & strUDIN & "',Col2='" & strComPAN & "' where Col2='" & strComPAN & "' and col7 is Null"
                    RunSql(StrSql)
                Else
                    StrSql = "Insert into UdinDetails (col1,col5,Col2) values('" & strComName & "','" & strUDIN & "','" & strComPAN & "')"
                    RunSql(StrSql)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' For the year in strFY, inserts a FinDeskOption row with AutoDepPL set to True for each
    ''' distinct AssesseeNo in FinDepreciationSheet. It then deletes the AutoDep key from ITOptions.
    ''' AssesseeNo is concatenated without quotes, so it goes in as a numeric literal.
    ''' </summary>
    Public Shared Sub DonotAutoPopulateDep()
        Dim rsFindDep As DataTable
        Dim i As Int16

        StrSql = "select distinct AssesseeNo from FinDepreciationSheet where FY='" & strFY & "'"
        rsFindDep = GetTable(StrSql)
        For i = 0 To rsFindDep.Rows.Count - 1
            StrSql = "Insert into FinDeskOption (AssesseeNo,FY,AutoDepPL)values(" & rsFindDep.Rows(i)("AssesseeNo").ToString & ",'" & strFY.ToString() & "','True')"
            RunSql(StrSql)
        Next

        StrSql = "Delete from ITOptions WHERE KeyName ='AutoDep'"
        RunSql(StrSql)
    End Sub

    ''' <summary>
    ''' Returns a fixed, ordered list of panel control names, mostly pnl followed by item numbers
    ''' plus four PanelN names, for callers to match against controls by name.
    ''' </summary>
    Public Shared Function List3CDPanel() As ArrayList
        Dim lstView As New ArrayList
        Dim intCount As Int16 = 0

        lstView.Add("pnl9a")
        lstView.Add("pnl9b")
        lstView.Add("pnl10a")
        lstView.Add("pnl10b")
        lstView.Add("pnl11a")
        lstView.Add("pnl11b")
        lstView.Add("pnl11c")
        lstView.Add("pnl12")
        lstView.Add("pnl13a")
        lstView.Add("pnl13a")
        lstView.Add("pnl13c")
        lstView.Add("pnl13d")
        lstView.Add("pnl13f")
        lstView.Add("pnl14a1")
        lstView.Add("pnl14a")
        lstView.Add("pnl15")
        lstView.Add("pnl16a")
        lstView.Add("pnl16b")
        lstView.Add("pnl16c")
        lstView.Add("pnl16d")
        lstView.Add("pnl16e")
        lstView.Add("pnl17")
        lstView.Add("pnl18")
        lstView.Add("pnl19")
        lstView.Add("pnl20a")
        lstView.Add("pnl20b")
        lstView.Add("pnl21a")
        lstView.Add("pnl21bia")
        lstView.Add("pnl21bib")
        lstView.Add("pnl21biia")
        lstView.Add("pnl21biib")
        lstView.Add("pnl21biiiA")
        lstView.Add("pnl21biiiB")
        lstView.Add("pnl21biii")
        lstView.Add("pnl21biv")
        lstView.Add("pnl21bv")
        lstView.Add("pnl21bvi")
        lstView.Add("pnl21bvii")
        lstView.Add("pnl21bviii")
        lstView.Add("pnl21c")
        lstView.Add("pnl21da")
        lstView.Add("pnl21db")
        lstView.Add("pnl21e")
        lstView.Add("pnl21f")
        lstView.Add("pnl21g")
        lstView.Add("pnl21h")
        lstView.Add("pnl21i")
        lstView.Add("pnl22")
        lstView.Add("pnl23")
        lstView.Add("pnl24")
        lstView.Add("pnl25")
        lstView.Add("pnl26Aa")
        lstView.Add("pnl26Ab")
        lstView.Add("pnl26Ba")
        lstView.Add("pnl26Bb")
        lstView.Add("pnl26C")
        lstView.Add("pnl27a")
        lstView.Add("pnl27b")
        lstView.Add("pnl28")
        lstView.Add("pnl29")
        lstView.Add("pnl29Aa")
        lstView.Add("pnl30")
        lstView.Add("pnl30A")
        lstView.Add("pnl30B")
        lstView.Add("pnl30C")
        lstView.Add("pnl31a")
        lstView.Add("pnl31b")
        lstView.Add("pnl31ba")
        lstView.Add("pnl31bb")
        lstView.Add("pnl31bc")
        lstView.Add("pnl31bd")
        lstView.Add("pnl31c")
        lstView.Add("pnl31d")
        lstView.Add("pnl31e")
        lstView.Add("pnl32a")
        lstView.Add("pnl32b")
        lstView.Add("pnl32c")
        lstView.Add("pnl32d")
        lstView.Add("pnl32e")
        lstView.Add("pnl33")
        lstView.Add("pnl34a")
        lstView.Add("pnl34b")
        lstView.Add("pnl34c")
        lstView.Add("pnl35a")
        lstView.Add("pnl35bA")
        lstView.Add("pnl35bb")
        lstView.Add("pnl35C")
        lstView.Add("pnl36")
        lstView.Add("pnl36Aa")
        lstView.Add("Panel3")
        lstView.Add("Panel7")
        lstView.Add("Panel4")
        lstView.Add("Panel5")
        lstView.Add("pnl41")
        lstView.Add("pnl42")

        lstView.Add("pnl43")
        lstView.Add("pnl44")

        Return lstView
    End Function

    ''' <summary>
    ''' Divides the height by 2.5, and MaximiseSpread multiplies it by 2.5. A pair of calls restores
    ''' the height only up to rounding: 301 becomes 120 and then 300.
    ''' </summary>
    Public Shared Sub MinimisedSprad(ByVal sprActiveCintrol As Control)

        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 2.5
    End Sub

    ''' <summary>
    ''' Also brings the control in front of its siblings so the enlarged area is not covered.
    ''' </summary>
    Public Shared Sub MaximiseSpread(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 2.5
        sprActiveCintrol.BringToFront()
    End Sub


    ''' <summary>
    ''' Reads the archiver path from the open command registered under HKEY_CLASSES_ROOT. It then
    ''' starts the archiver with the X command, the quoted archive path and the quoted target
    ''' folder. True means only that the process was started, not that extraction finished or
    ''' succeeded.
    ''' </summary>
    Public Shared Function UnRar(ByVal WorkingDirectory As String, ByVal filepath As String) As Boolean

        UnRar = False
        Dim ext_reg As Microsoft.Win32.RegistryKey
        ext_reg = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("WinRAR\Shell\Open\Command")
        Dim rar_path As Object = ext_reg.GetValue("")
        Dim x As String = rar_path.ToString
        ' Drops the first character and the last six of the registered value. For "C:\A\rar.exe"
        ' "%1" (19 characters), Substring(1, 12) gives C:\A\rar.exe.
        x = x.Substring(1, x.Length - 7)
        ext_reg.Close()
        Dim command As String = " X  " + ControlChars.Quote + filepath + ControlChars.Quote + "  " + ControlChars.Quote + WorkingDirectory + ControlChars.Quote

        Dim myProcess As New ProcessStartInfo

        ' With UseShellExecute False, FileName is started directly as an executable, and the
        ' working directory gets a trailing backslash.
        myProcess.UseShellExecute = False
        myProcess.FileName = x
        myProcess.Arguments = command
        myProcess.WindowStyle = ProcessWindowStyle.Hidden
        myProcess.WorkingDirectory = (WorkingDirectory & "\")
        Dim p As New Process
        p.StartInfo = myProcess
        p.Start()
        ' Start returns without waiting, so the extracted files may not exist yet when the caller
        ' continues.
        UnRar = True

    End Function


End Class
