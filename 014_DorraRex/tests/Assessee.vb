Imports MySql.Data.MySqlClient
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A database of the tests' own on this machine's MariaDB (tax/tax on 127.0.0.1), with the main program's tables
''' (015's WindowsApplication1.MariaDB.sql) and one assessee, and the program's globals set as frmMainForm_Load
''' sets them from "Financial Desktop.exe 2024-25 1 ...". Message boxes the jobs show are closed as they open.
''' </summary>
Public Module Assessee
    Public Const Db As String = "dorrarex_tests"

    Public Sub Open(status As String)
        ' The program is written for Indian settings (dates typed and read as dd/MM/yyyy).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-IN")
        Using cn As New MySqlConnection("Server=127.0.0.1;Uid=tax;Pwd=tax;")
            cn.Open()
            Call New MySqlCommand("DROP DATABASE IF EXISTS " & Db & "; CREATE DATABASE " & Db & "; USE " & Db & ";", cn).ExecuteNonQuery()
            Call New MySqlScript(cn, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "015_WindowsApplication1", "src", "Database", "WindowsApplication1.MariaDB.sql"))).Execute()
            Dim sql As String = "INSERT INTO AssesseeInfo (AssesseeNo, AssesseeName, PAN, Status, OfficeName, PATown, PADistrict) VALUES (1, 'Test Assessee', 'ABCPT1234K', @status, 'Test Office', 'Pune', 'Pune');"
            Using cmd As New MySqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@status", status)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Global.DorraRex.DorraRex.blnIsMySql = True
        Global.DorraRex.DorraRex.strSqlConnection = "Server=127.0.0.1;Database=" & Db & ";Uid=tax;Pwd=tax;"
        Global.DorraRex.DorraRex.cnTPITMysql = New MySqlConnection(Global.DorraRex.DorraRex.strSqlConnection)
        Global.DorraRex.DorraRex.cnTPITMysql.Open()
        Global.DorraRex.DorraRex.intAssesseeNo = 1
        Global.DorraRex.DorraRex.strFY = "2024-25"
        Global.DorraRex.DorraRex.strAY = "2025-26"
        Global.DorraRex.DorraRex.strPreFY = "2023-24"
        Global.DorraRex.DorraRex.strLicense = "P"
        Global.DorraRex.DorraRex.dtAssessee = Global.DorraRex.Connect.GetTable("Select * from AssesseeInfo where AssesseeNo=1")
        Global.DorraRex.DorraRex.strSharedFolderPath = Path.Combine(Path.GetTempPath(), "dorrarex_tests")
        If Directory.Exists(Global.DorraRex.DorraRex.strSharedFolderPath) Then Directory.Delete(Global.DorraRex.DorraRex.strSharedFolderPath, True)
        Directory.CreateDirectory(Path.Combine(Global.DorraRex.DorraRex.strSharedFolderPath, "TaxProAuditReport"))
        CloseMessageBoxes()
    End Sub

    Public Function Scalar(sql As String) As Object
        Using cn As New MySqlConnection(Global.DorraRex.DorraRex.strSqlConnection)
            cn.Open()
            Return New MySqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>An MDI window in place of frmMainForm, whose Load needs the program's command line.</summary>
    Public Function MainWindow() As Form
        Dim host As New Form With {.IsMdiContainer = True}
        host.Show()
        Return host
    End Function

    ''' <summary>Raises a control's Click as a mouse click does, whether or not its page is the one in view.</summary>
    Public Sub Click(b As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    ''' <summary>Closes, on this thread's message loop, each message box that a job opens.</summary>
    Private closer As Timer

    Private Sub CloseMessageBoxes()
        If closer IsNot Nothing Then Return
        Dim t As New Timer With {.Interval = 200}
        closer = t
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name.Contains("MessageBox") Then f.Close()
                               Next
                           End Sub
        t.Start()
    End Sub
End Module
