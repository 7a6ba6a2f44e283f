' Rebuilds GSTDetails so GSTAmt becomes an 18-digit numeric with no decimals, keeping existing
' rows by copying them into memory, emptying the table, altering the column, then reinserting
' them.
Imports System.Data.SqlClient
Imports WindowsApplication1.Connect
Imports System.Math
Partial Public Class ClsCreateTable
    Public Shared Sub ChangeGSTColumn()
        Dim dtdata, dt As DataTable
        Dim drrw As DataRow
        Dim I As Int16
        StrSql = "Select * from GSTDetails"
        dtdata = GetTable(StrSql)
        ' From here until UpdateDataSet, the dtdata copy is the only place the rows exist.
        StrSql = "Delete from GSTDetails"
        GetSqlvalue(StrSql, Nothing)
        ' SQL Server uses ALTER COLUMN with bracketed names, while MySQL uses MODIFY.
        If blnIsMySql = False Then
            StrSql = "ALTER TABLE [GSTDetails] ALTER COLUMN [GSTAmt] [numeric](18, 0) NULL"
        Else
            StrSql = "ALTER TABLE GSTDetails modify GSTAmt decimal(18, 0) NULL"
        End If

        GetSqlvalue(StrSql, Nothing)
        StrSql = "Select * from GSTDetails"
        ' Reloads the now-empty table so dt carries the altered schema.
        dt = GetTable(StrSql)
        For I = 0 To dtdata.Rows.Count - 1
            drrw = dt.NewRow
            drrw("AssesseeNo") = dtdata.Rows(I)("AssesseeNo").ToString
            drrw("AY") = dtdata.Rows(I)("AY").ToString
            drrw("GSTINNo") = dtdata.Rows(I)("GSTINNo").ToString
            ' Val of a blank or non-numeric value gives 0.
            drrw("GSTAmt") = Val(dtdata.Rows(I)("GSTAmt").ToString)
            drrw("TaxableTurnover") = Val(dtdata.Rows(I)("TaxableTurnover").ToString)
            drrw("ARN") = dtdata.Rows(I)("ARN").ToString
            drrw("Dateoffiling") = dtdata.Rows(I)("Dateoffiling").ToString
            drrw("ReturnPeriod") = dtdata.Rows(I)("ReturnPeriod").ToString
            drrw("RowNo") = dtdata.Rows(I)("RowNo").ToString
            dt.Rows.Add(drrw)
        Next
        UpdateDataSet(StrSql, dt)
    End Sub
End Class
