' Shared data-access and form helpers for a Windows Forms tax application. Every query runs on one
' of two shared connections, cnTPIT for SQL Server or cnTPITMysql for MySQL, chosen by the shared
' blnIsMySql flag, and each method reopens its connection when it finds it closed or broken.
' MakeConnection has to run before anything else, because the later methods read the State of
' those connection objects. The Params methods build commands through CreateCommand, which binds
' positional values to @p0, @p1 and so on, while the older methods take finished SQL text; most
' methods trap errors, report and log the SQL, close the connection and fall out with the return
' type's default. The remaining routines apply assessee rules from shared state such as strAY,
' strAssesseeStatus and labSeniorCitizen, or fill in-memory bank lookup tables.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports System.Globalization
Imports WindowsApplication1.BriteRexMain

Public Class Connect

#Region "MakeConnection"
    Shared server$, pw$
    Shared user$ = "sa"
    Public sprSpreadSheet As SheetView
    ''' <summary>
    ''' Maps a four-letter bank code to a bank name. GetBankName fills it, and BankNameFromBSR fills
    ''' it on first use and reads it.
    ''' </summary>
    Public Shared dicBankIFS As New Dictionary(Of String, String)
    ''' <summary>
    ''' Maps a three-digit code to a bank name. GetBankFromBSR fills it; several codes share the
    ''' same name, and some names end in a trailing space.
    ''' </summary>
    Public Shared DicBank_BSR As New Dictionary(Of String, String)
    Shared cn As SqlConnection
    Private Shared cnmysql As MySqlConnection


    ''' <summary>
    ''' Opens the one shared connection that the flag selects, using the connection string read from
    ''' the registry. Every other method in this class depends on this one having created the
    ''' connection object, because they read its State before deciding whether to reopen it.
    ''' </summary>
    Public Shared Sub MakeConnection()

        On Error GoTo ErrorHandler
        ' The registry string is copied into strSqlConnection because each reopen further down
        ' builds its new connection from strSqlConnection, not from the registry value.
        BriteRexMain.strSqlConnection = strRegConnectionString

        If blnIsMySql = False Then

            cnTPIT = New SqlConnection(strSqlConnection)
            cnTPIT.Open()

        Else
            cnTPITMysql = New MySqlConnection(strSqlConnection)
            cnTPITMysql.Open()

        End If

        Exit Sub

' If the open fails, the error is reported, the settings form is brought forward so the connection
' details can be corrected, and the login form is closed.
ErrorHandler:
        ClsError.ReportErrors
        frmApplicationSetting.Show()
        frmApplicationSetting.BringToFront()
        frmLogin.Close()
    End Sub
#End Region

#Region "Combofill"
    ''' <summary>
    ''' Runs sql into a DataSet table named Ttbl and binds that table's DefaultView to the combo
    ''' box. Tvalue is the column shown to the user and TMember is the column returned as
    ''' SelectedValue. The DataSet is disconnected, so the binding stays valid after the connection
    ''' is closed at the end.
    ''' </summary>
    Public Shared Sub Combofill(sql$, ByVal cb As ComboBox, Ttbl$, Tvalue$, TMember$)

        On Error GoTo ErrorHandler

        If blnIsMySql = False Then
            ' Only a Closed or Broken connection is replaced. An Open connection left by an
            ' earlier call is reused as it is, which is the pattern every reopen check in this
            ' class follows.
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
                cnTPIT = New SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If

            Dim cmd As New SqlDataAdapter(sql, cnTPIT)
            Dim ds As New DataSet
            cmd.Fill(ds, Ttbl)

            ' DisplayMember and ValueMember are set after DataSource, so the column names are
            ' resolved against the view that was just bound.
            cb.DataSource = ds.Tables(Ttbl).DefaultView

            cb.DisplayMember = Tvalue
            cb.ValueMember = TMember

        Else

            If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If


            Dim cmdMysql As New MySqlDataAdapter(sql, cnTPITMysql)
            Dim ds As New DataSet
            cmdMysql.Fill(ds, Ttbl)

            cb.DataSource = ds.Tables(Ttbl).DefaultView

            cb.DisplayMember = Tvalue
            cb.ValueMember = TMember

        End If

' Both paths reach this point: a normal run falls through to it, and an error resumes here after
' logging. In either case the active connection is closed.
ExitHandler:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If

        Exit Sub

' The SQL text and the combo box name are logged together, so a failure can be traced to the
' control that asked for the data.
ErrorHandler:
        ClsError.ReportErrors
        ClsError.LogError(sql & " -" & cb.Name)

        Resume ExitHandler

    End Sub
#End Region

#Region "Open Connection"
    ''' <summary>
    ''' Opens the active connection unless it is already Open. Unlike the Closed-or-Broken checks
    ''' elsewhere, this also replaces a connection in any other non-Open state. There is no handler
    ''' here, so an open failure is raised to the caller.
    ''' </summary>
    Public Shared Sub OpenConnection()
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT = New SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Turns the whole column col of a spread sheet into a drop-down whose items are the first
    ''' column of the query's rows, in row order.
    ''' </summary>
    Public Shared Sub SprComboFill(ByRef spr As SheetView, ByVal col As Integer, ByVal query As String)

        On Error GoTo ErrorHandler
        ' If GetTable fails it returns Nothing, so the first dt.Rows access below raises, and the
        ' handler here logs the sheet name with the query.
        Dim dt As DataTable = GetTable(query)
        ' With zero rows the upper bound is -1, which gives an empty array, so the column becomes
        ' a drop-down with no items rather than an error.
        Dim strItems(dt.Rows.Count - 1) As String
        Dim cmbCell As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            strItems(i) = dt.Rows(i)(0).ToString()
        Next
        cmbCell = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbCell.Items = strItems
        ' Setting the cell type on the column applies it to every cell in that column, including
        ' rows that are added later.
        spr.Columns(col).CellType = cmbCell

ExitHandler:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If

        Exit Sub

ErrorHandler:
        ClsError.ReportErrors
        ClsError.LogError(spr.SheetName & " -" & query)

        Resume ExitHandler

    End Sub

    ''' <summary>
    ''' Quotes a value for splicing into SQL text by doubling each single quote and then wrapping
    ''' the result in quotes. For example, it's becomes 'it''s'.
    ''' </summary>
    Public Shared Function sqlString(ByVal s As String) As String
        s = s.Replace("'", "''")
        Return "'" & s & "'"
    End Function

    ''' <summary>
    ''' Blanks text boxes and combo boxes and resets date pickers to today. It is late-bound on f,
    ''' so any object with a controls collection can be passed.
    ''' </summary>
    Public Shared Sub ClearFrom(ByVal f As Object)
        Dim ctl As Control
        ' Only the direct children of f are visited. Controls inside panels or group boxes are
        ' left unchanged.
        For Each ctl In f.controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then ctl.Text = ""
            ' The date is set through Text as CStr(Date.Today), so the picker has to be able to
            ' parse the date string of the current culture.
            If TypeOf ctl Is DateTimePicker Then ctl.Text = CStr(Date.Today)
        Next
    End Sub

    ''' <summary>
    ''' Fills and returns a DataTable for sql on the active provider, with a 60-second command
    ''' timeout.
    ''' </summary>
    Public Shared Function GetTable(sql$) As DataTable

        On Error GoTo ErrorHandler

        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
                cnTPIT = New SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If

            Dim da As New SqlDataAdapter(sql, cnTPIT)
            da.SelectCommand.CommandTimeout = 60
            Dim dt As New DataTable
            da.Fill(dt)
            ' The return happens before ExitHandler, so on success the shared connection stays
            ' open and the next call's reopen check reuses it. Only the error path closes it.
            Return dt
        Else
            If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If

            Dim daMysql As New MySqlDataAdapter(sql, cnTPITMysql)
            daMysql.SelectCommand.CommandTimeout = 60
            Dim dtMysql As New DataTable
            daMysql.Fill(dtMysql)
            Return dtMysql
        End If

ExitHandler:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If

        Exit Function

' After Resume ExitHandler, Exit Function leaves the return value unset, so callers receive
' Nothing when the query fails.
ErrorHandler:
        ClsError.ReportErrors
        ClsError.LogError(sql)

        Resume ExitHandler

    End Function

    ''' <summary>
    ''' Always uses the SQL Server connection, whatever blnIsMySql says; GetReaderMysql is the MySQL
    ''' counterpart.
    ''' </summary>
    Public Shared Function GetReader(sql$) As SqlDataReader

        On Error GoTo ErrorHandler

        If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
            cnTPIT = New SqlConnection(strSqlConnection)
            cnTPIT.Open()
        End If

        Dim dr As SqlDataReader
        Dim cmd As New SqlCommand(sql, cnTPIT)
        cmd.CommandTimeout = 60
        dr = cmd.ExecuteReader()
        ' The reader is returned while its connection is still open, because it reads rows from
        ' that open connection. The caller has to close the reader before the shared connection is
        ' reused for another command.
        Return dr

ExitHandler:
        cnTPIT.Close()

        Exit Function

ErrorHandler:
        ClsError.ReportErrors
        ClsError.LogError(sql)

        Resume ExitHandler

    End Function

    ''' <summary>
    ''' Same as GetReader, but always on the MySQL connection. The returned reader likewise holds
    ''' the shared connection until the caller closes it.
    ''' </summary>
    Public Shared Function GetReaderMysql(sql$) As MySqlDataReader

        On Error GoTo ErrorHandler

        If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then
            cnTPITMysql = New MySqlConnection(strSqlConnection)
            cnTPITMysql.Open()
        End If

        Dim dr As MySqlDataReader
        Dim cmd As New MySqlCommand(sql, cnTPITMysql)
        cmd.CommandTimeout = 60
        dr = cmd.ExecuteReader()
        Return dr

ExitHandler:
        cnTPITMysql.Close()

        Exit Function

ErrorHandler:
        ClsError.ReportErrors
        ClsError.LogError(sql)

        Resume ExitHandler

    End Function

    ''' <summary>
    ''' Fills an untyped DataSet with every result set the batch in sql returns. It has no error
    ''' handler, so failures are raised to the caller, and the connection is left open.
    ''' </summary>
    Public Shared Function FillDataSet(sql$) As DataSet
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
                cnTPIT = New SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If

            Dim da As New SqlDataAdapter(sql, cnTPIT)
            Dim ds As New DataSet
            da.Fill(ds)
            Return ds
        Else
            If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If

            Dim daMysql As New MySqlDataAdapter(sql, cnTPITMysql)
            Dim ds As New DataSet
            daMysql.Fill(ds)
            Return ds
        End If
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as text, or an empty string when the query returns
    ''' no rows.
    ''' </summary>
    Public Shared Function GetSqlvalue(ByVal strsql As String, Optional ByVal t As SqlTransaction = Nothing) As String

        On Error GoTo ErrorHandler

        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
                cnTPIT = New SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If

            Dim strValue As String = ""
            Dim cmd As New SqlCommand(strsql, cnTPIT)
            cmd.CommandTimeout = 60
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            ' HasRows is checked before Read, so an empty result returns an empty string instead
            ' of raising on dr(0).
            If dr.HasRows Then
                dr.Read()
                strValue = dr(0).ToString()
            Else
                strValue = ""
            End If
            ' The reader is closed before returning because the open connection is kept for reuse,
            ' and a second command cannot run on it while this reader is still open.
            dr.Close()
            cmd.Dispose()
            cmd = Nothing
            Return CStr(IIf(IsDBNull(strValue), "", strValue))
        Else
            If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If

            Dim cmdMysql As New MySqlCommand(strsql, cnTPITMysql)
            cmdMysql.CommandTimeout = 60
            Dim drMysql As MySqlDataReader = cmdMysql.ExecuteReader()
            Dim strValue As String = ""
            If drMysql.HasRows Then
                drMysql.Read()
                strValue = drMysql(0).ToString()
            Else
                strValue = ""
            End If
            drMysql.Close()
            cmdMysql.Dispose()
            cmdMysql = Nothing
            Return CStr(IIf(IsDBNull(strValue), "", strValue))
        End If

ExitHandler:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If

        Exit Function

ErrorHandler:
        ClsError.ReportErrors
        ClsError.LogError(strsql)

        Resume ExitHandler

    End Function

    ''' <summary>
    ''' Runs an insert on the active provider and returns a Long.
    ''' </summary>
    Public Shared Function InsertSql(ByVal Strsql As String) As Long

        On Error GoTo ErrorHandler

        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
                cnTPIT = New SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If

            Dim cmd As New SqlCommand(Strsql, cnTPIT)
            Dim obj As Object = cmd.ExecuteNonQuery()
            cmd.Dispose()
            cmd = Nothing
            Dim lngRows As Long = CLng(Val(obj.ToString()))
        Else
            If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If

            Dim cmdMysql As New MySqlCommand(Strsql, cnTPITMysql)
            cmdMysql.ExecuteNonQuery()
            ' In the MySQL branch, LastInsertedId is the auto-increment id that this insert
            ' generated, so callers get the new key rather than a row count.
            Dim lngId As Long = cmdMysql.LastInsertedId
            cmdMysql.Dispose()
            cmdMysql = Nothing
            Return lngId
        End If

ExitHandler:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If

        Exit Function

ErrorHandler:
        ClsError.ReportErrors
        ClsError.LogError(Strsql)

        Resume ExitHandler

    End Function

    ''' <summary>
    ''' Runs a statement that returns no rows. Both a success and an error end at ExitHandler, so
    ''' this method always closes the active connection.
    ''' </summary>
    Public Shared Sub RunSql(ByVal Strsql As String)

        On Error GoTo ErrorHandler

        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
                cnTPIT = New SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If

            Dim cmd As New SqlCommand(Strsql, cnTPIT)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            cmd = Nothing
        Else
            If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If

            Dim cmdMysql As New MySqlCommand(Strsql, cnTPITMysql)
            cmdMysql.ExecuteNonQuery()
            cmdMysql.Dispose()
            cmdMysql = Nothing
        End If

ExitHandler:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If

        Exit Sub

ErrorHandler:
        ClsError.ReportErrors
        ClsError.LogError(Strsql)

        Resume ExitHandler

    End Sub

    Private Shared Function CreateCommand(ByVal strsql As String, ByVal values() As Object) As IDbCommand
        Dim cmd As IDbCommand
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
                cnTPIT = New SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If
            cmd = New SqlCommand(strsql, cnTPIT)
        Else
            If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If
            cmd = New MySqlCommand(strsql, cnTPITMysql)
        End If
        ' For example, values ("12", "2020-21") gives @p0 = "12" and @p1 = "2020-21". A statement
        ' that uses @p1 but is passed a single value will fail when it runs.
        For i As Integer = 0 To values.Length - 1
            Dim p As IDbDataParameter = cmd.CreateParameter()
            p.ParameterName = "@p" & i.ToString()
            ' A Nothing value is bound as an empty string, not as a database NULL.
            p.Value = If(values(i), CObj(""))
            cmd.Parameters.Add(p)
        Next
        Return cmd
    End Function

    Public Shared Sub RunSqlParams(ByVal strsql As String, ByVal ParamArray values() As Object)

        On Error GoTo ErrorHandler

        Dim cmd As IDbCommand = CreateCommand(strsql, values)
        cmd.ExecuteNonQuery()
        cmd.Dispose()

ExitHandler:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If

        Exit Sub

ErrorHandler:
        ClsError.ReportErrors
        ClsError.LogError(strsql)

        Resume ExitHandler

    End Sub

    ''' <summary>
    ''' Parameterised form of GetSqlvalue. dr.Read returns False when there are no rows, which
    ''' leaves the empty string as the result.
    ''' </summary>
    Public Shared Function GetSqlvalueParams(ByVal strsql As String, ByVal ParamArray values() As Object) As String

        On Error GoTo ErrorHandler

        Dim cmd As IDbCommand = CreateCommand(strsql, values)
        cmd.CommandTimeout = 60
        Dim strValue As String = ""
        Dim dr As IDataReader = cmd.ExecuteReader()
        ' Only column 0 of the first row is read; any further rows or columns are ignored.
        If dr.Read() Then strValue = dr(0).ToString()
        dr.Close()
        cmd.Dispose()
        Return strValue

ExitHandler:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If

        Exit Function

ErrorHandler:
        ClsError.ReportErrors
        ClsError.LogError(strsql)

        Resume ExitHandler

    End Function

    ''' <summary>
    ''' Parameterised form of GetTable that returns every row the command produces.
    ''' </summary>
    Public Shared Function GetTableParams(ByVal strsql As String, ByVal ParamArray values() As Object) As DataTable

        On Error GoTo ErrorHandler

        Dim cmd As IDbCommand = CreateCommand(strsql, values)
        cmd.CommandTimeout = 60
        Dim dt As New DataTable
        If blnIsMySql = False Then
            ' The cast relies on CreateCommand having chosen the provider from the same blnIsMySql
            ' value, so the flag must not change between the two calls.
            Dim da As New SqlDataAdapter(DirectCast(cmd, SqlCommand))
            da.Fill(dt)
        Else
            Dim daMysql As New MySqlDataAdapter(DirectCast(cmd, MySqlCommand))
            daMysql.Fill(dt)
        End If
        Return dt

ExitHandler:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If

        Exit Function

ErrorHandler:
        ClsError.ReportErrors
        ClsError.LogError(strsql)

        Resume ExitHandler

    End Function

    ''' <summary>
    ''' Prepends spaces to the form caption until the padding is about as wide as the gap between
    ''' the left edge and the point where the trimmed caption would start if centred.
    ''' </summary>
    Public Shared Sub CenterForm(ByVal f As Form)
        Dim g As Graphics = f.CreateGraphics()
        ' For example, a form 400 wide with a caption 100 wide gives a starting point of 400/2 -
        ' 100/2 = 150.
        Dim startingPoint As Double = (f.Width / 2) - (g.MeasureString(f.Text.Trim(), f.Font).Width / 2)
        Dim spaceWidth As Double = g.MeasureString(" ", f.Font).Width
        Dim tmp As String = " "
        Dim tmpWidth As Integer = 0
        ' tmp starts as one space and the loop adds at least one more before it tests, so at least
        ' two spaces are always prepended. tmpWidth is an Integer, so each step's width is
        ' rounded.
        Do
            tmp += " "
            tmpWidth = CInt(tmpWidth + spaceWidth)
        Loop While (spaceWidth + tmpWidth) < startingPoint
        f.Text = tmp & f.Text
    End Sub

    ''' <summary>
    ''' For a KeyPress handler: backspace and the decimal point are allowed through, and any other
    ''' non-digit is marked handled so it never reaches the control. More than one point can be
    ''' typed.
    ''' </summary>
    Public Shared Sub OnlyNumber(ByVal e As KeyPressEventArgs)
        If e.KeyChar = vbBack Or e.KeyChar = "." Then Exit Sub
        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Writes the added, changed and deleted rows of dtDataTable back to the database. The command
    ''' builder generates the insert, update and delete statements from the select in strsql. There
    ''' is no error handler, so failures are raised to the caller.
    ''' </summary>
    Public Shared Sub UpdateDataSet(ByVal strsql As String, ByVal dtDataTable As DataTable)
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
                cnTPIT = New SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If

            Dim cb As New SqlCommandBuilder
            Dim da As New SqlDataAdapter(strsql, cnTPIT)
            ' The builder attaches itself to the adapter, so it is the adapter's Update call that
            ' asks it for commands. Its select has to return a key column for updates and deletes
            ' to be generated.
            cb = New SqlCommandBuilder(da)
            da.Update(dtDataTable)
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql = New MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If

            Dim cbMysql As New MySqlCommandBuilder
            Dim daMysql As New MySqlDataAdapter(strsql, cnTPITMysql)
            cbMysql = New MySqlCommandBuilder(daMysql)
            daMysql.Update(dtDataTable)
        End If

        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sets the shared labSeniorCitizen, blnSeniorCitizen and blnVerySeniorCitizen from a birth
    ''' date, measured against a reference day built from the assessment year. GetCategoryCode reads
    ''' labSeniorCitizen later, so this has to run first.
    ''' </summary>
    Public Shared Sub CheckSeniorCitizen(ByVal strAssesseementYear As String, ByVal strDate As String)

        On Error GoTo ErrorHandler

        ' The three shared results are reset first, so an early exit for a blank or invalid date
        ' leaves them cleared rather than holding the previous assessee's values.
        labSeniorCitizen = ""
        blnSeniorCitizen = False
        blnVerySeniorCitizen = False
        ' The blank pattern of an empty masked date box is treated as no date at all.
        If strDate = "  /  /" Then
            Exit Sub
        End If
        ' The reference day is parsed from day-first text, so its meaning depends on the date
        ' order of the current culture, which ChangeDateFormat sets to day-first.
        Dim strFirstDate As String = CStr(DateValue("01/04/" & strAssesseementYear))
        If Not IsDate(strDate) Then
            Exit Sub
        End If
        Dim dtBirth As Date = Date.Parse(strDate)
        ' The branches are tested in order, so the first match wins. For assessment years whose
        ' first four characters sort at or above the 2012 text, birth more than 80 years before
        ' the reference day gives V.Senior Citizen, and the comparison is on text, not numbers.
        If dtBirth < DateAdd("yyyy", -80, strFirstDate) And Left(strAssesseementYear, 4) >= "2012" Then
            blnVerySeniorCitizen = True
            blnSeniorCitizen = False
            labSeniorCitizen = "V.Senior Citizen"
        ElseIf dtBirth <= DateAdd("yyyy", -60, strFirstDate) And Left(strAssesseementYear, 4) >= "2012" Then
            blnSeniorCitizen = True
            labSeniorCitizen = "Senior Citizen"
        ElseIf dtBirth < DateAdd("yyyy", -65, strFirstDate) Then
            blnSeniorCitizen = True
            labSeniorCitizen = "Senior Citizen"
        ElseIf dtBirth > DateAdd("yyyy", -18, strFirstDate) Then
            labSeniorCitizen = "Minor"
        Else
            labSeniorCitizen = ""
        End If

ExitHandler:
        Exit Sub

ErrorHandler:
        ClsError.ReportErrors
        ClsError.LogError("Check Senior Citizen")

        Resume ExitHandler

    End Sub

    ''' <summary>
    ''' Sets the flag column named by IncHead to '1' for the current assessee and strAY. It inserts
    ''' the row if none exists yet, then reloads the shared dtIncomeHead from the table.
    ''' </summary>
    Public Shared Sub UpdateIncHeads(ByVal IncHead As String)
        If blnIsMySql = False Then
            StrSql = "select count(*) from IncomeHeads where AssesseeNo=@p0 and AY=@p1"
            Dim dblCount As Double = Val(GetSqlvalueParams(StrSql, intAssesseeNo.ToString(), strAY).ToString())
            dblCount = Val(GetSqlvalueParams(StrSql, intAssesseeNo.ToString(), strAY).ToString())
            ' A positive count means the assessee and year row exists and only needs the column
            ' updated; otherwise a new row is inserted with that column already set.
            If dblCount > 0 Then
                ' IncHead is spliced in as a column name, because parameters can carry only
                ' values. The caller must pass an existing column name of IncomeHeads.
                StrSql = "Update IncomeHeads set " & IncHead & "='1' where AssesseeNo=@p0 and AY=@p1"
            Else
                StrSql = "Insert into IncomeHeads (AssesseeNo,AY," & IncHead & ") values (@p0,@p1,'1')"
            End If
            RunSqlParams(StrSql, intAssesseeNo.ToString(), strAY)
            StrSql = "select * from IncomeHeads where AssesseeNo=@p0 and AY=@p1"
            ' Reloading dtIncomeHead after the write keeps the in-memory copy in step with what
            ' was just stored.
            dtIncomeHead = GetTableParams(StrSql, intAssesseeNo.ToString(), strAY)
        Else
            StrSql = "select count(*) from IncomeHeads where AssesseeNo=@p0 and AY=@p1"
            Dim dblCount As Double = Val(GetSqlvalueParams(StrSql, intAssesseeNo.ToString(), strAY).ToString())
            If dblCount > 0 Then
                StrSql = "Update IncomeHeads set " & IncHead & "='1' where AssesseeNo=@p0 and AY=@p1"
            Else
                StrSql = "Insert into IncomeHeads (AssesseeNo,AY," & IncHead & ") values (@p0,@p1,'1')"
            End If
            RunSqlParams(StrSql, intAssesseeNo.ToString(), strAY)
            StrSql = "select * from IncomeHeads where AssesseeNo=@p0 and AY=@p1"
            dtIncomeHead = GetTableParams(StrSql, intAssesseeNo.ToString(), strAY)
        End If
    End Sub

    ''' <summary>
    ''' Inserts or overwrites a KeyName/KeyValue pair in the in-memory dtOption table only; nothing
    ''' here writes to the database.
    ''' </summary>
    Public Shared Sub AddUpdateSettingInDB(ByVal KeyName As String, ByVal KeyValue As String)
        ' KeyName sits inside a quoted filter expression, so it must not contain a single quote.
        ' The first matching row is the one that gets updated.
        If dtOption.Select("KeyName = '" & KeyName & "'").Length > 0 Then
            dtOption.Select("KeyName = '" & KeyName & "'")(0)("KeyValue") = KeyValue
        Else
            Dim dr As DataRow = dtOption.NewRow()
            dr("KeyName") = KeyName
            dr("KeyValue") = KeyValue
            dtOption.Rows.Add(dr)
        End If
    End Sub

    ''' <summary>
    ''' Appends a row to TaxProLog recording the current assessee number, user, computer, assessee
    ''' name, time stamp and the action text.
    ''' </summary>
    Public Shared Sub TableTriggered(ByVal strAction As String)
        Dim dtNow As DateTime = Convert.ToDateTime(Date.Now)
        ' An empty login name is stored as a single space.
        If strLogin = "" Then strLogin = " "
        ' The assessee number is spliced in as digits, while the text values go through @p0 to @p4
        ' in the order of the column list.
        StrSql = "Insert Into TaxProLog(ANo,UserName,PCName,DeletedAssesseeName,strDateTime,WorkStatus)values(" & intAssesseeNo.ToString() & ",@p0,@p1,@p2,@p3,@p4)"
        ' Apostrophes are removed from the assessee name, and the time is written in the sortable
        ' "s" format, which has the form yyyy-MM-ddTHH:mm:ss.
        RunSqlParams(StrSql, strLogin.ToString(), strComputerName, Replace(strAssesseeName, "'", ""), dtNow.ToString("s"), strAction)
    End Sub

    ''' <summary>
    ''' Records that a piece of work was done for an assessee and year. It deletes any earlier row
    ''' for the same assessee, year and description first, so through this method each such
    ''' combination keeps only its latest date.
    ''' </summary>
    Public Shared Sub WorkDoneTriggered(ByVal WorkDesc As String, ByVal intAssNo As Long, ByVal strWAY As String)
        Dim dtNow As DateTime = Convert.ToDateTime(Date.Now)
        StrSql = "Delete from WorkDoneOn where AssesseeNo=" & intAssNo.ToString() & " and AY=@p0 and WorkDesc=@p1"
        RunSqlParams(StrSql, strWAY, WorkDesc)
        ' WorkDate is stored as CStr of the current time, so its text follows the current
        ' culture's date format.
        StrSql = "INSERT into WorkDoneOn(AssesseeNo,AY,WorkDesc,WorkDate) values (" & intAssNo.ToString() & ",@p0,@p1,@p2)"
        RunSqlParams(StrSql, strWAY, WorkDesc, CStr(dtNow))
    End Sub

    ''' <summary>
    ''' Returns the stored WorkDate text for the assessee, year and description, or an empty string
    ''' when no row matches.
    ''' </summary>
    Public Shared Function ReadWorkDoneTriggered(ByVal WorkDesc As String, ByVal intAssNo As Long, ByVal strWay As String) As Object
        StrSql = "Select WorkDate from WorkDoneOn where AssesseeNo=" & intAssNo.ToString() & " and AY=@p0 and WorkDesc=@p1"
        Return GetSqlvalueParams(StrSql, strWay, WorkDesc).ToString()
    End Function

    ''' <summary>
    ''' On a non-client install, this reads the backup folder from an XML settings file in the
    ''' startup folder. It starts the backup program when today's backup file is missing, and shows
    ''' a reminder when the folder setting is empty or the folder no longer exists.
    ''' </summary>
    Public Shared Sub CheckBackUpFolder()
        If blnClient = False Then
            Dim ds As New DataSet
            Dim strPath As String = ""
            ' When the XML file does not exist nothing happens at all, not even a reminder.
            If Dir(Application.StartupPath & "\TaxPro IT 2015 Auto Backup.xml", FileAttribute.Normal) <> "" Then
                ds.ReadXml(Application.StartupPath & "\TaxPro IT 2015 Auto Backup.xml")
                If ds.Tables(0).Rows.Count > 0 Then
                    strPath = ds.Tables(0).Rows(0)("Path").ToString()
                    If Directory.Exists(strPath) Then
                        ' The expected file name contains today's date in "dd MMM yyyy" form, so
                        ' one backup file is looked for per day.
                        strPath = strPath & "\TaxPro IT 2015 - " & Format(Today.Date, "dd MMM yyyy") & ".bak"
                        If Not File.Exists(Trim(strPath)) Then
                            ' The shared SQL Server connection is closed before the backup program
                            ' starts, which releases this process's hold on it.
                            cnTPIT.Close()
                            ' The backup executable from the startup folder is started with a
                            ' command-line argument and is not waited for; this method returns at
                            ' once.
                            Shell(Application.StartupPath & "\BriteRexBackup.exe BackUpFromIT", AppWinStyle.NormalFocus, False, -1)
                        End If
                    Else
                        ' Reached when the path in the file does not exist as a folder.
                        ShowMessage("If your Data Loss/Damage, then it can not be recover without Data Backup. So please provide TaxPro AutoBackup path and take Data backup daily.")
                    End If
                Else
                    ShowMessage("If your data loss/damage then it can not be recover without Data Backup. So please provide TaxPro AutoBackup path and take Data backup daily.")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes per-user regional settings under HKEY_CURRENT_USER: day-first short and long date
    ''' patterns, a currency symbol and a country code. The day-first pattern matches the day-first
    ''' date text that DateValue parses in this class.
    ''' </summary>
    Public Shared Sub ChangeDateFormat()
        Dim ci As New CultureInfo(CultureInfo.CurrentCulture.Name)
        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "dd/MM/yyyy")
        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sLongDate", "dd/MM/yyyy")
        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sCurrency", "$")
        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "iCountry", "1")
    End Sub

    ''' <summary>
    ''' Fills DicBank_BSR. Dictionary.Add raises on an existing key, so calling this a second time
    ''' raises an error unless the dictionary has been cleared first.
    ''' </summary>
    Public Shared Sub GetBankFromBSR()
        DicBank_BSR.Add("021", "ALLAHABAD BANK")
        DicBank_BSR.Add("034", "ANDHRA BANK")
        DicBank_BSR.Add("636", "AXIS BANK")
        DicBank_BSR.Add("020", "BANK OF BARODA")
        DicBank_BSR.Add("022", "BANK OF INDIA ")
        DicBank_BSR.Add("023", "BANK OF MAHARASHTRA")
        DicBank_BSR.Add("024", "CANARA BANK")
        DicBank_BSR.Add("028", "CENTRAL BANK OF INDIA")
        DicBank_BSR.Add("035", "CORPORATION BANK")
        DicBank_BSR.Add("025", "DENA BANK")
        DicBank_BSR.Add("051", "HDFC BANK")
        DicBank_BSR.Add("639", "ICICI BANK")
        DicBank_BSR.Add("691", "IDBI BANK")
        DicBank_BSR.Add("026", "INDIAN BANK")
        DicBank_BSR.Add("027", "INDIAN OVERSEAS BANK")
        DicBank_BSR.Add("632", "JAMMU & KASHMIR BANK LTD")
        DicBank_BSR.Add("018", "KOTAK MAHINDRA BANK LTD")
        DicBank_BSR.Add("036", "ORIENTAL BANK OF COMMERCE")
        DicBank_BSR.Add("037", "PUNJAB & SINDH BANK")
        DicBank_BSR.Add("030", "PUNJAB NATIONAL BANK")
        DicBank_BSR.Add("017", "STATE BANK OF BIKANER & JAIPUR")
        DicBank_BSR.Add("011", "STATE BANK OF HYDERABAD")
        DicBank_BSR.Add("000", "STATE BANK OF INDIA")
        DicBank_BSR.Add("010", "STATE BANK OF INDIA ")
        DicBank_BSR.Add("001", "STATE BANK OF INDIA")
        DicBank_BSR.Add("002", "STATE BANK OF INDIA")
        DicBank_BSR.Add("006", "STATE BANK OF INDIA")
        DicBank_BSR.Add("016", "STATE BANK OF INDORE")
        DicBank_BSR.Add("012", "STATE BANK OF MYSORE ")
        DicBank_BSR.Add("013", "STATE BANK OF PATIALA ")
        DicBank_BSR.Add("014", "STATE BANK OF SAURASHTRA")
        DicBank_BSR.Add("015", "STATE BANK OF TRAVANCORE")
        DicBank_BSR.Add("033", "SYNDICATE BANK")
        DicBank_BSR.Add("032", "UCO BANK")
        DicBank_BSR.Add("029", "UNION BANK OF INDIA")
        DicBank_BSR.Add("031", "UNITED BANK OF INDIA")
        DicBank_BSR.Add("039", "VIJAYA BANK")
    End Sub

    ''' <summary>
    ''' Fills dicBankIFS with four-letter codes. Like GetBankFromBSR, a second call raises on the
    ''' first duplicate key, which is why BankNameFromBSR calls it only while the dictionary is
    ''' empty.
    ''' </summary>
    Public Shared Sub GetBankName()
        dicBankIFS.Add("ABHY", "Abhyudaya Cooperative Bank")
        dicBankIFS.Add("ADCB", "Abu Dhabi Commercial Bank")
        dicBankIFS.Add("AMCB", "Ahmedabad Mercantile Cooperative Bank")
        dicBankIFS.Add("AKJB", "Akola Janata Commercial Cooperative Bank")
        dicBankIFS.Add("ALLA", "Allahabad Bank")
        dicBankIFS.Add("AUCB", "Almora Urban Co-Operative Bank ltd")
        dicBankIFS.Add("ANDB", "Andhra Bank")
        dicBankIFS.Add("APGB", "Andhra Pragathi Grameena Bank")
        dicBankIFS.Add("ASBL", "Apna Sahakari Bank Ltd")
        dicBankIFS.Add("ANZB", "Australia and New Zealand Banking Group Ltd")
        dicBankIFS.Add("UTIB", "Axis Bank")
        dicBankIFS.Add("IBBK", "Bank International Indonesia")
        dicBankIFS.Add("BOFA", "Bank of America")
        dicBankIFS.Add("BBKM", "Bank of Bahrein and Kuwait")
        dicBankIFS.Add("BARB", "Bank of Baroda")
        dicBankIFS.Add("BCEY", "Bank of Ceylon")
        dicBankIFS.Add("BKID", "Bank of India")
        dicBankIFS.Add("MAHB", "Bank of Maharashtra")
        dicBankIFS.Add("BOTM", "Bank of Tokyo Mitsubishi Ltd")
        dicBankIFS.Add("BARC", "Barclays Bank")
        dicBankIFS.Add("BACB", "Bassein Catholic Co-Op Bank Ltd")
        dicBankIFS.Add("BCBM", "Bharat Cooperative Bank Mumbai Ltd")
        dicBankIFS.Add("BMBL", "Bharatiya Mahila Bank Ltd")
        dicBankIFS.Add("BNPA", "BNP Paribas Bank")
        dicBankIFS.Add("CNRB", "Canara Bank")
        dicBankIFS.Add("CLBL", "Capital Small Finance Bank Limited")
        dicBankIFS.Add("CSBK", "Catholic Syrian Bank")
        dicBankIFS.Add("CBIN", "Central Bank of India")
        dicBankIFS.Add("CTCB", "Chinatrust Commercial Bank")
        dicBankIFS.Add("CITI", "CITI Bank")
        dicBankIFS.Add("CCBL", "Citizen Credit Cooperative Bank")
        dicBankIFS.Add("CIUB", "City Union Bank Ltd")
        dicBankIFS.Add("CTBA", "Commonwealth Bank of Australia")
        dicBankIFS.Add("CORP", "Corporation Bank")
        dicBankIFS.Add("CRLY", "Credit Agricole Corporate and Investment Bank")
        dicBankIFS.Add("CRES", "Credit Suisse AG")
        dicBankIFS.Add("DBSS", "DBS Bank Ltd")
        dicBankIFS.Add("DCBL", "DCB Bank Ltd")
        dicBankIFS.Add("BKDN", "Dena Bank")
        dicBankIFS.Add("DICG", "Deposit Insurance and Credit Guarantee Corporation")
        dicBankIFS.Add("DEUT", "Deutsche Bank")
        dicBankIFS.Add("DLXB", "Dhanlaxmi Bank Ltd")
        ' The trailing space makes this a different key from the four-letter one added above, so
        ' both entries can exist together.
        dicBankIFS.Add("DICG ", " DICGC")
        dicBankIFS.Add("DOHB", "Doha Bank QSC")
        dicBankIFS.Add("DNSB", "Dombivli Nagari Sahakari Bank Ltd")
        dicBankIFS.Add("EIBI", "Export Import Bank of India")
        dicBankIFS.Add("FDRL", "Federal Bank Ltd")
        dicBankIFS.Add("FIRN", "Firstrand Bank Ltd")
        dicBankIFS.Add("PJSB", "G P Parsik Bank")
        dicBankIFS.Add("GGBK", "Gurgaon Gramin Bank Ltd")
        dicBankIFS.Add("HDFC", "HDFC Bank Ltd")
        dicBankIFS.Add("HSBC", "HSBC")
        dicBankIFS.Add("ICIC", "ICICI Bank Ltd")
        dicBankIFS.Add("IBKL", "IDBI Ltd")
        dicBankIFS.Add("IDIB", "Indian Bank")
        dicBankIFS.Add("IOBA", "Indian Overseas Bank")
        dicBankIFS.Add("INDB", "Indusind Bank Ltd")
        dicBankIFS.Add("ICBK", "Industrial and Commercial Bank of China Ltd")
        dicBankIFS.Add("VYSA", "ING Vysya Bank Ltd")
        dicBankIFS.Add("JJSB", "Jalgaon Janata Sahkari Bank Ltd")
        dicBankIFS.Add("JSBL", "Janakalyan Sahakari Bank Ltd")
        dicBankIFS.Add("JASB", "Janaseva Sahakari Bank (Borivli) Ltd")
        dicBankIFS.Add("JANA", "Janaseva Sahakari Bank Ltd")
        dicBankIFS.Add("JSBP", "Janata Sahakari Bank Ltd (Pune)")
        dicBankIFS.Add("CHAS", "JP Morgan Chase Bank NA")
        dicBankIFS.Add("KAIJ", "Kallappanna Awade Ichalkaranji Janata Sahakari Bank Ltd")
        dicBankIFS.Add("KCCB", "Kalupur Commercial Cooperative Bank")
        dicBankIFS.Add("KCBL", "Kapol Cooperative Bank")
        dicBankIFS.Add("KARB", "Karnataka Bank Ltd")
        dicBankIFS.Add("KVGB", "Karnataka Vikas Grameena Bank")
        dicBankIFS.Add("KVBL", "Karur Vysya Bank")
        dicBankIFS.Add("KLGB", "Kerala Gramin Bank")
        dicBankIFS.Add("KKBK", "Kotak Mahindra Bank")
        dicBankIFS.Add("LAVB", "Laxmi Vilas Bank")
        dicBankIFS.Add("MCBL", "Mahanagar Cooperative Bank Ltd")
        dicBankIFS.Add("MSCI", "Maharastra State Cooperative Bank")
        dicBankIFS.Add("MSHQ", "Mashreq Bank")
        dicBankIFS.Add("MHCB", "Mizuho Corporate Bank Ltd")
        dicBankIFS.Add("NUCB", "Nagar Urban Co-Operative Bank")
        dicBankIFS.Add("NGSB", "Nagpur Nagrik Sahakari Bank Ltd")
        dicBankIFS.Add("NATA", "National Australia Bank")
        dicBankIFS.Add("NICB", "New India Cooperative Ban Ltd")
        dicBankIFS.Add("NKGS", "NKGSB Cooperative Bank Ltd")
        dicBankIFS.Add("NMGB", "North Malabar Gramin Bank")
        dicBankIFS.Add("NNSB", "Nutan Nagarik Sahakari Bank Ltd")
        dicBankIFS.Add("OIBA", "Oman International Bank")
        dicBankIFS.Add("ORBC", "Oriental Bank of Commerce")
        dicBankIFS.Add("PKGB", "Pragathi Krishna Gramin Bank")
        dicBankIFS.Add("PRTH", "Prathama Bank")
        dicBankIFS.Add("PMEC", "Prime Co-Operative Bank Ltd")
        dicBankIFS.Add("PMCB", "Punjab and Maharashtra Cooperative Bank Ltd")
        dicBankIFS.Add("PSIB", "Punjab and Sind Bank")
        dicBankIFS.Add("PUNB", "Punjab National Bank")
        dicBankIFS.Add("RABO", "Rabobank International")
        dicBankIFS.Add("RSBL", "Rajgurunagar Sahakari Bank Ltd")
        dicBankIFS.Add("RNSB", "Rajkot Nagarik Sahakari Bank Ltd")
        dicBankIFS.Add("RBIS", "Reserve Bank of India")
        dicBankIFS.Add("SAHE", "Sahebrao Deshmukh Co-Op. Bank Ltd")
        dicBankIFS.Add("SABR", "SBER Bank")
        dicBankIFS.Add("SHBK", "Shinhan Bank")
        dicBankIFS.Add("SKSB", "Shikshak Sahakari Bank Ltd")
        dicBankIFS.Add("CRUB", "Shri Chhatrapati Rajarshi Shahu Urban Co-Op Bank Ltd")
        dicBankIFS.Add("SOGE", "Societe Generale")
        dicBankIFS.Add("SJSB", "Solapur Janata Sahkari Bank Ltd")
        dicBankIFS.Add("SIBL", "South Indian Bank")
        dicBankIFS.Add("SCBL", "Standard Chartered Bank")
        dicBankIFS.Add("SBBJ", "State Bank of Bikaner and Jaipur")
        dicBankIFS.Add("SBHY", "State Bank of Hyderabad")
        dicBankIFS.Add("SBIN", "State Bank of India")
        dicBankIFS.Add("STCB", "State Bank of Mauritius Ltd")
        dicBankIFS.Add("SBMY", "State Bank of Mysore")
        dicBankIFS.Add("STBP", "State Bank of Patiala")
        dicBankIFS.Add("SBTR", "State Bank of Travancore")
        dicBankIFS.Add("SMBC", "Sumitomo Mitsui Banking Corporation")
        dicBankIFS.Add("SUTB", "Sutex Cooperative Bank Ltd")
        dicBankIFS.Add("SYNB", "Syndicate Bank")
        dicBankIFS.Add("TMBL", "Tamil Nadu Mercantile Bank")
        dicBankIFS.Add("APMC", "The A.P. Mahesh Co-Op Urban Bank Ltd")
        dicBankIFS.Add("ADCC", "The Akola District Central Co-Operative Bank")
        dicBankIFS.Add("APBL", "The Andhra Pradesh State Coop Bank Ltd")
        dicBankIFS.Add("NOSC", "The Bank of Nova Scotia")
        dicBankIFS.Add("COSB", "The Cosmos Cooperative Bank Ltd")
        dicBankIFS.Add("DLSC", "The Delhi State Cooperative Bank Ltd")
        dicBankIFS.Add("GDCB", "The Gadchiroli District Central Cooperative Bank Ltd")
        dicBankIFS.Add("GBCB", "The Greater Bombay Co-operative Bank Ltd")
        dicBankIFS.Add("GSCB", "The Gujarat State Co-Operative Bank Ltd")
        dicBankIFS.Add("JPCB", "The Jalgaon Peoples Co-Op Bank")
        dicBankIFS.Add("JAKA", "The Jammu and Kashmir Bank")
        dicBankIFS.Add("KJSB", "The Kalyan Janata Sahakari Bank Ltd")
        dicBankIFS.Add("KACE", "The Kangra Central Cooperative Bank Ltd")
        dicBankIFS.Add("KANG", "The Kangra Cooperative Bank Ltd")
        dicBankIFS.Add("KUCB", "The Karad Urban Co-op Bank Ltd")
        dicBankIFS.Add("KSCB", "The Karnataka State Apex Cooperative Bank Ltd")
        dicBankIFS.Add("KNSB", "The Kurmanchal Nagar Sahkari Bank Ltd")
        dicBankIFS.Add("MSNU", "The Mehsana Urban Cooperative Bank Ltd")
        dicBankIFS.Add("MDCB", "The Mumbai District Central Co-Op Bank Ltd")
        dicBankIFS.Add("MUBL", "The Municipal Co Operative Bank Ltd, Mumbai")
        dicBankIFS.Add("NTBL", "The Nainital Bank Ltd")
        dicBankIFS.Add("NMCB", "The Nasik Merchants Co-Op Bank Ltd")
        dicBankIFS.Add("RSCB", "The Rajasthan State Cooperative Bank Ltd")
        dicBankIFS.Add("ABNA", "The Royal Bank of Scotland N.V.")
        dicBankIFS.Add("SRCB", "The Saraswat Cooperative Bank Ltd")
        dicBankIFS.Add("SVBL", "The Seva Vikas Co-Operative Bank Ltd")
        dicBankIFS.Add("SVCB", "The Shamrao Vithal Cooperative Bank Ltd")
        dicBankIFS.Add("SDCB", "The Surat District Co Operative Bank Ltd")
        dicBankIFS.Add("SPCB", "The Surat Peoples Co-Op Bank Ltd")
        dicBankIFS.Add("TNSC", "The Tamilnadu State Apex Cooperative Bank")
        dicBankIFS.Add("TBSB", "The Thane Bharat Sahakari Bank Ltd")
        dicBankIFS.Add("TDCB", "The Thane District Central Co-Op Bank Ltd")
        dicBankIFS.Add("VARA", "The Varachha Co-Op. Bank Ltd")
        dicBankIFS.Add("VSBL", "The Vishweshwar Sahakari Bank Ltd")
        dicBankIFS.Add("WBSC", "The West Bengal State Cooperative Bank Ltd")
        dicBankIFS.Add("ZCBL", "The Zoroastrian Cooperative Bank Limited")
        dicBankIFS.Add("TJSB", "TJSB Sahakari Bank Ltd")
        dicBankIFS.Add("TGMB", "Tumkur Grain Merchants Cooperative Bank Ltd")
        dicBankIFS.Add("UCBA", "UCO Bank")
        dicBankIFS.Add("UBIN", "Union Bank of India")
        dicBankIFS.Add("UTBI", "United Bank of India")
        dicBankIFS.Add("UOVB", "United Overseas Bank")
        dicBankIFS.Add("VVSB", "Vasai Vikas Sahakari Bank Ltd")
        dicBankIFS.Add("VIJB", "Vijaya Bank")
        dicBankIFS.Add("WPAC", "Westpac Banking Corporation")
        dicBankIFS.Add("HVBK", "Woori Bank")
        dicBankIFS.Add("YESB", "Yes Bank Ltd")
        dicBankIFS.Add("ZSBL", "Zila Sahkari Bank Ltd Ghaziabad")
        dicBankIFS.Add("HCBL", "The HASTI Co-Operative Bank Ltd")
        dicBankIFS.Add("BDBL", "BANDHAN BANK LIMITED")
        dicBankIFS.Add("IDFB", "IDFC BANK LIMITED")
        dicBankIFS.Add("IBKO", "INDUSTRIAL BANK OF KOREA")
        dicBankIFS.Add("NBAD", "NATIONAL BANK OF ABU DHABI PJSC")
        dicBankIFS.Add("SUNB", "SURAT NATIONAL COOPERATIVE BANK LIMITED")
        dicBankIFS.Add("KOEX", "KEB Hana Bank")
        dicBankIFS.Add("RATN", "RBL Bank Limited")
        dicBankIFS.Add("PUCB", "The Pandharpur Urban Co Op. Bank Ltd. Pandharpur")
        dicBankIFS.Add("SBLS", "Samarth Sahakari Bank Ltd")
        dicBankIFS.Add("SMCB", "Shivalik Mercantile Co Operative Bank Ltd")
        dicBankIFS.Add("DEOB", "DEOGIRI NAGARI SAHAKARI BANK LTD. AURANGABAD")
        dicBankIFS.Add("HPSC", "HIMACHAL PRADESH STATE COOPERATIVE BANK LTD")
        dicBankIFS.Add("AIRP", "AIRTEL PAYMENTS BANK LIMITED")
        dicBankIFS.Add("ESFB", "EQUITAS SMALL FINANCE BANK LIMITED")
        dicBankIFS.Add("IDUK", "IDUKKI DISTRICT CO OPERATIVE BANK LTD")
        dicBankIFS.Add("MAHG", "Maharashtra Gramin Bank")
        dicBankIFS.Add("TSAB", "TELANGANA STATE COOP APEX BANK")
        dicBankIFS.Add("NVNM", "THE NAVNIRMAN CO-OPERATIVE BANK LIMITED")
        dicBankIFS.Add("UJVN", "Ujjivan Small Finance Bank Limited")
        dicBankIFS.Add("AUBL", "AU SMALL FINANCE BANK LIMITED")
        dicBankIFS.Add("ESMF", "ESAF SMALL FINANCE BANK LIMITED")
        dicBankIFS.Add("PYTM", "PAYTM PAYMENTS BANK LTD")
        dicBankIFS.Add("SURY", "SURYODAY SMALL FINANCE BANK LIMITED")
        dicBankIFS.Add("TTCB", "TEXTILE TRADERS CO OPERATIVE BANK LTD")
        dicBankIFS.Add("BARA", "THE BARAMATI SAHAKARI BANK LTD")
        dicBankIFS.Add("SIDC", "THE SINDHUDURG DISTRICT CENTRAL COOP BANK LTD")
        dicBankIFS.Add("UTKS", "UTKARSH SMALL FINANCE BANK")
        dicBankIFS.Add("FINO", "FINO PAYMENTS BANK")
        dicBankIFS.Add("FSFB", "FINCARE SMALL FINANCE BANK LTD")
        dicBankIFS.Add("KDCB", "KOZHIKODE DISTRICT COOPERATIAVE BANK LTD")
    End Sub

    ''' <summary>
    ''' Finds the first place where the given code appears in the text of an IFSC.txt file in the
    ''' startup folder. It takes the four characters just before that position as a bank code and
    ''' returns the matching name from dicBankIFS, or an empty string.
    ''' </summary>
    Public Shared Function BankNameFromBSR(ByVal strBSRCode As Object) As String
        Dim strBankName As String = ""
        ' The code table is loaded on first use, so callers need not call GetBankName themselves.
        If Not dicBankIFS.Count > 0 Then GetBankName()
        If strIFSCFile = "" Then
            ' The file text is cached in the shared strIFSCFile, so the file is read only while
            ' that field is empty.
            If File.Exists(Application.StartupPath & "\IFSC.txt") Then strIFSCFile = File.ReadAllText(Application.StartupPath & "\IFSC.txt")
        End If
        If strIFSCFile <> "" Then
            Dim lngPos As Long
            ' The search is a plain text search over the whole file, so the first occurrence
            ' anywhere in it wins.
            lngPos = strIFSCFile.IndexOf(strBSRCode)
            If Not lngPos < 0 Then
                ' For example, a match at index 10 takes the characters at indexes 6 to 9. The
                ' match must be at index 4 or later for those four characters to exist.
                Dim strCode As String = strIFSCFile.Substring(CInt(lngPos - 4), 4)
                If dicBankIFS.ContainsKey(strCode) Then strBankName = dicBankIFS(strCode)
            End If
        End If
        Return strBankName
    End Function

    ''' <summary>
    ''' Overwrites a note text file in the shared folder with strText, creating the file first if it
    ''' is missing. It does nothing when the shared folder does not exist.
    ''' </summary>
    Public Shared Sub WriteNotePad(Optional ByVal strText As String = "")
        If Not Directory.Exists(strSharedFolderPath) Then Exit Sub
        Dim strFile As String = strSharedFolderPath & "\TPStickyNote.txt"
        Dim fs As FileStream = Nothing
        If Not File.Exists(strFile) Then
            ' Disposing the stream from File.Create releases the new file's handle before
            ' WriteAllText opens the file again.
            fs = File.Create(strFile)
            Using fs
            End Using
        End If
        ' The False argument means overwrite, so the file holds only strText afterwards.
        My.Computer.FileSystem.WriteAllText(strFile, strText, False)
    End Sub

    ''' <summary>
    ''' Returns the note text from the shared folder, or an empty string when the folder or the file
    ''' is missing.
    ''' </summary>
    Public Shared Function ReadNotePad() As String
        If Not Directory.Exists(strSharedFolderPath) Then
            Return ""
        Else
            Dim strFile As String = strSharedFolderPath & "\TPStickyNote.txt"
            Dim strText As String = ""
            If File.Exists(strFile) Then
                Using sr As TextReader = New StreamReader(strFile)
                    ' Only the first line is read, so a note written with line breaks comes back
                    ' cut off after its first line.
                    strText = sr.ReadLine()
                End Using
            End If
            Return strText
        End If
    End Function

    ''' <summary>
    ''' Returns False when strSec is 44AD or 44ADA and the assessee is not allowed that section; any
    ''' other section returns True.
    ''' </summary>
    Public Shared Function DeemedSecApp(ByVal strNature As String, ByVal strBooks As String, ByVal strSec As String) As Boolean
        Dim blnApp As Boolean = True
        ' Company types (any status ending in Company), limited liability firms, co-operative
        ' banks, registered societies and co-operative societies are refused those sections
        ' whatever the books or nature.
        If strAssesseeStatus.EndsWith("Company") Or strAssesseeStatus = "Limited Liability Firm" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Or strAssesseeStatus = "Co-operative Society" Then
            If strSec = "44AD" Or strSec = "44ADA" Then blnApp = False
        Else
            Select Case strBooks
                Case "Audited"
                    If strSec = "44AD" Or strSec = "44ADA" Then blnApp = False
                ' Books left empty keep the result True, even for the restricted sections.
                Case ""
                Case Else
                    ' For books that are not empty and not Audited, only speculation or specified
                    ' business is refused the two sections. For example, Regular books with
                    ' another nature and 44AD returns True.
                    Select Case strNature
                        Case "Speculation Business", "Specified Business"
                            If strSec = "44AD" Or strSec = "44ADA" Then blnApp = False
                    End Select
            End Select
        End If
        Return blnApp
    End Function

    ''' <summary>
    ''' Triples the control's height and brings it to the front.
    ''' </summary>
    Public Shared Sub MaximiseSpread(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = CInt(Val(sprActiveCintrol.Height) * 3)
        sprActiveCintrol.BringToFront()
    End Sub

    ''' <summary>
    ''' Divides the height by three, undoing MaximiseSpread. For example 100 becomes 300 and then
    ''' 100 again; calling this without a matching maximise shrinks the control, for example 100 to
    ''' 33.
    ''' </summary>
    Public Shared Sub MinimisedSprad(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = CInt(Val(sprActiveCintrol.Height) / 3)
    End Sub

    ''' <summary>
    ''' Shortens known long disallowance captions to shorter ones. The match is exact and
    ''' case-sensitive, so a caption that differs by a space or a letter is returned unchanged.
    ''' </summary>
    Public Shared Function GetBusinessITem(ByVal strVal As String) As String
        Select Case strVal
            Case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B"
                Return "Amount disallowable under section 40 (a)(i)"
            Case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B"
                Return "Amount disallowable under section 40(a)(ia)"
            Case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B"
                Return "Amount disallowable under section 40(a)(iii)"
            Case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)"
                Return "Amount paid by way of royalty, license fee,service fee etc."
            Case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member"
                Return "Amount of interest, salary, bonus, commission etc."
            Case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016"
                Return "Amount disallowable under section 40 (a)(ib)"
            Case "Any sum in the nature of tax, duty, cess or fee under any law"
                Return "Any sum in the nature of tax, duty, cess or fee under any law"
            Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                Return "Any sum payable by way of contribution to any provident fund etc."
            Case "Any sum payable to an employee as bonus or commission for services rendered"
                Return "Any sum payable to an employee as bonus or commission"
            Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation"
                Return "Any sum payable as interest on any loan etc."
            Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                Return "Any sum payable as interest on any loan or borrowing etc."
            Case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession"
                Return "Expenditure expended wholly NOT for the purpose of business"
            Case "Expenditure on advertisement in any souvenir etc. published by political party"
                Return "Expenditure on advertisement in any souvenir etc."
            Case "Expenditure incurred for any purpose which is an offence or which is provibited by law"
                Return "Expenditure incurred for any purpose which is an offence"
            Case "Premium paid for insurance against risk of damage or destruction of stocks or store"
                Return "Premium paid for insurance against risk of damage"
            Case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend"
                Return "Any sum paid to an employee as bonus or commission"
            Case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income"
                Return "Amount of securities transaction paid in respect of transaction in securities"
            Case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act"
                Return "Any sum received from employee as a contribution to any PF"
            Case "Expenditure for purchase of sugarcane in excess of the government approved price"
                Return "Expenditure for purchase of sugarcane in excess of the govt approved price"
            Case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]"
                Return "Marked to market loss accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]"
            Case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft"
                Return "Amount in excess of twenty thousand rupees paid "
            Case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution"
                Return "Any sum paid as an employer for setting up or as contribution to any fund"
            Case Else
                Return strVal
        End Select
    End Function

    ''' <summary>
    ''' Returns S or V for an individual whom CheckSeniorCitizen marked senior or very senior. Every
    ''' other case, including a Minor individual and any HUF or artificial juridical person, returns
    ''' O.
    ''' </summary>
    Public Shared Function GetCategoryCode() As String
        Dim strCategory As String = "O"
        Select Case strAssesseeStatus
            Case "Individual", "HUF", "Artificial Juridical Person"
                If strAssesseeStatus = "Individual" Then
                    ' This depends on labSeniorCitizen holding the current assessee's result, so
                    ' CheckSeniorCitizen must run for that assessee first.
                    If labSeniorCitizen = "Senior Citizen" Then
                        strCategory = "S"
                    ElseIf labSeniorCitizen = "V.Senior Citizen" Then
                        strCategory = "V"
                    End If
                End If
        End Select
        Return strCategory
    End Function

    ''' <summary>
    ''' Finds the archiver's open command in the registry and starts it hidden, extracting filepath
    ''' into WorkingDirectory. It returns True as soon as the process starts, without waiting or
    ''' checking the result. There is no handler, so a missing registry key raises to the caller.
    ''' </summary>
    Public Shared Function UnRar(ByVal WorkingDirectory As String, ByVal filepath As String) As Boolean
        Dim blnResult As Boolean = False
        Dim objRegKey As RegistryKey = Registry.ClassesRoot.OpenSubKey("WinRAR\Shell\Open\Command")
        Dim obj As Object = objRegKey.GetValue("")
        Dim strWinRAR As String = obj.ToString()
        ' The command text is cut to drop its first character and its last six, leaving the part
        ' used as the executable path.
        strWinRAR = strWinRAR.Substring(1, strWinRAR.Length - 7)
        objRegKey.Close()
        ' X is passed as the archiver's extract command, and the archive path and destination
        ' folder are quoted so that paths with spaces stay whole arguments.
        Dim strArgs As String = " X  """ & filepath & """  """ & WorkingDirectory & """"
        Dim psi As New ProcessStartInfo
        psi.UseShellExecute = False
        psi.FileName = strWinRAR
        psi.Arguments = strArgs
        psi.WindowStyle = ProcessWindowStyle.Hidden
        psi.WorkingDirectory = WorkingDirectory & "\"
        Dim proc As New Process
        proc.StartInfo = psi
        ' The process is not waited for, so the extracted files may not all exist yet when this
        ' returns.
        proc.Start()
        blnResult = True
        Return blnResult
    End Function

    Public Shared Sub SetNewTaxRegimeFromPreviousYear()
        StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,TaxRegimeApp)values(" & intAssesseeNo.ToString() & ",@p0,'NewRegime')"
        RunSqlParams(StrSql, strAY)
    End Sub

    ''' <summary>
    ''' Sets the assessee's row of strAY back to the old regime (an empty TaxRegimeApp), when the
    ''' user keeps the previous year's old regime; the hub calls it when that row exists.
    ''' </summary>
    Public Shared Sub SetOldTaxRegimeFromPreviousYear()
        ' Only TaxRegimeApp is changed. If no row exists for that assessee and year, the update
        ' affects nothing.
        StrSql = "update NewTaxRegimeInc set TaxRegimeApp='' where AssesseeNo=" & intAssesseeNo.ToString() & " and AY=@p0"
        RunSqlParams(StrSql, strAY)
    End Sub

    ''' <summary>
    ''' Maps a payment date to an advance-tax instalment number from 1 to 5 by testing it against
    ''' ascending cutoff dates built from strAYLeft. The earlier cutoffs use the year before
    ''' strAYLeft, and the later ones use strAYLeft itself.
    ''' </summary>
    Public Shared Function GetInstallemtNo(ByVal strAdDate As DateTime) As Short
        Dim intInstallment As Short
        ' Companies, and any status whose strAY text sorts at or above 2017-18, use the five-slot
        ' schedule. The comparison is on text, so for example 2018-19 qualifies and 2016-17 does
        ' not.
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            ' For strAY 2020-21 with any of the listed north-eastern state names in the first
            ' assessee row's PAState, the third cutoff falls at the end of December instead of
            ' mid-December. dtAssessee must have at least one row when this is reached.
            If strAY = "2020-21" And (dtAssessee.Rows(0)("PAState").ToString().Contains("Arunachal Pradesh") Or dtAssessee.Rows(0)("PAState").ToString().Contains("Assam") Or dtAssessee.Rows(0)("PAState").ToString().Contains("Tripura") Or dtAssessee.Rows(0)("PAState").ToString().Contains("Meghalaya") Or dtAssessee.Rows(0)("PAState").ToString().Contains("Nagaland") Or dtAssessee.Rows(0)("PAState").ToString().Contains("Manipur") Or dtAssessee.Rows(0)("PAState").ToString().Contains("Mizoram")) Then
                ' With strAYLeft 2021, for example, the first three cutoffs are built with year
                ' 2020 and the fourth with 2021. A date after the fourth cutoff is counted as
                ' instalment 5.
                If strAdDate <= DateValue("15/06/" & (Val(strAYLeft) - 1)) Then
                    intInstallment = 1
                ElseIf strAdDate <= DateValue("15/09/" & (Val(strAYLeft) - 1)) Then
                    intInstallment = 2
                ElseIf strAdDate <= DateValue("31/12/" & (Val(strAYLeft) - 1)) Then
                    intInstallment = 3
                ElseIf strAdDate <= DateValue("15/03/" & strAYLeft) Then
                    intInstallment = 4
                Else
                    intInstallment = 5
                End If
            Else
                If strAdDate <= DateValue("15/06/" & (Val(strAYLeft) - 1)) Then
                    intInstallment = 1
                ElseIf strAdDate <= DateValue("15/09/" & (Val(strAYLeft) - 1)) Then
                    intInstallment = 2
                ElseIf strAdDate <= DateValue("15/12/" & (Val(strAYLeft) - 1)) Then
                    intInstallment = 3
                ElseIf strAdDate <= DateValue("15/03/" & strAYLeft) Then
                    intInstallment = 4
                Else
                    intInstallment = 5
                End If
            End If
        Else
            ' The other statuses before 2017-18 start at instalment 2. A date after the last
            ' cutoff in this chain matches no branch and returns 0, the default of a Short.
            If strAdDate <= DateValue("15/09/" & (Val(strAYLeft) - 1)) Then
                intInstallment = 2
            ElseIf strAdDate <= DateValue("15/12/" & (Val(strAYLeft) - 1)) Then
                intInstallment = 3
            ElseIf strAdDate <= DateValue("15/03/" & strAYLeft) Then
                intInstallment = 4
            ElseIf strAdDate <= DateValue("31/03/" & strAYLeft) Then
                intInstallment = 5
            End If
        End If
        Return intInstallment
    End Function

    ''' <summary>
    ''' Picks the shared report table name and education cess rate from strAY by comparing text. For
    ''' example, 2021-22 gives ReportTable with a cess rate of 0.04, and 2018-19 gives ReportTable
    ''' with 0.03.
    ''' </summary>
    Public Shared Sub SetReportTableName_EducessRate()
        ' Year texts at or above 2022-23 use the newer table name.
        If strAY >= "2022-23" Then
            strReportTable = "ReportTable2022"
        Else
            strReportTable = "ReportTable"
        End If
        If strAY >= "2019-20" Then
            ' The rate is parsed from text, so the current culture's decimal separator decides how
            ' this string is read.
            dblCessRate = CDbl("0.04")
        Else
            dblCessRate = CDbl("0.03")
        End If
    End Sub

End Class
