' Fills a grid with the current assessee's OthIncome rows for the previous assessment year when
' the form loads; the button only closes the form.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class OSPYDetails

    Private Sub OSPYDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Other Source Details AY-" + strPrevAY
        Dim dt As New DataTable
        ' The assessee number and previous year come from shared state, so both must be set before
        ' this form opens, or the grid shows the wrong rows.
        StrSql = "Select * From OthIncome where AssesseeNo = " + intAssesseeNo.ToString + _
                     " And AY = @AY"
        dt = New DataTable()
        Dim da As New SqlDataAdapter(StrSql, cnTPIT)
        da.SelectCommand.Parameters.AddWithValue("@AY", strPrevAY.ToString)
        da.Fill(dt)
        DataGridView1.DataSource = dt
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
