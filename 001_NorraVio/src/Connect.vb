' Runs SQL against either SQL Server or MySQL, chosen per call by the shared flag blnIsMySql, and
' hands results back as readers, tables, data sets, single strings or combo-box bindings. Every
' data helper follows the same pattern: reopen the shared connection from StrSqlConnection if it
' is not usable, run the command, then close the connection, so the next helper always reopens it.
' A few WinForms helpers for clearing, centring titles and filtering keystrokes sit alongside. A
' licence check limits the free licence by code number and by row count before features run.
Imports NorraVio.TPITRMod1
Imports NorraVio.NewEncryption
Imports DITUtility.DITUtilClass
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class Connect


    Private Shared cn As SqlConnection 'for ados connection

    'Return Sql Connection
    Public Shared Function connects() As SqlConnection
        Return cn
    End Function

    ''' <summary>
    ''' Returns the absolute difference rounded by CInt, which rounds halves to even: 10.5 and 3
    ''' give 7.5, which becomes 8, while 5.5 and 3 give 2.5, which becomes 2.
    ''' </summary>
    Public Shared Function AmtDiff(ByVal dblFirst As Double, ByVal dblSecond As Double) As Integer
        If dblFirst > dblSecond Then
            Return CInt(dblFirst - dblSecond)
        Else
            Return CInt(dblSecond - dblFirst)
        End If
    End Function

    'Return reader object to be manipulated
    Public Shared Function GetReader(ByVal sql As String) As SqlDataReader
        On Error GoTo L1
        If cnTPIT.State <> ConnectionState.Open Then
            cnTPIT = New SqlConnection(StrSqlConnection)
            cnTPIT.Open()
        End If
        Dim result As SqlDataReader
        Dim cmd As New SqlCommand(sql, cnTPIT)
        result = cmd.ExecuteReader()
        Return result
Rtn:
        cnTPIT.Close()
        Exit Function
L1:
        ClsError.ReportErrors()
        ClsError.LogError(sql)
        Resume Rtn
    End Function
    ''' <summary>
    ''' Fills a table named Ttbl and binds its DefaultView to the combo box, with Tvalue as the
    ''' column shown and TMember as the column returned by SelectedValue.
    ''' </summary>
    Public Shared Sub Combofill(ByVal sql As String, ByVal cb As ComboBox, ByVal Ttbl As String, ByVal Tvalue As String, ByVal TMember As String)

        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT = New SqlConnection(StrSqlConnection)
                cnTPIT.Open()
            End If
            Dim da As New SqlDataAdapter(sql, cnTPIT)
            Dim ds As New DataSet()
            da.Fill(ds, Ttbl)
            cb.DataSource = ds.Tables(Ttbl).DefaultView
            cb.DisplayMember = Tvalue
            cb.ValueMember = TMember
            cnTPIT.Close()
        Else
            ' The MySQL branch builds its connection from the same StrSqlConnection string as the
            ' SQL Server branch.
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql = New MySqlConnection(StrSqlConnection)
                cnTPITMysql.Open()
            End If
            Dim dademp As New MySqlDataAdapter(sql, cnTPITMysql)
            Dim dsemp As New DataSet()
            dademp.Fill(dsemp, Ttbl)
            cb.DataSource = dsemp.Tables(Ttbl).DefaultView
            cb.DisplayMember = Tvalue
            cb.ValueMember = TMember
            cnTPITMysql.Close()
        End If

    End Sub
    ''' <summary>
    ''' Only the first column of each row becomes a list item. With no rows, dt.Rows.Count - 1 is
    ''' -1, which gives a zero-length array and an empty drop-down.
    ''' </summary>
    Public Shared Sub SprComboFill(ByRef spr As FarPoint.Win.Spread.SheetView, ByVal col As Integer, ByVal query As String)
        Dim dt As DataTable = GetTable(query)
        Dim items(dt.Rows.Count - 1) As String
        For i = 0 To dt.Rows.Count - 1
            items(i) = dt.Rows(i)(0).ToString
        Next
        Dim ct As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ct.Items = items
        spr.Columns(col).CellType = ct
    End Sub
    ''' <summary>
    ''' Doubles embedded single quotes, then wraps the value in quotes, so O'Neil becomes 'O''Neil'.
    ''' </summary>
    Public Shared Function sqlString(ByVal s As String) As String
        s = s.Replace("'", "''")
        Return "'" + s + "'"
    End Function

    ''' <summary>
    ''' The late-bound f.controls call needs Option Strict Off and walks only direct children, so
    ''' controls inside panels or group boxes are left unchanged.
    ''' </summary>
    Public Shared Sub clearFrom(ByVal f As Object)
        Dim c As Control
        For Each c In f.controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.Text = ""
            End If
            If TypeOf c Is DateTimePicker Then
                c.Text = Date.Today
            End If
        Next
    End Sub

    Public Shared Function GetTable(ByVal sql As String) As DataTable
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT = New SqlConnection(StrSqlConnection)
                cnTPIT.Open()
            End If
            Dim da As New SqlDataAdapter(sql, cnTPIT)
            Dim dt As New DataTable()
            da.Fill(dt)
            cnTPIT.Close()
            Return dt
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql = New MySqlConnection(StrSqlConnection)
                cnTPITMysql.Open()
            End If
            Dim da As New MySqlDataAdapter(sql, cnTPITMysql)
            Dim dt As New DataTable()
            da.Fill(dt)
            cnTPITMysql.Close()
            Return dt
        End If

    End Function
    ''' <summary>
    ''' Unlike the other helpers, this one reopens only when the state is Closed or Broken, so a
    ''' connection in any other non-Open state is used as it is.
    ''' </summary>
    Public Shared Function FillDataSet(ByVal sql As String) As DataSet
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
                cnTPIT = New SqlConnection(StrSqlConnection)
                cnTPIT.Open()
            End If
            Dim da As New SqlDataAdapter(sql, cnTPIT)
            Dim ds As New DataSet()
            da.Fill(ds)
            cnTPIT.Close()
            Return ds
        Else
            If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then
                cnTPITMysql = New MySqlConnection(StrSqlConnection)
                cnTPITMysql.Open()
            End If
            Dim da As New MySqlDataAdapter(sql, cnTPITMysql)
            Dim ds As New DataSet
            da.Fill(ds)
            cnTPITMysql.Close()
            Return ds
        End If
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as text, or "" when no row comes back. A DBNull
    ''' value also gives "" through ToString.
    ''' </summary>
    Public Shared Function Getsqlvalue(ByVal sql As String, Optional ByVal t As SqlTransaction = Nothing) As String
        If blnIsMySql = False Then
            Dim cmd As New SqlCommand()
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT = New SqlConnection(StrSqlConnection)
                cnTPIT.Open()
            End If
            ' The optional transaction is attached only on the SQL Server branch. It must belong
            ' to cnTPIT, which is closed again before the method returns.
            If t Is Nothing Then
                cmd = New SqlCommand(sql, cnTPIT)
            Else
                cmd = New SqlCommand(sql, cnTPIT, t)
            End If
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            Dim retStr As String = ""
            If dr.Read Then
                retStr = dr(0).ToString
            End If
            cmd.Dispose()
            cmd = Nothing
            dr.Close()
            cnTPIT.Close()
            Return retStr
        Else
            Dim cmd As New MySqlCommand()
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql = New MySqlConnection(StrSqlConnection)
                cnTPITMysql.Open()
            End If
            If t Is Nothing Then
                cmd = New MySqlCommand(sql, cnTPITMysql)
            Else
                cmd = New MySqlCommand(sql, cnTPITMysql)
            End If
            Dim dr As MySqlDataReader = cmd.ExecuteReader()
            Dim retStr As String = ""
            If dr.Read Then
                retStr = dr(0).ToString
            End If
            cmd.Dispose()
            cmd = Nothing
            dr.Close()
            cnTPITMysql.Close()
            Return retStr
        End If

    End Function
    ''' <summary>
    ''' Runs a statement with no result set, and the affected-row count is discarded. Exceptions are
    ''' not caught, so a failing statement leaves the connection open.
    ''' </summary>
    Public Shared Sub RunSql(ByVal sql As String)
        If blnIsMySql = False Then
            Dim cmd As New SqlCommand()
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
                cnTPIT = New SqlConnection(StrSqlConnection)
                cnTPIT.Open()
            End If
            cmd = New SqlCommand(sql, cnTPIT)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            cmd = Nothing
            cnTPIT.Close()
        Else
            Dim cmd As New MySqlCommand()
            If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then
                cnTPITMysql = New MySqlConnection(StrSqlConnection)
                cnTPITMysql.Open()
            End If
            cmd = New MySqlCommand(sql, cnTPITMysql)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            cmd = Nothing
            cnTPITMysql.Close()
        End If

    End Sub

    ''' <summary>
    ''' Centres the title by prepending spaces until their width reaches the gap before the text.
    ''' For a 400-wide form, 100-wide text and 4-wide spaces, startof is 150. j rises by 4 until 4 +
    ''' j reaches 150, at j = 148 after 37 passes, giving 38 leading spaces. Calling it twice adds
    ''' more spaces.
    ''' </summary>
    Public Shared Sub centerform(ByVal f As Form)
        Dim g As Graphics = f.CreateGraphics
        Dim startof As Double = f.Width / 2 - g.MeasureString(f.Text.Trim, f.Font).Width / 2
        Dim widthofStr As Double = g.MeasureString(" ", f.Font).Width
        Dim str As String = " "
        Dim j As Integer = 0
        Do
            str = str + " "
            ' j is an Integer, so each fractional space width is rounded as it is added.
            j = j + widthofStr
        Loop While widthofStr + j < startof
        f.Text = str + f.Text
    End Sub
    ''' <summary>
    ''' Lets backspace and '.' through and suppresses any other non-digit key by setting Handled.
    ''' </summary>
    Public Shared Sub OnlyNumber(ByVal e As KeyPressEventArgs)
        If e.KeyChar = vbBack = True Or e.KeyChar = "." = True Then
            Exit Sub
        End If
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The command builder generates insert, update and delete commands from the select in strsql,
    ''' which must return a primary key or unique column. Update then applies each row according to
    ''' its RowState.
    ''' </summary>
    Public Shared Sub UpdateDataSet(ByVal strsql As String, ByVal dtDataTable As DataTable)
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT = New SqlConnection(StrSqlConnection)
                cnTPIT.Open()
            End If
            Dim cb As New SqlCommandBuilder
            Dim dataAdapter As New SqlDataAdapter(strsql, cnTPIT)
            cb = New SqlCommandBuilder(dataAdapter)
            dataAdapter.Update(dtDataTable)
            cnTPIT.Close()
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql = New MySqlConnection(StrSqlConnection)
                cnTPITMysql.Open()
            End If
            Dim cb As New MySqlCommandBuilder
            Dim dataAdapter As New MySqlDataAdapter(strsql, cnTPITMysql)
            cb = New MySqlCommandBuilder(dataAdapter)
            dataAdapter.Update(dtDataTable)
            cnTPITMysql.Close()
        End If

    End Sub
    ''' <summary>
    ''' A "P" licence always passes. An "F" licence fails when the first dash-separated part of
    ''' strCode is 13 or more. "12-A" continues, and Val treats a non-numeric prefix as 0. It also
    ''' fails when more than 20 TaxDetails rows exist for strFY, so exactly 20 still passes. Any
    ''' other licence type shows a notice and returns False.
    ''' </summary>
    Public Shared Function CheckFreeLicense(ByVal strCode As String) As Boolean
        If UCase(LicenseType) = "F" Then
            If Val(Split(strCode, "-")(0)) >= 13 Then
                FreeMessage()
                Return False
            End If
            ' Overwrites the shared strsql variable.
            strsql = "select count(*) from TaxDetails where AY='" & Replace(strFY, "'", "''") & "'"
            If Val(Getsqlvalue(strsql).ToString) > 20 Then
                Return False
            End If
            Return True


        ElseIf UCase(LicenseType) = "P" Then
            Return True
        End If
        MsgBox("Please check License or Contact BradeVex Pvt. Ltd. Ph: (0100) 5550100", MsgBoxStyle.Information)
        Return False
    End Function
    Public Shared Sub FreeMessage()
        MessageBox.Show("This is Free Version of TaxPro IT, for this feature please Contact to BradeVex Pvt. Ltd. Ph: (0100) 5550100", "TaxPro ITeR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
End Class
