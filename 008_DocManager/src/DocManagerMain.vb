' The main program's globals that clsDcoManager reads (its BriteRexMain and Connect hold them, out of
' reach of a library): the shared folder, the SQL text, the assessee master and the connection.
' mainform fills DBPath, dtAssessee and the adapters itself; MakeConnection opens cnTPIT from the
' SQLConnectionString of the main program's ApplicationSetting.xml beside the exe.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Module DocManagerMain

    Public DBPath As String
    Public strSql As String
    Public cnTPIT As SqlConnection
    Public dtAssessee As New DataTable
    Public dsAssessee As New DataSet
    Public daAssessee As SqlDataAdapter
    Public strRegConnectionString As String

    ''' <summary>
    ''' The name some routines give the same connection.
    ''' </summary>
    Public ReadOnly Property cnQUATAZA As SqlConnection
        Get
            Return cnTPIT
        End Get
    End Property

    Sub MakeConnection()
        Dim dsApplicationSetting As New DataSet
        Dim strFile As String = Application.StartupPath & "\ApplicationSetting.xml"
        If Dir(strFile) <> "" Then
            dsApplicationSetting.ReadXml(strFile)
            Dim drApp() As DataRow = dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'")
            If drApp.Length > 0 Then strRegConnectionString = drApp(0).Item("KeyValue")
        End If
        cnTPIT = New SqlConnection(strRegConnectionString)
        cnTPIT.Open()
    End Sub

End Module
