' Checks master's catalog for a database, creates it with TRUSTWORTHY and Service Broker enabled
' when it is absent, then calls CreateSQLTable to build the tables. One connection to master
' handles both the lookup and the creation, and a second connection string then points at the new
' database.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Partial Public Class clsCreateDataBase
    ''' <summary>
    ''' Creates the database and its settings only when sys.databases has no row with that name,
    ''' then builds the tables. When blnAnotherDB is True, strDBName is ignored and BriteRexNew is
    ''' used.
    ''' </summary>
    Public Sub CreateDB(ByVal strConS As String, ByVal blnAnotherDB As Boolean, ByVal strDBName As String)
        Dim strsql As String
        Dim cmd As SqlCommand
        Dim d As SqlDataReader
        Dim strConString As String
        Dim con As SqlConnection
        ' The catalog setting is appended straight onto strConS, so strConS must already end in a
        ' way that accepts another key, such as a trailing semicolon; timeout=300 allows five
        ' minutes to connect.
        strConString = strConS & " Initial Catalog = master ; timeout=300 "
        con = New SqlConnection(strConString)
        con.Open()
        cmd = New SqlCommand

        If blnAnotherDB = True Then
            strsql = "select * from sys.databases where name='BriteRexNew'"
        Else
            ' The name is compared as a value here, so it can go through a parameter.
            strsql = "select * from sys.databases where name=@name"
        End If

        cmd = New SqlCommand(strsql, con)
        If blnAnotherDB = False Then
            cmd.Parameters.AddWithValue("@name", strDBName.ToString)
        End If
        d = cmd.ExecuteReader
        If d.HasRows = False Then
            d.Read()
            ' The reader must be closed before the same connection can run another command.
            d.Close()
            cmd = Nothing

            If blnAnotherDB = True Then
                strsql = "Create database [BriteRexNew]"
                strsql = strsql & vbCrLf & "ALTER DATABASE [BriteRexNew] SET TRUSTWORTHY ON "
                strsql = strsql & vbCrLf & "ALTER DATABASE [BriteRexNew] SET enable_broker "
            Else
                ' CREATE DATABASE cannot take a parameter for its name, so the name is
                ' bracket-quoted with each ] doubled; for example, a]b becomes [a]]b].
                strsql = "Create database [" & strDBName.ToString.Replace("]", "]]") & "]"
                strsql = strsql & vbCrLf & "ALTER DATABASE [" & strDBName.ToString.Replace("]", "]]") & "] SET TRUSTWORTHY ON "
                strsql = strsql & vbCrLf & "ALTER DATABASE [" & strDBName.ToString.Replace("]", "]]") & "] SET enable_broker "
            End If

            ' The three statements run as one batch against master.
            cmd = New SqlCommand(strsql, con)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            con.Close()

            ' The tables must be built inside the new database, so the catalog switches away from
            ' master.
            If blnAnotherDB = True Then
                strConString = strConS & " Initial Catalog = BriteRexNew ; timeout=300 "
            Else
                strConString = strConS & " Initial Catalog = " & strDBName.ToString & " ; timeout=300 "
            End If

            con = New SqlConnection(strConString)
            con.Open()
            CreateSQLTable(strConString)
        Else
            ' MsgBox blocks until the user dismisses it, and CreateSQLTable still runs afterwards.
            MsgBox("BriteRex Database Already Exist on Server")
            CreateSQLTable(strConString)
        End If

        cmd = Nothing

    End Sub

End Class
