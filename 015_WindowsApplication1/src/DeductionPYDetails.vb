' Opens as a read-only grid of the current assessee's previous-year SalaryForm16 rows; the button
' just closes it.
Imports System.Windows.Forms

Public Class DeductionPYDetails
    Private Sub DeductionPYDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SFT As New DataTable
        ' Single quotes in the year are doubled to stay inside the SQL literal; the assessee
        ' number goes in unquoted.
        StrSql = "Select * From SalaryForm16 where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & strPrevAY.ToString.Replace("'", "''") & "'"

        SFT = New DataTable
        SFT = GetTable(StrSql)

        DataGridView1.DataSource = SFT
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
