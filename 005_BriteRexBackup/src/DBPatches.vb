Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Connection globals of the backup program, as the main program keeps them in BriteRexMain
''' (cnTPIT, StrSql). The connection string is the SQLConnectionString of ApplicationSetting.xml
''' beside the exe.
''' </summary>
Module DBPatches
    Public cnTPIT As SqlConnection
    Public strSQL As String
    Public sqlCmdTPForms As SqlCommand
    Public sqlDA As SqlDataAdapter
    Public strITConnectionString As String
    Public strServerName As String
    Public DatabaseFilePath, LogFilePath As String
    ''' <summary>
    ''' Set by frmBackUp once loaded: ConnectToDatabase then opens the server's master database, so
    ''' that BriteRex itself can be backed up, set single-user and restored.
    ''' </summary>
    Public ConnectToBackDatabase As Boolean

    ''' <summary>
    ''' Reads SQLConnectionString and SQlServerName from ApplicationSetting.xml and makes cnTPIT
    ''' (not yet opened; callers open it).
    ''' </summary>
    Sub ConnectToDatabase()
        Dim dsSetting As New DataSet
        strITConnectionString = ""
        strServerName = ""
        If Dir(Application.StartupPath + "\ApplicationSetting.xml", vbNormal) <> "" Then
            dsSetting.ReadXml(Application.StartupPath + "\ApplicationSetting.xml")
            If dsSetting.Tables(0).Select("KeyName ='SQLConnectionString'").Length > 0 Then
                strITConnectionString = dsSetting.Tables(0).Select("KeyName ='SQLConnectionString'")(0)("KeyValue")
            End If
            If dsSetting.Tables(0).Select("KeyName ='SQlServerName'").Length > 0 Then
                strServerName = dsSetting.Tables(0).Select("KeyName ='SQlServerName'")(0)("KeyValue")
            End If
        End If
        If cnTPIT IsNot Nothing AndAlso cnTPIT.State = ConnectionState.Open Then
            cnTPIT.Close()
        End If
        If ConnectToBackDatabase Then
            cnTPIT = New SqlConnection(strITConnectionString.Replace("BriteRex", "Master"))
        Else
            cnTPIT = New SqlConnection(strITConnectionString)
        End If
    End Sub

    ''' <summary>
    ''' Reads where the server keeps BriteRex's data and log files, for the MOVE clauses of the
    ''' restore.
    ''' </summary>
    Sub GetDBFilePath()
        ConnectToDatabase()
        cnTPIT.Open()
        strSQL = "SELECT type, physical_name FROM sys.master_files WHERE database_id = DB_ID(@DbName)"
        sqlDA = New SqlDataAdapter(strSQL, cnTPIT)
        sqlDA.SelectCommand.Parameters.AddWithValue("@DbName", "BriteRex")
        Dim dtFiles As New DataTable
        sqlDA.Fill(dtFiles)
        For Each drFile As DataRow In dtFiles.Rows
            If Val(drFile("type")) = 0 Then
                DatabaseFilePath = drFile("physical_name")
            Else
                LogFilePath = drFile("physical_name")
            End If
        Next
        cnTPIT.Close()
    End Sub
End Module
