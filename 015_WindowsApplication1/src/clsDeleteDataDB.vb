' Deletes every stored audit-report row of the current assessee, intAssesseeNo. It lists the
' tables whose names begin with Form3CD from INFORMATION_SCHEMA and deletes that assessee's rows
' from each. It then clears the four FormNo3CA/3CB tables in one batch, building each statement in
' the shared StrSql.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class clsDeleteDataDB
    Public Function DeleteAuditReport() As Boolean
        If blnIsMySql = False Then
            StrSql = "Select TABLE_NAME FROM INFORMATION_SCHEMA.TABLES where TABLE_NAME Like 'Form3CD%'"
        Else
            StrSql = "Select DISTINCT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES where TABLE_NAME Like 'Form3CD%'"
        End If
        Dim dt As DataTable = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                StrSql = "Delete from " & dt.Rows(i).Item("TABLE_NAME").ToString & " where AssesseeNo=" & intAssesseeNo.ToString & ""
                Connect.RunSql(StrSql)
            Next
            ' True is set only when at least one Form3CD table was found; otherwise the function
            ' returns False even though the batch below still runs.
            DeleteAuditReport = True
        End If
        StrSql = "Delete from FormNo3CANew where AssesseeNo=" & intAssesseeNo.ToString & ";"
        StrSql = StrSql & " Delete from FormNo3CAObservation where AssesseeNo=" & intAssesseeNo.ToString & ";"
        StrSql = StrSql & " Delete from FormNo3CBNew where AssesseeNo=" & intAssesseeNo.ToString & ";"
        StrSql = StrSql & " Delete from FormNo3CBObservation where AssesseeNo=" & intAssesseeNo.ToString & ""
        Connect.RunSql(StrSql)
    End Function
End Class
