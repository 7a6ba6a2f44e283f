' Deletes one assessee's audit-report data, using the shared intAssesseeNo. It clears every table
' whose name starts with Form3CD, then four FormNo3CA/3CB tables in one batch.
Option Explicit On
Option Strict On
Imports MySql.Data.MySqlClient
Public Class clsDeleteDataDB
    Public Sub New()
    End Sub

#Region "Audit Report - 3CD Delete"
    Public Function DeleteAuditReport() As Boolean
        If Not blnIsMySql Then
            StrSql = "Select TABLE_NAME FROM INFORMATION_SCHEMA.TABLES where TABLE_NAME Like 'Form3CD%'"
        Else
            StrSql = "Select DISTINCT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES where TABLE_NAME Like 'Form3CD%'"
        End If

        ' Returns True only if at least one Form3CD table was found. The FormNo3CA/3CB deletes run
        ' either way and do not change the result.
        DeleteAuditReport = False

        Dim dt As DataTable = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                StrSql = "Delete from " & dt.Rows(i)("TABLE_NAME").ToString & " where AssesseeNo=" & intAssesseeNo.ToString & ""
                RunSql(StrSql)
            Next
            DeleteAuditReport = True
        End If

        StrSql = "Delete from FormNo3CANew where AssesseeNo=" & intAssesseeNo.ToString & ";"
        StrSql = StrSql & " Delete from FormNo3CAObservation where AssesseeNo=" & intAssesseeNo.ToString & ";"
        StrSql = StrSql & " Delete from FormNo3CBNew where AssesseeNo=" & intAssesseeNo.ToString & ";"
        StrSql = StrSql & " Delete from FormNo3CBObservation where AssesseeNo=" & intAssesseeNo.ToString & ""
        RunSql(StrSql)

    End Function
#End Region

End Class
