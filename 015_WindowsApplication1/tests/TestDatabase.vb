Imports MySql.Data.MySqlClient
Imports Xunit
Imports WindowsApplication1

''' <summary>
''' A database of the tests' own on this machine's MariaDB (tax/tax on 127.0.0.1), loaded from the
''' program's schema file, with the program's globals set as frmLogin sets them for a MySQL setting.
''' Message boxes that a job shows are closed as they open.
''' </summary>
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestDatabase
    Public Const Db As String = "windowsapplication1_tests"
    Private blnLoaded As Boolean

    Public Sub Open()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-IN")
        If Not blnLoaded Then
            Using cn As New MySqlConnection("Server=127.0.0.1;Uid=tax;Pwd=tax;Allow User Variables=True;")
                cn.Open()
                Dim sql As String = "DROP DATABASE IF EXISTS " & Db & "; CREATE DATABASE " & Db & "; USE " & Db & "; " &
                    File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "schema.sql"))
                Using cmd As New MySqlCommand(sql, cn)
                    cmd.CommandTimeout = 300
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            blnLoaded = True
        End If
        BriteRexMain.blnIsMySql = True
        BriteRexMain.strSqlConnection = "Server=127.0.0.1;Database=" & Db & ";Uid=tax;Pwd=tax;Allow User Variables=True;Convert Zero Datetime=True;"
        BriteRexMain.cnTPITMysql = New MySqlConnection(BriteRexMain.strSqlConnection)
        BriteRexMain.cnTPITMysql.Open()
        CloseMessageBoxes()
    End Sub

    Public Function Scalar(sql As String) As Object
        Using cn As New MySqlConnection(BriteRexMain.strSqlConnection)
            cn.Open()
            Return New MySqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Raises a button's Click as a mouse click does.</summary>
    Public Sub Click(b As Button)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    ''' <summary>Lets the program's awaited work (Task.Delay continuations) run on this thread.</summary>
    Public Sub Pump(milliseconds As Integer)
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Sub CloseMessageBoxes()
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name.Contains("MessageBox") Then f.Close()
                               Next
                           End Sub
        t.Start()
    End Sub
End Module
